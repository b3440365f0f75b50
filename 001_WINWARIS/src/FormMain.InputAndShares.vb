' Gathers the estate, bequest and heir counts from the form and the family-tree control into the
' shared `_arrayHeirs` table, checks the bequest against a one-third limit, and provides the share
' bookkeeping used while dividing the estate. `CollectingInput` has to run first, because it ends
' by calling `GetHeirRange`, and `SumUp` only loops over that range. Shares sit in `_arrayShares`
' as `Rational` values, where a negative numerator marks a residuary (Ashobah) heir. `SumUp`
' writes `_runningSum` and `_remain`, which the oversubscription checks and the radd decision then
' read.
Imports System.Text

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    Private Sub CollectingInput()
        ' The bequest is given either as a fraction from the two numeric inputs or as a fixed
        ' amount; whichever mode is not selected is reset to `_none` or 0.
        If rbWasiatWaris1.Checked Then
            _bequestShare = Rational.ToRational(nudWasiatWaris1.Value & "/" & nudWasiatWaris2.Value)
        Else
            _bequestShare = _none
        End If
        If rbWasiatWaris2.Checked Then
            _bequestShareAmount = nudJumlahWasiatWaris.Value
        Else
            _bequestShareAmount = 0
        End If
        ' An empty or "0" net estate label means only fractions are computed. Otherwise the fixed
        ' bequest amount is deducted up front, so a net of 900 with a bequest of 200 leaves 700 to
        ' divide.
        If lbJumlahHartaWarisBersih.Text = "" Or lbJumlahHartaWarisBersih.Text = "0" Then
            _isShareAmount = False
            _shareAmountNetto = 0
        Else
            _isShareAmount = True
            _shareAmountNetto = RemoveFormatNoprefix(lbJumlahHartaWarisBersih.Text) - _bequestShareAmount
        End If

        ' The bequest counts as a present entry in `_arrayHeirs` when either mode holds a nonzero
        ' value, so it can receive a share like an heir.
        If Not Rational.IsGreater(_bequestShare, _none) AndAlso _bequestShareAmount = 0 Then
            _isExistsBequest = False
            _arrayHeirs(_bequest) = 0
        Else
            _isExistsBequest = True
            _arrayHeirs(_bequest) = 1
        End If

        _arrayHeirs(_son) = _UCBaganKeturunan.nudAnakLakiLaki.Value
        _arrayHeirs(_daughter) = _UCBaganKeturunan.nudAnakPerempuan.Value
        _arrayHeirs(_gson) = _UCBaganKeturunan.nudCucuLakiLakiDariAnakLakiLaki.Value
        _arrayHeirs(_gdaughter) = _UCBaganKeturunan.nudCucuPerempuanDariAnakLakiLaki.Value
        _arrayHeirs(_youngerGSon) = _UCBaganKeturunan.nudCicitdanDibawahnya.Value

        ' One numeric input holds the spouse count, and the radio button sends it to husband or
        ' wife; the other is forced to 0 so both can never be present.
        If _UCBaganKeturunan.rbSuami.Checked Then
            _arrayHeirs(_husband) = _UCBaganKeturunan.nudSuamiAtauIstri.Value
            _arrayHeirs(_wife) = 0
        Else
            _arrayHeirs(_husband) = 0
            _arrayHeirs(_wife) = _UCBaganKeturunan.nudSuamiAtauIstri.Value
        End If
        _arrayHeirs(_father) = _UCBaganKeturunan.nudAyah.Value
        _arrayHeirs(_mother) = _UCBaganKeturunan.nudIbu.Value

        _arrayHeirs(_gfatherF) = _UCBaganKeturunan.nudKakekDariAyah.Value
        _arrayHeirs(_gmotherF) = _UCBaganKeturunan.nudNenekDariAyah.Value
        _arrayHeirs(_gmotherM) = _UCBaganKeturunan.nudNenekDariIbu.Value
        ' The "older generation" checkboxes become presence flags of 0 or 1, not counts.
        If _UCBaganKeturunan.cbKakekDariAyahDiatasnya.Checked Then
            _arrayHeirs(_olderGFatherF) = 1
        Else
            _arrayHeirs(_olderGFatherF) = 0
        End If
        If _UCBaganKeturunan.cbNenekDariAyahDiatasnya.Checked Then
            _arrayHeirs(_olderGMotherF) = 1
        Else
            _arrayHeirs(_olderGMotherF) = 0
        End If
        If _UCBaganKeturunan.cbNenekDariIbuDiatasnya.Checked Then
            _arrayHeirs(_olderGMotherM) = 1
        Else
            _arrayHeirs(_olderGMotherM) = 0
        End If

        _arrayHeirs(_brother) = _UCBaganKeturunan.nudSaudaraLakiLakiSeayahSeibu.Value
        _arrayHeirs(_sister) = _UCBaganKeturunan.nudSaudaraPerempuanSeayahSeibu.Value
        _arrayHeirs(_brotherF) = _UCBaganKeturunan.nudSaudaraLakiLakiSeayah.Value
        _arrayHeirs(_sisterF) = _UCBaganKeturunan.nudSaudaraPerempuanSeayah.Value
        _arrayHeirs(_siblingM) = _UCBaganKeturunan.nudSaudaraLakiLakiAtauPerempuanSeibu.Value

        _arrayHeirs(_nephew) = _UCBaganKeturunan.nudAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu.Value
        _arrayHeirs(_nephewF) = _UCBaganKeturunan.nudAnakLakiLakiDariSaudaraLakiLakiSeayah.Value

        _arrayHeirs(_uncle) = _UCBaganKeturunan.nudSaudaraLakiLakiAyahYangSeayahSeibu.Value
        _arrayHeirs(_uncleF) = _UCBaganKeturunan.nudSaudaraLakiLakiAyahYangSeayah.Value
        _arrayHeirs(_cousin) = _UCBaganKeturunan.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu.Value
        _arrayHeirs(_cousinF) = _UCBaganKeturunan.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah.Value

        _arrayHeirs(_freed) = _UCBaganKeturunan.nudMutiqMutiqah.Value
        _arrayHeirs(_relativeM) = _UCBaganKeturunan.nudKerabatIbuYangLain.Value
        ' The treasury is always marked present, so it remains a valid target for any remainder
        ' even when no heir exists.
        _arrayHeirs(_treasury) = 1

        ResultAddRow(EResultType.Detail, "UJI KASUS : < " & cbbCase.Text & " >", "")
        ResultAddRow(EResultType.Detail, "SUB UJI KASUS : < " & cbbSubCase.Text & " >", "")

        GetHeirRange()
    End Sub

    ''' <summary>
    ''' Returns False on the first failed check, after showing a message and focusing the offending
    ''' input; every `Exit Function` leaves the preset False in place.
    ''' </summary>
    Private Function ValidateInput() As Boolean
        ValidateInput = False

        If RemoveFormatNoprefix(lbJumlahHartaWarisBersih.Text) <> "" AndAlso RemoveFormatNoprefix(lbJumlahHartaWarisBersih.Text) <> "0" AndAlso RemoveFormatNoprefix(lbJumlahHartaWarisBersih.Text) < 0 Then
            MsgBox("Tidak ada harta waris yang dibagikan. Karena jumlah harta waris bersih kurang dari nol!", MsgBoxStyle.Critical)
            nudJumlahHartaWaris.Select()
            Exit Function
        End If
        If rbWasiatWaris1.Checked Then
            ' A numerator of 0 forces the denominator to 0 as well. The resulting 0/0 bequest is
            ' then excluded from the one-third comparison below instead of being parsed as a
            ' fraction.
            If nudWasiatWaris1.Value = 0 Then
                nudWasiatWaris2.Value = 0
            End If
            If nudWasiatWaris1.Value <> 0 And nudWasiatWaris2.Value = 0 Then
                MsgBox("Nilai pembilang pada wasiat waris tidak boleh 0 (nol)!", MsgBoxStyle.Critical)
                nudWasiatWaris1.Select()
                Exit Function
            End If
            ' The comparison is strict, so 1/3 passes and 2/5 is rejected.
            If Not (nudWasiatWaris1.Value = 0 AndAlso nudWasiatWaris2.Value = 0) AndAlso Rational.IsGreater(Rational.ToRational(nudWasiatWaris1.Value & "/" & nudWasiatWaris2.Value), New Rational(1, 3)) Then
                MsgBox("Wasiat waris tidak boleh lebih dari 1/3 bagian dari jumlah harta waris bersih!", MsgBoxStyle.Critical)
                nudWasiatWaris1.Select()
                Exit Function
            End If
        ElseIf rbWasiatWaris2.Checked Then
            If (lbJumlahHartaWarisBersih.Text = "" OrElse lbJumlahHartaWarisBersih.Text = "0") AndAlso nudJumlahWasiatWaris.Value <> "0" Then
                MsgBox("Jumlah harta waris tidak ada, akan tetapi ada wasiat waris!", MsgBoxStyle.Critical)
                nudJumlahWasiatWaris.Select()
                Exit Function
            End If
            ' In amount mode the limit is a third of the net estate: with a net of 900, up to 300
            ' is accepted.
            If IsNumeric(RemoveFormatNoprefix(lbJumlahHartaWarisBersih.Text)) AndAlso nudJumlahWasiatWaris.Value > 1 / 3 * RemoveFormatNoprefix(lbJumlahHartaWarisBersih.Text) Then
                MsgBox("Wasiat waris tidak boleh lebih dari 1/3 bagian dari jumlah harta waris bersih!", MsgBoxStyle.Critical)
                nudJumlahWasiatWaris.Select()
                Exit Function
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Assignments to absent heirs are dropped silently. The treasury and the bequest always accept
    ''' a share, whatever their count is.
    ''' </summary>
    Private Sub SetShares(ByVal HeirsIndex As Integer, ByVal RationalValue As Rational)
        If _arrayHeirs(HeirsIndex) > 0 OrElse HeirsIndex = _treasury OrElse HeirsIndex = _bequest Then
            ResultAddRow(EResultType.Process, _htHeirsName.Item(HeirsIndex) & " mendapatkan bagian : " & Rational.ToStrings(RationalValue), "")
            _arrayShares(HeirsIndex) = New Rational(RationalValue)
        End If
    End Sub

    ''' <summary>
    ''' Absent heirs read as `_none`; present ones return a new `Rational` built from the stored
    ''' share.
    ''' </summary>
    Private Function GetShares(ByVal HeirsIndex As Integer) As Rational
        If _arrayHeirs(HeirsIndex) > 0 OrElse HeirsIndex = _treasury OrElse HeirsIndex = _bequest Then
            ResultAddRow(EResultType.Process, _htHeirsName.Item(HeirsIndex) & " memiliki bagian : " & Rational.ToStrings(_arrayShares(HeirsIndex)), "")
            Return New Rational(_arrayShares(HeirsIndex))
        End If
        Return _none
    End Function

    ''' <summary>
    ''' Besides answering, this records a residuary heir in `AshobahList` the first time it is seen.
    ''' A share with a negative numerator and a denominator of at least 1 is the residuary marker.
    ''' </summary>
    Private Function IsToShare(ByVal HeirsIndex As Integer) As Boolean
        If _arrayHeirs(HeirsIndex) > 0 Then
            Dim Shares As Rational = GetShares(HeirsIndex)
            Dim IsAshobah As Boolean = False
            If Shares.Numerator < 0 AndAlso Shares.Denominator >= 1 Then
                IsAshobah = True
                ResultAddRow(EResultType.Process, _htHeirsName.Item(HeirsIndex) & " menjadi Ashobah", "")

                If AshobahList.Item(HeirsIndex) Is Nothing Then
                    AshobahList.Add(HeirsIndex, "Ashobah")
                End If
            Else
                IsAshobah = False
                ResultAddRow(EResultType.Process, _htHeirsName.Item(HeirsIndex) & " tidak menjadi Ashobah", "")
            End If
            Return IsAshobah
        End If
        Return False
    End Function

    ''' <summary>
    ''' An heir is void when absent or when its share is already zero, for example after `Deprive`.
    ''' </summary>
    Private Function IsVoid(ByVal HeirsIndex) As Boolean
        Return _arrayHeirs(HeirsIndex) = 0 OrElse Rational.IsZero(_arrayShares(HeirsIndex))
    End Function

    Private Sub Deprive(ByVal HeirsIndex As Integer, ByVal Reason As String)
        ' Skipping void heirs keeps the hijab message from being logged twice and leaves absent
        ' heirs untouched.
        If IsVoid(HeirsIndex) Then Return
        ResultAddRow(EResultType.Detail, "Hijab : " & _htHeirsName.Item(HeirsIndex) & " dihijab (tidak mendapatkan/tertutup bagian warisnya) karena " & Reason, "")
        _arrayShares(HeirsIndex) = _none
    End Sub

    ''' <summary>
    ''' The range is inclusive and depends on the numeric order of the heir index constants.
    ''' </summary>
    Private Sub DepriveRange(ByVal FirstHeirsIndex As Integer, ByVal LastHeirsIndex As Integer, ByVal DeprivorName As String)
        For i As Integer = FirstHeirsIndex To LastHeirsIndex
            Deprive(i, DeprivorName)
        Next
    End Sub

    ''' <summary>
    ''' Adds the fixed shares of present heirs in the current range and leaves out residuary ones,
    ''' whose marker shares are negative. For example, a husband at 1/4, a daughter at 1/2 and a
    ''' residuary son give a sum of 3/4 and a remainder of `_whole` minus 3/4. Each call also logs
    ''' and may fill `AshobahList` through `IsToShare`.
    ''' </summary>
    Private Sub SumUp()
        Dim sum As Rational = _none
        For i As Integer = _firstHeirsIndex To _lastHeirsIndex
            If _arrayHeirs(i) > 0 AndAlso Not IsToShare(i) Then
                sum = Rational.Add(sum, _arrayShares(i))
            End If
        Next i
        _runningSum = sum
        ResultAddRow(EResultType.Detail, "..... Jumlah semua bagian waris sekarang : " & Rational.ToStrings(_runningSum), "")
        _remain = Rational.Subtract(_whole, sum)
        ResultAddRow(EResultType.Detail, "..... Jumlah sisa : " & Rational.ToStrings(_remain), "")
        ResultAddRow(EResultType.Detail, ".....", "")
    End Sub

    ''' <summary>
    ''' Recomputes the sum before testing, so the answer always reflects the current shares.
    ''' </summary>
    Private Function AddsUp() As Boolean
        SumUp()
        Return Rational.IsZero(_remain)
    End Function

    Private Function CalculateRemainder()
        SumUp()
        Return _remain
    End Function

    ''' <summary>
    ''' Reads `_runningSum` from the most recent `SumUp`; if shares changed after that, the result
    ''' is stale.
    ''' </summary>
    Private Function IsOversubscribed()
        Return Rational.IsGreater(_runningSum, _whole)
    End Function

    Private Function IsUndersubscribed()
        Return Rational.IsLess(_runningSum, _whole)
    End Function

    ''' <summary>
    ''' Under "Maliki", or when radd is disabled, no heir takes part in the return. Otherwise the
    ''' listed heirs are eligible, and spouses are added only when `_isAllowRuddToSpouses` is set.
    ''' </summary>
    Private Function IsRevertTo(ByVal HeirsIndex As Integer) As Boolean
        IsRevertTo = False
        If _strMazhab = "Maliki" Then Return False
        If Not _isAllowRudd Then Return False

        If HeirsIndex = _daughter OrElse HeirsIndex = _gdaughter OrElse
           HeirsIndex = _mother OrElse HeirsIndex = _gmotherF OrElse
           HeirsIndex = _gmotherM OrElse
           HeirsIndex = _olderGMotherF OrElse HeirsIndex = _olderGMotherM OrElse
           HeirsIndex = _sister OrElse HeirsIndex = _sisterF OrElse HeirsIndex = _siblingM Then
            IsRevertTo = True
        Else
            IsRevertTo = False
        End If

        If _isAllowRuddToSpouses Then
            ' This note is logged on every call while the option is on, once per heir checked.
            ResultAddRow(EResultType.Detail, "< Mengikuti pendapat Khalifah Utsman bin Affan untuk menyertakan suami/istri dalam pengembalian >", "")
            If Not IsRevertTo AndAlso (HeirsIndex = _husband OrElse
                                       HeirsIndex = _wife) Then
                IsRevertTo = True
            End If
        End If

        ' The eligibility line is logged only for heirs who still hold a share, but the result is
        ' returned either way.
        If Not IsVoid(HeirsIndex) Then
            If IsRevertTo Then
                ResultAddRow(EResultType.Detail, "> " & _htHeirsName.Item(HeirsIndex) & " adalah ahli waris yang termasuk ke dalam 'radd' (pengembalian)", "")
            Else
                ResultAddRow(EResultType.Detail, "> " & _htHeirsName.Item(HeirsIndex) & " adalah ahli waris yang tidak termasuk ke dalam 'radd' (pengembalian)", "")
            End If
        End If

    End Function

    ''' <summary>
    ''' Builds the display text and also refills `HeirsListAL` with "name,count" entries for every
    ''' present heir, excluding the treasury.
    ''' </summary>
    Private Function GetHeirList() As String
        heirList = New StringBuilder
        HeirsListAL = New ArrayList

        For i As Integer = _son To _treasury - 1
            If _arrayHeirs(i) > 0 Then
                If _arrayHeirs(i) = 1 Then
                    heirList.Append("> " & _htHeirsName.Item(i) & ", " & vbCrLf)
                Else
                    ' A count is shown only for heirs present more than once.
                    heirList.Append("> " & _arrayHeirs(i) & " " & _htHeirsName.Item(i) & ", " & vbCrLf)
                End If
                HeirsListAL.Add(_htHeirsName.Item(i) & "," & _arrayHeirs(i))
            End If
        Next

        Dim heirListText As String = heirList.ToString
        ResultAddRow(EResultType.Process, "..... Mengambil Daftar Ahli Waris : " & vbCrLf & heirListText, "")
        If heirListText = "" Then
            ResultAddRow(EResultType.Main, "> Tidak ada Ahli Waris" & vbCrLf, "")
        Else
            ' Removing the last four characters strips the trailing ", " and `vbCrLf`, so "> Ayah,
            ' " followed by a line break becomes "> Ayah".
            heirListText = heirListText.Remove(heirListText.Length - 4)
        End If

        Return heirListText
    End Function

    ''' <summary>
    ''' Finds the first and last present heir indexes, which bound the loop in `SumUp`.
    ''' </summary>
    Private Sub GetHeirRange()
        _firstHeirsIndex = 0
        For i As Integer = _son To _treasury - 1
            If _arrayHeirs(i) > 0 Then
                _firstHeirsIndex = i
                Exit For
            End If
        Next i

        _lastHeirsIndex = 0
        For i As Integer = _treasury - 1 To _son Step -1
            If _arrayHeirs(i) > 0 Then
                _lastHeirsIndex = i
                Exit For
            End If
        Next i

        ' When no heir is found both indexes stay at 0, and the range falls back to `_treasury`
        ' alone. Since the treasury is always marked present, `SumUp` then counts only its share.
        If _firstHeirsIndex > 0 AndAlso _lastHeirsIndex < _treasury Then
            ResultAddRow(EResultType.Process, "> Ahli waris pertama adalah : " & _htHeirsName.Item(_firstHeirsIndex) & ", dan ahli waris terakhir adalah : " & _htHeirsName.Item(_lastHeirsIndex), "")
        Else
            _firstHeirsIndex = _treasury
            _lastHeirsIndex = _treasury
            ResultAddRow(EResultType.Process, "> Tidak ada ahli waris", "")
        End If
    End Sub

    ''' <summary>
    ''' Returns 1 when only the paternal older-grandmother box is checked, 2 when only the maternal
    ''' one is, and 0 when both or neither are.
    ''' </summary>
    Private Function GetGrandMotherGeneration() As Integer
        If _UCBaganKeturunan.cbNenekDariAyahDiatasnya.Checked AndAlso Not _UCBaganKeturunan.cbNenekDariIbuDiatasnya.Checked Then
            Return 1
        ElseIf _UCBaganKeturunan.cbNenekDariIbuDiatasnya.Checked AndAlso Not _UCBaganKeturunan.cbNenekDariAyahDiatasnya.Checked Then
            Return 2
        Else
            Return 0
        End If
    End Function

End Class
