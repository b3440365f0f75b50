' Calculates the share of every heir and then formats the results as display text. CalculateShare
' first runs the per-heir overload across the heir index range and sums the results. If the total
' is oversubscribed it redivides; if it is undersubscribed it tries Agnate, then returns the
' remainder to eligible heirs in proportion to their shares, or gives it to the treasury. It then
' removes entries with negative shares, checks the total, applies the bequest adjustment and
' verifies that six core heirs received something. GetSharesHeirs and GetSharesNonHeirs read the
' stored shares through GetShares and build text lines, optionally adding money amounts and
' percentages based on _shareAmountNetto and _bequestShareAmount.
Imports System.Text

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

#Region "Faraidh Share Calculator"
#Region "Procedures"
#Region "Calculation"
    ' //-------- Calculate Share of All Gender Heirs
    Private Function CalculateShare() As Boolean
        ' Loop counter reused by every heir loop in this function.
        Dim intLoop As Integer

        '// ------------------------mulai----------------------------------------------------
        ResultAddRow(EResultType.Detail, "_____ AWAL PERHITUNGAN _____", "")

        '// Simpan semua bagian waris (ashobah,yang dengan wasiat waris)
        Dim bequestRuddShares, uppderHandShare, shares, underHandShare As CGeneral.Rational
        ' All working rationals start at _none. In the return step below, uppderHandShare holds
        ' the sum of eligible shares, underHandShare one heir's ratio to that sum, and
        ' bequestRuddShares the part of _remain added to that heir.
        bequestRuddShares = _none
        uppderHandShare = _none
        underHandShare = _none

        shares = _none
        ' Called just before the loop, which runs from _firstHeirsIndex to _lastHeirsIndex.
        GetHeirRange()
        For intLoop = _firstHeirsIndex To _lastHeirsIndex
            ' Calls the per-heir overload. The first heir that fails stops the whole calculation,
            ' logging the error and showing it in a message box before returning False.
            If Not CalculateShare(intLoop) Then
                ResultAddRow(EResultType.Process, "Error : Tidak dapat melakukan perhitungan untuk ahli waris " & _htHeirsName(intLoop) & "!", "")
                MsgBox("Tidak dapat melakukan perhitungan untuk ahli waris " & _htHeirsName(intLoop) & "!", MsgBoxStyle.Critical)
                Return False
            End If
        Next

        ' Sums the shares once every heir in the range has been calculated, before the over- and
        ' undersubscription checks.
        SumUp()

        ' //Oversubscription , jika semua bagian melebihi harta waris, dan ada pengulangan
        '  //-------Tidak ada proses Sirayah 
        If IsOversubscribed() Then
            ResultAddRow(EResultType.Detail, "..... Terjadi pembagian berlebih. Memulai pembagian ulang", "")
            ' When shares total more than the estate, Redivide runs instead of any return step.
            ' The result must then add up exactly, or the calculation fails.
            Redivide()
            If Not AddsUp() Then
                ResultAddRow(EResultType.Process, "Error : Harta waris tidak terbagi habis setelah pembagian ulang!", "")
                MsgBox("Harta waris tidak terbagi habis setelah pembagian ulang!", MsgBoxStyle.Critical)
                Return False
            End If
        ElseIf IsUndersubscribed() Then
            '“Undersubscription” , jika 1 bagian masih ada sisa, apakah harta warisan dikembalikan sesuai bagian waris 
            If Not Agnate() Then
                ' A failed Agnate step ends the calculation without a message of its own here.
                Return False
            End If

            ' Checked again because Agnate may already have absorbed the remainder; the return
            ' step below runs only if something is still left.
            If IsUndersubscribed() Then
                ' These branches only write log rows explaining the setting. The actual decision
                ' to return the remainder depends on _isAllowRudd alone.
                If _strMazhab = "Maliki" Then
                    If Not _isAllowRudd Then
                        ResultAddRow(EResultType.Detail, "Mengikuti Mazhab Maliki yang tidak membolehkan pengembalian", "")
                    Else
                        ResultAddRow(EResultType.Detail, "Pengguna mengatur adanya pengembalian", "")
                    End If
                Else
                    If Not _isAllowRudd Then
                        ResultAddRow(EResultType.Detail, "Pengguna mengatur tidak boleh ada pengembalian", "")
                    End If
                End If
                If _isAllowRuddToSpouses Then
                    ResultAddRow(EResultType.Detail, "Pengguna mengatur adanya pengembalian ke suami/istri", "")
                End If
                ' Returns the remainder in proportion to shares. For example, eligible heirs
                ' holding 1/2 and 1/4 give a total of 3/4. With _remain = 1/4, the first gains
                ' (1/2)/(3/4)·1/4 = 1/6, ending at 2/3, and the second gains 1/12, ending at 1/3.
                If _isAllowRudd Then
                    ResultAddRow(EResultType.Detail, "..... Tidak ada Ashobah, membagi sisa diantara ahli waris yang berhak dengan perbandingan menurut bagian warisnya", "")

                    uppderHandShare = _none

                    ' 'jumlahkah total semua bagian warisnya
                    For intLoop = _firstHeirsIndex To _lastHeirsIndex
                        ' Only heirs that are present and for whom IsRevertTo is true are included
                        ' in the divisor.
                        If _arrayHeirs(intLoop) > 0 AndAlso IsRevertTo(intLoop) Then
                            uppderHandShare = CGeneral.Rational.Add(uppderHandShare, GetShares(intLoop))
                        End If
                    Next

                    ResultAddRow(EResultType.Detail, "Jumlah semua bagian waris adalah : " & CGeneral.Rational.ToStrings(uppderHandShare), "")
                    ' With no heir to take the return, the remainder goes to the treasury.
                    If CGeneral.Rational.IsZero(uppderHandShare) Then SetShares(_treasury, _remain)
                    For intLoop = _firstHeirsIndex To _lastHeirsIndex
                        If _arrayHeirs(intLoop) > 0 AndAlso IsRevertTo(intLoop) Then
                            shares = GetShares(intLoop)
                            ' Each eligible heir's ratio is its own share divided by the eligible
                            ' total, so the added parts together equal _remain.
                            underHandShare = CGeneral.Rational.Divide(shares, uppderHandShare)
                            bequestRuddShares = CGeneral.Rational.Multiply(underHandShare, _remain)

                            ResultAddRow(EResultType.Detail, "Menambahkan " & CGeneral.Rational.ToStrings(bequestRuddShares) & " ke bagian waris " & _htHeirsName(intLoop), "")
                            SetShares(intLoop, CGeneral.Rational.Add(shares, bequestRuddShares))
                        End If
                    Next

                Else ' jika false seluruhnya untuk kas negara
                    ' With returns disabled, the whole remainder goes to the treasury entry and
                    ' heir shares stay as they are.
                    SetShares(_treasury, _remain)
                End If
            End If
        End If

        '//hilangkan orang2 yang tidak berhak karena sdh habis harta
        For intLoop = _son To _treasury
            ' This loop covers every entry from _son through _treasury, not only the calculated
            ' range. Any present entry whose share ended negative is passed to Deprive together
            ' with the reason text.
            If _arrayHeirs(intLoop) > 0 AndAlso CGeneral.Rational.IsNegative(GetShares(intLoop)) Then
                Deprive(intLoop, "sekarang harta waris sudah semuanya terbagikan setelah mengaplikasikan semua aturan-aturan")
            End If
        Next

        '//jumlahkan seluruh bagian waris (sebelum cek wasiat waris)
        ResultAddRow(EResultType.Detail, "..... Menjumlahkan seluruh bagian waris sebelum cek wasiat waris", "")
        ' This check runs before AdjustIfBequest, so the logged totals are the pre-bequest
        ' figures.
        If AddsUp() Then
            ResultAddRow(EResultType.Detail, "..... Harta waris semuanya terbagikan", "")
        Else
            ' _runningSum is reported as the final total after agnation and returns.
            ResultAddRow(EResultType.Process, _
                "..... Jumlah semua bagian waris terakhir adalah " & CGeneral.Rational.ToStrings(_runningSum) & " setelah melalui Ashobah dan pengembalian", "")
            ResultAddRow(EResultType.Detail, "..... Harta waris tidak semuanya terbagikan", "")
        End If

        AdjustIfBequest()

        ' Sanity checks: son, daughter, husband, wife, father and mother each must end with a
        ' nonzero share whenever they are present, otherwise the calculation returns False.
        If _arrayHeirs(_son) > 0 Then
            If CGeneral.Rational.IsZero(GetShares(_son)) Then
                ResultAddRow(EResultType.Process, "Error : Anak laki-laki tidak mewarisi, Seharusnya tidak boleh terjadi!", "")
                MsgBox("Anak laki-laki tidak mewarisi!", MsgBoxStyle.Critical)
                Return False
            End If
        End If

        If _arrayHeirs(_daughter) > 0 Then
            If CGeneral.Rational.IsZero(GetShares(_daughter)) Then
                ResultAddRow(EResultType.Process, "Error : Anak perempuan tidak mewarisi, Seharusnya tidak boleh terjadi!", "")
                MsgBox("Anak perempuan tidak mewarisi, Seharusnya tidak boleh terjadi!", MsgBoxStyle.Critical)
                Return False
            End If
        End If

        If _arrayHeirs(_husband) > 0 Then
            If CGeneral.Rational.IsZero(GetShares(_husband)) Then
                ResultAddRow(EResultType.Process, "Error : Suami tidak mewarisi, Seharusnya tidak boleh terjadi!", "")
                MsgBox("Suami, Seharusnya tidak boleh terjadi!", MsgBoxStyle.Critical)
                Return False
            End If
        End If

        If _arrayHeirs(_wife) > 0 Then
            If CGeneral.Rational.IsZero(GetShares(_wife)) Then
                ResultAddRow(EResultType.Process, "Error : Istri tidak mewarisi, Seharusnya tidak boleh terjadi!", "")
                MsgBox("Istri tidak mewarisi, Seharusnya tidak boleh terjadi!", MsgBoxStyle.Critical)
                Return False
            End If
        End If

        If _arrayHeirs(_father) > 0 Then
            If CGeneral.Rational.IsZero(GetShares(_father)) Then
                ResultAddRow(EResultType.Process, "Error : Ayah tidak mewarisi, Seharusnya tidak boleh terjadi!", "")
                MsgBox("Ayah tidak mewarisi, Seharusnya tidak boleh terjadi!", MsgBoxStyle.Critical)
                Return False
            End If
        End If

        If _arrayHeirs(_mother) > 0 Then
            If CGeneral.Rational.IsZero(GetShares(_mother)) Then
                ResultAddRow(EResultType.Process, "Error : Ibu tidak mewarisi, Seharusnya tidak boleh terjadi!", "")
                MsgBox("Ibu tidak mewarisi, Seharusnya tidak boleh terjadi!", MsgBoxStyle.Critical)
                Return False
            End If
        End If

        ' Chr(13) & Chr(10) adds a CRLF so a blank line follows the closing marker.
        ResultAddRow(EResultType.Detail, "_____ AKHIR PERHITUNGAN _____" & Chr(13) & Chr(10), "")
        Return True
    End Function
#End Region

#Region "Share Result String"
    ' //Hasil Bagian Waris Ahli Waris
    Private Function GetSharesHeirs() As String
        ' shares is reused as the per-person factor 1/count in the multi-person branch, and as the
        ' heir's whole share in the single-person branch.
        Dim shares As CGeneral.Rational
        shares = _none
        Dim score As Integer
        score = 0

        Dim sb As New StringBuilder
        Dim currShares As CGeneral.Rational
        ' These strings are assigned only when _isShareAmount or _isShowPercent is set, and
        ' otherwise stay empty in every appended line.
        Dim strShareAmount As String = ""
        Dim strSharePercent As String = ""

        ' Stops before _treasury; the treasury and the bequest are formatted separately by
        ' GetSharesNonHeirs.
        For i = _son To _treasury - 1
            score = _arrayHeirs(i)

            ' With several persons of one heir type, the stored share is split equally. For
            ' example, 2 daughters sharing 2/3 gives 2/3 × 1/2 = 1/3 each, shown as 33.33%.
            If score > 1 Then ' // Jika Laki-laki atau perempuan lebih dari Satu
                shares = New CGeneral.Rational(1, _arrayHeirs(i))

                currShares = CGeneral.Rational.Multiply(GetShares(i), shares)

                ' Both branches compute the same amount: the per-person fraction times
                ' _shareAmountNetto.
                If _isShareAmount Then
                    If _bequestShareAmount = 0 Then
                        'jika belum ada wasiat
                        strShareAmount = ". Dengan jumlah  masing-masing = " + CGeneral.FormatNoPrefix(CGeneral.Rational.Multiply(currShares, _shareAmountNetto, True))
                    Else
                        strShareAmount = ". Dengan jumlah  masing-masing = " + CGeneral.FormatNoPrefix(CGeneral.Rational.Multiply(currShares, _shareAmountNetto, True))
                    End If
                End If
                If _isShowPercent Then
                    If _bequestShareAmount = 0 Then
                        strSharePercent = " (" & Decimal.Round(CGeneral.Rational.Multiply(currShares, 100, True), 2) & "%)"
                    Else
                        ' With a bequest, the percentage is taken against the gross total netto +
                        ' bequest. For example, share 1/2, netto 900 and bequest 100 give
                        ' 450/1000·100 = 45%.
                        strSharePercent = " (" & Decimal.Round(CGeneral.Rational.Multiply(currShares, _shareAmountNetto, True) / (_shareAmountNetto + _bequestShareAmount) * 100, 2) & "%)"
                    End If
                End If

                ' The plain format is used only when there is no bequest amount and no bequest
                ' fraction.
                If _bequestShareAmount = 0 And CGeneral.Rational.IsZero(_bequestShare) Then
                    sb.Append("> " & _htHeirsName(i) & " (" & score & " orang)" & ", masing-masing bagian warisnya adalah : " & CGeneral.Rational.ToStrings(currShares) & strSharePercent & strShareAmount & Chr(13) & Chr(10))
                Else
                    ' The numeric _bequestShareAmount is tested as a Boolean, so any nonzero
                    ' amount takes this branch. Here the fraction is rebuilt as the heir's money
                    ' amount over netto + bequest.
                    If _bequestShareAmount Then
                        ResultAddRow(EResultType.Detail, "Menurunkan bagian waris " & _htHeirsName(i) & " karena adanya wasiat waris", "")

                        sb.Append("> " & _htHeirsName(i) & " (" & score & " orang)" & ", masing-masing bagian warisnya adalah : " & _
                                CGeneral.Rational.ToStrings(CGeneral.Rational.Simplify(CGeneral.Rational.Multiply(currShares, _
                                _shareAmountNetto, True), _shareAmountNetto + _bequestShareAmount)) & strSharePercent & strShareAmount & Chr(13) & Chr(10))
                    Else
                        ' Reached when the bequest amount is zero but _bequestShare is not. The
                        ' share stays as calculated and only the log notes the bequest.
                        ResultAddRow(EResultType.Detail, "Menurunkan bagian waris " & _htHeirsName(i) & " karena adanya wasiat waris", "")

                        sb.Append("> " & _htHeirsName(i) & " (" & score & " orang)" & ", bagian warisnya adalah : " & CGeneral.Rational.ToStrings(currShares) & strSharePercent & strShareAmount & Chr(13) & Chr(10))
                    End If
                End If
            ElseIf score > 0 Then
                ' A single person takes the whole stored share, with no division.
                shares = GetShares(i)

                If _isShareAmount Then
                    If _bequestShareAmount = 0 Then
                        'jika belum ada wasiat
                        strShareAmount = ". Dengan jumlah = " + CGeneral.FormatNoPrefix(CGeneral.Rational.Multiply(shares, _shareAmountNetto, True))
                    Else
                        strShareAmount = ". Dengan jumlah = " + CGeneral.FormatNoPrefix(CGeneral.Rational.Multiply(shares, _shareAmountNetto, True))
                    End If
                End If

                If _isShowPercent Then
                    If _bequestShareAmount = 0 Then
                        strSharePercent = " (" & Decimal.Round(CGeneral.Rational.Multiply(shares, 100, True), 2) & "%)"
                    Else
                        ' Same gross-total percentage as the multi-person case, but computed on
                        ' the whole share.
                        strSharePercent = " (" & Decimal.Round(CGeneral.Rational.Multiply(shares, _shareAmountNetto, True) / (_shareAmountNetto + _bequestShareAmount) * 100, 2) & "%)"
                    End If
                End If

                If _bequestShareAmount = 0 And CGeneral.Rational.IsZero(_bequestShare) Then
                    sb.Append("> " & _htHeirsName(i) & " (" & score & " orang)" & ", bagian warisnya adalah : " & CGeneral.Rational.ToStrings(shares) & strSharePercent & strShareAmount & Chr(13) & Chr(10))
                Else
                    If _bequestShareAmount Then
                        ResultAddRow(EResultType.Detail, "Menurunkan bagian waris " & _htHeirsName(i) & " karena adanya wasiat waris", "")

                        sb.Append("> " & _htHeirsName(i) & " (" & score & " orang)" & ", bagian warisnya adalah : " & _
                                CGeneral.Rational.ToStrings(CGeneral.Rational.Simplify(CGeneral.Rational.Multiply(shares, _
                                _shareAmountNetto, True), _shareAmountNetto + _bequestShareAmount)) & strSharePercent & strShareAmount & Chr(13) & Chr(10))
                    Else
                        ResultAddRow(EResultType.Detail, "Menurunkan bagian waris " & _htHeirsName(i) & " karena adanya wasiat waris", "")

                        sb.Append("> " & _htHeirsName(i) & " (" & score & " orang)" & ", bagian warisnya adalah : " & CGeneral.Rational.ToStrings(shares) & strSharePercent & strShareAmount & Chr(13) & Chr(10))
                    End If
                End If
            End If
        Next i

        ' Returns one line per present heir, each ending with CRLF. If no heir in the range is
        ' present, the result is empty.
        Return sb.ToString
    End Function    ' //Bagian Waris Ahli Waris 

    ' //Hasil Bagian Ahli Waris (Nonwaris dan Wasiat Waris)
    Private Function GetSharesNonHeirs()
        ' The function has no declared return type, so it returns the string as Object. sc starts
        ' as Nothing, which &= treats as an empty string.
        Dim sc As String = Nothing
        Dim shares As CGeneral.Rational
        Dim bequest As CGeneral.Rational
        Dim strShareAmount As String = ""
        Dim strShareAmountBequest As String = ""
        Dim strSharePercent As String = ""
        Dim strSharePercentBequest As String = ""

        ' Treasury and bequest values are read from their own share entries through GetShares.
        shares = New CGeneral.Rational(GetShares(_treasury))
        bequest = New CGeneral.Rational(GetShares(_bequest))

        If _isShareAmount Then
            If _bequestShareAmount = 0 Then ' Jika Jumlah tanpa wasiat
                strShareAmount = ". Dengan jumlah = " + CGeneral.FormatNoPrefix(CGeneral.Rational.Multiply(shares, _shareAmountNetto, True))
                strShareAmountBequest = ". Dengan jumlah = " + CGeneral.FormatNoPrefix(CGeneral.Rational.Multiply(bequest, _shareAmountNetto, True))
            Else
                strShareAmount = ". Dengan jumlah = " + CGeneral.FormatNoPrefix(CGeneral.Rational.Multiply(shares, _shareAmountNetto, True))
                ' With a bequest amount set, the bequest line shows that raw amount rather than a
                ' fraction of the net estate.
                strShareAmountBequest = ". Dengan jumlah = " & _bequestShareAmount
            End If
        End If

        If _isShowPercent Then
            If _bequestShareAmount = 0 Then
                ' Without a bequest amount the percentage is share × 100 and is not rounded here,
                ' unlike the other percentages.
                strSharePercent = " (" & CGeneral.Rational.Multiply(shares, 100, True) & "%)"
                strSharePercentBequest = " (" & CGeneral.Rational.Multiply(bequest, 100, True) & "%)"
            Else
                strSharePercent = " (" & Decimal.Round(CGeneral.Rational.Multiply(shares, _shareAmountNetto, True) / (_shareAmountNetto + _bequestShareAmount) * 100, 2) & "%)"
                ' The bequest's percentage is its amount over netto + bequest. For example, 100 of
                ' 1000 gives 10%.
                strSharePercentBequest = " (" & Decimal.Round(_bequestShareAmount / (_shareAmountNetto + _bequestShareAmount) * 100, 2) & "%)"

            End If
        End If

        ' Both the treasury line and the bequest line are always emitted, even when their values
        ' are zero.
        If _bequestShareAmount = 0 And CGeneral.Rational.IsZero(_bequestShare) Then
            sc &= "> " & _htHeirsName(_treasury) & ", mendapatkan : " & CGeneral.Rational.ToStrings(shares) & strSharePercent & strShareAmount & Chr(13) & Chr(10)
            'jika belum ada wasiat

            sc &= "> Wasiat Waris, sebesar : " & CGeneral.Rational.ToStrings(bequest) & strSharePercentBequest & strShareAmountBequest & Chr(13) & Chr(10)
        Else

            If _bequestShareAmount Then
                sc &= "> " & _htHeirsName(_treasury) & ", mendapatkan : " & _
                CGeneral.Rational.ToStrings(CGeneral.Rational.Simplify(CGeneral.Rational.Multiply(shares, _
                _shareAmountNetto, True), _shareAmountNetto + _bequestShareAmount)) & _
                strSharePercent & strShareAmount & Chr(13) & Chr(10)

                ' The bequest fraction is built from its money amount over the gross total,
                ' matching how heir fractions are rebuilt in this case.
                sc &= "> Wasiat Waris, sebesar : " & _
               CGeneral.Rational.ToStrings(CGeneral.Rational.Simplify(_bequestShareAmount, _
               _shareAmountNetto + _bequestShareAmount)) _
                & strSharePercentBequest & strShareAmountBequest & Chr(13) & Chr(10)
            Else
                sc &= "> " & _htHeirsName(_treasury) & ", mendapatkan : " & _
                CGeneral.Rational.ToStrings(shares) & strSharePercent & strShareAmount & Chr(13) & Chr(10)

                ' With only a fractional bequest, _bequestShare is shown directly instead of the
                ' value read from the bequest's share entry.
                sc &= "> Wasiat Waris, sebesar : " & CGeneral.Rational.ToStrings(_bequestShare) & strSharePercentBequest & strShareAmountBequest & Chr(13) & Chr(10)
            End If
        End If

        Return sc
    End Function ' // Hasil Bagian Ahli Waris (Nonwaris dan Wasiat Waris)

#End Region

#End Region
#End Region


End Class
