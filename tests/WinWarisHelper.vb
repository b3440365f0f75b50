Imports Faraidh_Application_System

''' <summary>
''' Drives 001's FormMain as a user would; its results open in FormResult.
''' </summary>
Public Module WinWarisHelper
    ''' <summary>
    ''' Starts 001's FormMain on a database made afresh from its script.
    ''' </summary>
    Public Function OpenWinWaris(Optional ByVal fresh As Boolean = True) As WINWARIS.FormMain
        If fresh Then FreshDatabase()
        ' The page template ships beside the program, which here is the test host.
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ResultHTMLBlank.htm"), WINWARIS.CInputOutput.GetApplicationDirectoryPath() & "ResultHTMLBlank.htm", True)
        Dim form As New WINWARIS.FormMain()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>
    ''' Sets the counts by Tag (6 the husband, 7 the wife) in the tree, runs the calculation and
    ''' gives the result window.
    ''' </summary>
    Public Function CalculateWinWaris(ByVal form As WINWARIS.FormMain, ByVal ParamArray counts() As Integer) As WINWARIS.FormResult
        Dim tree = Find(Of UCBaganKeturunan)(form)
        For i As Integer = 0 To counts.Length - 1 Step 2
            If counts(i) = 6 Then tree.rbSuami.Checked = True
            If counts(i) = 7 Then tree.rbIstri.Checked = True
            tree.SetValueForNud(counts(i), counts(i + 1))
        Next
        form.btProcess.PerformClick()
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of WINWARIS.FormResult)().LastOrDefault()
    End Function

    Public Function WinWarisText(ByVal result As WINWARIS.FormResult) As String
        Return result.pnResultText.Controls.OfType(Of UCResultText)().First().txtResult.Text
    End Function

    ''' <summary>
    ''' The share of each group of heirs in the result table, by the heir's name.
    ''' </summary>
    Public Function WinWarisShares(ByVal result As WINWARIS.FormResult) As Dictionary(Of String, String)
        Dim grid = Find(Of DataGridView)(result.pnResultTable)
        Return grid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Convert.ToString(r.Cells(2).Value) <> "") _
            .ToDictionary(Function(r) Convert.ToString(r.Cells(0).Value), Function(r) Convert.ToString(r.Cells(2).Value))
    End Function
End Module
