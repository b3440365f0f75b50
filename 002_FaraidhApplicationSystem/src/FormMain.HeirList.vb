' Reads the per-heir counts in _arrayHeirs from index _son up to just before _treasury. It turns
' them into a printable heir list and a first/last heir index range, and logs both through
' ResultAddRow. A separate helper maps two grandmother checkboxes on _UCBaganKeturunan to a
' generation code.
Partial Public Class FormMain
    Inherits Form

    Private Function GetHeirList() As String
        Dim sbHeirsList As New Text.StringBuilder
        Dim i As Integer
        For i = _son To _treasury - 1
            If _arrayHeirs(i) > 0 Then
                If _arrayHeirs(i) = 1 Then
                    ' A count of one leaves out the number, so the entry reads "> name, " followed
                    ' by a newline; larger counts put the count before the name.
                    sbHeirsList.Append("> " & _htHeirsName.Item(i) & ", " & vbNewLine)
                Else
                    sbHeirsList.Append("> " & _arrayHeirs(i) & " " & _htHeirsName.Item(i) & ", " & vbNewLine)
                End If
            End If
        Next
        Dim heirsList As String = sbHeirsList.ToString
        ResultAddRow(Faraidh_Application_System.FormMain.EResultType.Process, "..... Mengambil Daftar Ahli Waris : " & vbNewLine & heirsList, "")
        If heirsList = "" Then
            ResultAddRow(FormMain.EResultType.Main, "> Tidak ada Ahli Waris" & vbNewLine, "")
        Else
            ' Drops the trailing comma, space and two-character vbNewLine, so "> 2 name, " plus
            ' CRLF ends as "> 2 name".
            heirsList = heirsList.Remove(heirsList.Length - 4)
        End If

        Return heirsList
    End Function

    Private Sub GetHeirRange()

        'FirstHeir
        _firstHeirsIndex = 0
        Dim i As Integer
        For i = _son To _treasury - 1
            If _arrayHeirs(i) > 0 Then
                _firstHeirsIndex = i
                Exit For
            End If
        Next

        'LastHeir
        _lastHeirsIndex = 0
        For i = _treasury - 1 To _son Step -1
            If _arrayHeirs(i) > 0 Then
                _lastHeirsIndex = i
                Exit For
            End If
        Next

        ' When no heir is found, both indices stay 0 and fail this test, so both are set to
        ' _treasury to mark an empty range.
        If _firstHeirsIndex > 0 AndAlso _lastHeirsIndex < _treasury Then
            ResultAddRow(Faraidh_Application_System.FormMain.EResultType.Process, _
                          "> Ahli waris pertama adalah : " & _htHeirsName.Item(_firstHeirsIndex) & _
                          ", dan ahli waris terakhir adalah : " & _htHeirsName.Item(_lastHeirsIndex), "")
        Else
            _firstHeirsIndex = _treasury
            _lastHeirsIndex = _treasury
            ResultAddRow(Faraidh_Application_System.FormMain.EResultType.Process, "> Tidak ada ahli waris", "")
        End If

    End Sub

    Private Function GetGrandMotherGeneration() As Integer
        ' Returns 1 or 2 only when exactly one of the two checkboxes is ticked; both or neither
        ' give 0.
        If Me._UCBaganKeturunan.cbNenekDariAyahDiatasnya.Checked AndAlso Not Me._UCBaganKeturunan.cbNenekDariIbuDiatasnya.Checked Then
            Return 1
        ElseIf Me._UCBaganKeturunan.cbNenekDariIbuDiatasnya.Checked AndAlso Not Me._UCBaganKeturunan.cbNenekDariAyahDiatasnya.Checked Then
            Return 2
        End If
        Return 0
    End Function

End Class
