' Computes every heir's share of an estate and then reports it. CalculateShare works in a fixed
' order: it gives each heir an initial share, totals them, and then resolves the total. If the
' shares exceed the estate they are redivided; if they fall short, the residue goes to agnates,
' then back to eligible heirs or to the treasury. After that it removes negative shares, applies
' the bequest adjustment and checks that no present core heir ended with nothing. Every step is
' logged through ResultAddRow, and a failure also shows a MsgBox and returns False. GetSharesHeirs
' later reads the same per-heir state through GetShares, _arrayHeirs and AshobahList to build a
' text summary and the ShareHeirsAL table rows.
Partial Public Class FormMain
    Inherits Form

    ''' <summary>
    ''' Returns False at the first failure and True only when every stage and every final check
    ''' passes; the log rows written before a failure stay in place. This parameterless version
    ''' calls the Integer overload once per heir.
    ''' </summary>
    Private Function CalculateShare() As Boolean

        Dim iHeirs As Integer
        Dim rOneShare As Rational
        Dim rShareRatio As Rational
        Dim rSingleRevertShare As Rational

        ' This start marker pairs with the end marker written just before the successful return,
        ' so a failed run shows a start with no matching end.
        ResultAddRow(EResultType.Detail, "_____ AWAL PERHITUNGAN _____", "")

        ' initialize local variables
        Dim rTotalRevertShare As Rational = _none
        ' The three working values are reset here but only used in the return-to-heirs branch;
        ' rTotalRevertShare is reset again before its loop.
        rShareRatio = _none
        rSingleRevertShare = _none
        rOneShare = _none

        ' find existing heirs range for calculation
        GetHeirRange()

        ' calculate the first shares of every heir
        For iHeirs = _firstHeirsIndex To _lastHeirsIndex
            ' Covers only the index range that GetHeirRange just set. One failing heir aborts the
            ' whole calculation, and the heirs after it get no initial share.
            If Not CalculateShare(iHeirs) Then
                ResultAddRow(EResultType.Process, "Error : Tidak dapat melakukan perhitungan untuk ahli waris " & _htHeirsName.Item(iHeirs) & "!", "")
                MsgBox("Tidak dapat melakukan perhitungan untuk ahli waris " & _htHeirsName.Item(iHeirs) & "!", MsgBoxStyle.Critical)
                Return False
            End If
        Next
        ' then totals up
        SumUp()

        ' was it oversubscribed ?
        If IsOversubscribed() Then
            ' redivide the share
            ResultAddRow(EResultType.Detail, "..... Terjadi pembagian berlebih. Memulai pembagian ulang", "")
            ' After redivision the shares must add up exactly; otherwise the run fails instead of
            ' continuing with a broken total.
            Redivide()

            ' totals up again
            If Not AddsUp() Then
                ResultAddRow(EResultType.Process, "Error : Harta waris tidak terbagi habis setelah pembagian ulang!", "")
                MsgBox("Harta waris tidak terbagi habis setelah pembagian ulang!", MsgBoxStyle.Critical)
                Return False
            End If
        ElseIf IsUndersubscribed() Then
            ' Do ashabah, find every ashabah heirs (take the rest)
            ' this must accommodate more than one ashabah, eg. in case of 2+ sons

            ' Do Rudd here
            ' find ashabah
            If Not Agnate() Then
                ' Error
                Return False
            End If

            ' Agnate may already have taken the whole remainder, so the check is repeated and the
            ' return or treasury logic runs only if something is still left.
            If IsUndersubscribed() Then

                Dim iHeir As Integer
                rTotalRevertShare = _none

                ' sesuaikan dlm pembagian waris berbagai mazhab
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


                ' This only logs the setting; whether spouses take part is decided inside
                ' IsRevertTo.
                If _isAllowRuddToSpouses Then
                    ResultAddRow(EResultType.Detail, "Pengguna mengatur adanya pengembalian ke suami/istri", "")
                End If

                ' test _isAllowRudd
                If _isAllowRudd Then

                    ' give back extra share to those who have share to Furudh

                    ResultAddRow(EResultType.Detail, "..... Tidak ada Ashobah, membagi sisa diantara ahli waris yang berhak dengan perbandingan menurut bagian warisnya", "")

                    ' Redivide again, devide remain share among heirs who revert to getting extra share

                    ' run through every own share
                    For iHeir = _firstHeirsIndex To _lastHeirsIndex

                        ' Skips heirs with a count of zero and heirs that IsRevertTo rejects. The
                        ' second loop uses the same filter, so the ratios it computes add up to
                        ' one.
                        If _arrayHeirs(iHeir) > 0 Then


                            If Not IsRevertTo(iHeir) Then
                                Continue For
                            End If
                        Else

                            Continue For

                        End If

                        ' we finds everyone his/her share while everyone also revert to getting share
                        rTotalRevertShare = CGeneral.Rational.Add(rTotalRevertShare, GetShares(iHeir))
                    Next

                    ' Example: mother 1/6 and daughter 1/2 both take the return, so the total is
                    ' 2/3. With _remain at 1/3, the mother gets (1/6)/(2/3)×1/3 = 1/12 and ends at
                    ' 1/4, and the daughter gets 3/4×1/3 = 1/4 and ends at 3/4, for a sum of 1.
                    ResultAddRow(EResultType.Detail, "Jumlah semua bagian waris adalah : " & Rational.ToStrings(rTotalRevertShare), "")
                    ' With no heir to take the return, the remainder goes to the treasury.
                    If CGeneral.Rational.IsZero(rTotalRevertShare) Then SetShares(_treasury, _remain)

                    ' run once again through every heir share and add extra share relative to its own share
                    ' this way every heir share get extra share proportionaly to its share
                    ' run through every own share
                    For iHeir = _firstHeirsIndex To _lastHeirsIndex

                        ' Second pass over the same filtered heirs; each share is read before it
                        ' is changed, so rTotalRevertShare still holds the pre-return total.
                        If _arrayHeirs(iHeir) > 0 Then


                            If Not IsRevertTo(iHeir) Then
                                Continue For
                            End If
                        Else

                            Continue For

                        End If

                        ' we finds everyone his/her
                        rSingleRevertShare = GetShares(iHeir)

                        ' share ratio
                        rShareRatio = Divide(rSingleRevertShare, rTotalRevertShare)

                        ' get how many in proportional
                        rOneShare = Multiply(rShareRatio, _remain)

                        ' and add extra share to an heir's share
                        ResultAddRow(EResultType.Detail, "Menambahkan " & Rational.ToStrings(rOneShare) & " ke bagian waris " & _htHeirsName.Item(iHeir), "")
                        ' The proportional part is added on top of the heir's current share rather
                        ' than replacing it.
                        SetShares(iHeir, CGeneral.Rational.Add(rSingleRevertShare, rOneShare))
                    Next
                Else
                    ' Give the rest to Baitul Mal (Treasury)
                    SetShares(_treasury, _remain)
                End If
            End If
        End If


        ' deprive every heir whose share is negative
        For iHeir As Integer = _son To _treasury

            ' Scans the full index range from _son to _treasury, not just the calculation range.
            ' Only present heirs whose share went negative are passed to Deprive.
            If _arrayHeirs(iHeir) > 0 Then

                If Not CGeneral.Rational.IsNegative(GetShares(iHeir)) Then
                    Continue For
                End If
            Else

                Continue For

            End If

            ' share is negative, thus we kick it out
            Deprive(iHeir, "sekarang harta waris sudah semuanya terbagikan setelah mengaplikasikan semua aturan-aturan")
        Next

        ' The total is checked only to choose the log message; a total that does not add up here
        ' does not fail the calculation.
        ResultAddRow(EResultType.Detail, "..... Menjumlahkan seluruh bagian waris sebelum cek wasiat waris", "")

        ' Total share times through every own share
        If AddsUp() Then
            ' When AddsUp fails, _runningSum is printed, so the message shows the sum actually
            ' reached.
            ResultAddRow(EResultType.Detail, "..... Harta waris semuanya terbagikan", "")
        Else
            ResultAddRow(EResultType.Process, "..... Jumlah semua bagian waris terakhir adalah " & Rational.ToStrings(_runningSum) & " setelah melalui Ashobah dan pengembalian", "")
            ResultAddRow(EResultType.Detail, "..... Harta waris tidak semuanya terbagikan", "")
        End If


        ' bequest not share to heir not Son, Daughter, Husband, Wife, Father, Mother and Treasury
        AdjustIfBequest()

        ' test status Anak Laki-laki

        ' jika mahjub, tidak boleh memiliki saham
        If _arrayHeirs(_son) > 0 Then

            ' The same guard repeats below for daughter, husband, wife, father and mother: a
            ' present heir of these kinds who ends with a zero share fails the whole calculation.
            If Rational.IsZero(GetShares(_son)) Then
                ResultAddRow(EResultType.Process, "Error : Anak laki-laki tidak mewarisi, Seharusnya tidak boleh terjadi!", "")
                MsgBox("Anak laki-laki tidak mewarisi!", MsgBoxStyle.Critical)
                Return False
            End If
        End If

        ' test status Anak Perempuan Mandiri

        ' jika mahjub, tidak boleh memiliki saham
        If _arrayHeirs(_daughter) > 0 Then

            If Rational.IsZero(GetShares(_daughter)) Then
                ResultAddRow(EResultType.Process, "Error : Anak perempuan tidak mewarisi, Seharusnya tidak boleh terjadi!", "")
                MsgBox("Anak perempuan tidak mewarisi, Seharusnya tidak boleh terjadi!", MsgBoxStyle.Critical)
                Return False
            End If
        End If

        ' test status Suami

        ' jika mahjub, tidak boleh memiliki saham
        If _arrayHeirs(_husband) > 0 Then

            If Rational.IsZero(GetShares(_husband)) Then
                ResultAddRow(EResultType.Process, "Error : Suami tidak mewarisi, Seharusnya tidak boleh terjadi!", "")
                MsgBox("Suami, Seharusnya tidak boleh terjadi!", MsgBoxStyle.Critical)
                Return False
            End If
        End If

        ' test status Istri

        ' jika mahjub, tidak boleh memiliki saham
        If _arrayHeirs(_wife) > 0 Then

            If Rational.IsZero(GetShares(_wife)) Then
                ResultAddRow(EResultType.Process, "Error : Istri tidak mewarisi, Seharusnya tidak boleh terjadi!", "")
                MsgBox("Istri tidak mewarisi, Seharusnya tidak boleh terjadi!", MsgBoxStyle.Critical)
                Return False
            End If
        End If

        ' test status Ayah

        ' jika mahjub, tidak boleh memiliki saham
        If _arrayHeirs(_father) > 0 Then

            If Rational.IsZero(GetShares(_father)) Then
                ResultAddRow(EResultType.Process, "Error : Ayah tidak mewarisi, Seharusnya tidak boleh terjadi!", "")
                MsgBox("Ayah tidak mewarisi, Seharusnya tidak boleh terjadi!", MsgBoxStyle.Critical)
                Return False
            End If
        End If

        ' test status Ibu

        ' jika mahjub, tidak boleh memiliki saham
        If _arrayHeirs(_mother) > 0 Then

            If Rational.IsZero(GetShares(_mother)) Then
                ResultAddRow(EResultType.Process, "Error : Ibu tidak mewarisi, Seharusnya tidak boleh terjadi!", "")
                MsgBox("Ibu tidak mewarisi, Seharusnya tidak boleh terjadi!", MsgBoxStyle.Critical)
                Return False
            End If
        End If

        ' Written only on success; the trailing vbCrLf separates this run's log from the next one.
        ResultAddRow(EResultType.Detail, "_____ AKHIR PERHITUNGAN _____" & vbCrLf, "")

        Return True
    End Function
    ' end CalculateShare

    Private Function GetSharesHeirs() As String

        ' Sediakan Tabel berisi ahli waris yang mendapat bagian harta waris, untuk print ke microsoft excel
        ShareHeirsAL = New ArrayList()
        ' Rebuilds ShareHeirsAL and both totals on each call, so rows from an earlier call are
        ' discarded. AmountFurudh and AmountAshobah sum group shares, not per-person shares.
        AmountFurudh = New Rational(0, 0)
        AmountAshobah = New Rational(0, 0)

        Dim rOneShare As Rational = _none
        Dim iNumberOf As Integer = 0
        Dim strBuild As New System.Text.StringBuilder
        Dim strBagianWaris As String = ""
        Dim strShareAmount As String = "0"
        Dim strPercentReal As String = "0"
        Dim strRational As String = "0"
        Dim rOneShareShare As New Rational(0, 0)
        Dim strPercentText As String = ""

        ' Stops one index short of _treasury, so the treasury never appears in the text or in the
        ' table rows.
        For i = _son To _treasury - 1
            ' The amount and percent fields are reset for each heir so a heir without values gets
            ' "0" in its table row.
            strShareAmount = "0"
            strPercentReal = "0"
            iNumberOf = _arrayHeirs(i)

            ' With several heirs of one kind, the group share from GetShares is split equally. For
            ' example, three daughters sharing 2/3 each get 2/3 × 1/3 = 2/9.
            If iNumberOf > 1 Then

                rOneShare = New Rational(1, _arrayHeirs(i))

                rOneShareShare = GetShares(i)
                Dim rSingleHeirsShare As Rational = CGeneral.Rational.Multiply(rOneShareShare, rOneShare)
                strRational = Rational.ToStrings(rSingleHeirsShare)

                If _isShareAmount Then

                    ' The money amount is the per-person fraction times _shareAmountNetto; both
                    ' bequest branches build the same text.
                    strShareAmount = FormatNoPrefix(Rational.Multiply(rSingleHeirsShare, _shareAmountNetto, True))

                    If _bequestShareAmount = 0 Then
                        strBagianWaris = ". Dengan jumlah  masing-masing = " & strShareAmount
                    Else
                        strBagianWaris = ". Dengan jumlah  masing-masing = " & strShareAmount
                    End If

                End If

                If _isShowPercent Then
                    If _bequestShareAmount = 0 Then
                        ' Without a bequest amount the percent is of the net estate, for example
                        ' 2/9 gives 22.22.
                        strPercentReal = Math.Round(Rational.Multiply(rSingleHeirsShare, 100, True), 2)
                        strPercentText = " (" + strPercentReal + "%)"
                    Else
                        ' With a bequest amount the percent is taken of net plus bequest. For
                        ' example, a share of 1/2 with net 900 and bequest 100 gives 450 / 1000 ×
                        ' 100 = 45.
                        strPercentReal = Math.Round(((Rational.Multiply(rSingleHeirsShare, _shareAmountNetto, True)) / (_shareAmountNetto + _bequestShareAmount) * 100), 2)

                        strPercentText = " (" + strPercentReal + "%)"
                    End If
                End If

                ' There are three text cases: no bequest at all; a bequest given as an amount,
                ' where the fraction is restated against the gross estate; and a bequest given
                ' only as a share, where the fraction is printed unchanged but a reduction is
                ' logged.
                If _bequestShareAmount = 0 And Rational.IsZero(_bequestShare) Then
                    strBuild.Append("> " & _htHeirsName.Item(i) & " (" & iNumberOf & " orang)" & ", masing-masing bagian warisnya adalah : " & strRational & strPercentText & strBagianWaris & vbCrLf)

                Else
                    If Not _bequestShareAmount = 0 Then

                        ' Restates the per-person fraction as its money amount over net plus
                        ' bequest. In the example above that is 450 out of 1000 rather than 1/2.
                        strRational = Rational.ToStrings(Rational.Simplify(Rational.Multiply(rSingleHeirsShare, _shareAmountNetto, True), _shareAmountNetto + _bequestShareAmount))


                        ResultAddRow(EResultType.Detail, "Menurunkan bagian waris " & _htHeirsName.Item(i) & " karena adanya wasiat waris", "")

                        strBuild.Append("> " & _htHeirsName.Item(i) & " (" & iNumberOf & " orang)" & ", masing-masing bagian warisnya adalah : " & strRational & strPercentText & strBagianWaris & vbCrLf)
                    Else
                        ResultAddRow(EResultType.Detail, "Menurunkan bagian waris " & _htHeirsName.Item(i) & " karena adanya wasiat waris", "")

                        strBuild.Append("> " & _htHeirsName.Item(i) & " (" & iNumberOf & " orang)" & ", bagian warisnya adalah : " & strRational & strPercentText & strBagianWaris & vbCrLf)
                    End If
                End If


                Dim strFiqihAshabah As String = ""
                ' The category is Ashobah if AshobahList has an entry for this heir, Mahjub if the
                ' group share is exactly 0/1, and otherwise the fraction itself. The test uses the
                ' group share, not the per-person share.
                If Not AshobahList.Item(i) Is Nothing Then
                    strFiqihAshabah = "Ashobah"
                ElseIf rOneShareShare.Numerator = 0 AndAlso rOneShareShare.Denominator = 1 Then
                    strFiqihAshabah = "Mahjub"
                Else
                    strFiqihAshabah = Rational.ToStrings(rOneShareShare)
                End If

                Dim strAshabah As String = ""
                Dim strFuruud As String = ""
                If strFiqihAshabah = "Ashobah" Then
                    strFuruud = "-"
                    strAshabah = Rational.ToStrings(rOneShareShare)

                    ' When ToStrings gives "TIDAK ADA", the table shows "-" instead.
                    If strAshabah = "TIDAK ADA" Then
                        strAshabah = "-"
                    End If

                    ' Agnatic group shares go into AmountAshobah, and every other non-excluded
                    ' share goes into AmountFurudh, so the two totals never count the same heir
                    ' twice.
                    AmountAshobah = Rational.Add(AmountAshobah, rOneShareShare)

                ElseIf strFiqihAshabah = "Mahjub" Then
                    strAshabah = "-"
                    strFuruud = "-"

                Else
                    ' The furudh column shows the per-person fraction, while the category column
                    ' shows the group fraction.
                    strFuruud = Rational.ToStrings(rSingleHeirsShare)
                    strAshabah = "-"

                    AmountFurudh = Rational.Add(AmountFurudh, rOneShareShare)

                End If

                ' Eight fields joined by commas without quoting: name, count, amount, percent,
                ' fraction, category, ashobah and furudh. A comma inside any value would shift the
                ' later fields.
                ShareHeirsAL.Add(_htHeirsName.Item(i) & "," _
                                    & iNumberOf & "," _
                                    & strShareAmount & "," _
                                    & strPercentReal & "," _
                                    & strRational & "," _
                                    & strFiqihAshabah & "," _
                                    & strAshabah & "," _
                                    & strFuruud)

            ElseIf iNumberOf > 0 Then
                ' A single heir's group share is already the per-person share, so no split is
                ' needed.
                Dim rSingleHeirsShare As Rational = GetShares(i)
                rOneShareShare = rSingleHeirsShare
                strRational = Rational.ToStrings(rSingleHeirsShare)

                If _isShareAmount Then

                    ' The wording leaves out "masing-masing" because there is only one person to
                    ' share among.
                    strShareAmount = FormatNoPrefix(Rational.Multiply(rSingleHeirsShare, _shareAmountNetto, True))

                    If _bequestShareAmount = 0 Then
                        strBagianWaris = ". Dengan jumlah = " & strShareAmount
                    Else
                        strBagianWaris = ". Dengan jumlah = " & strShareAmount
                    End If

                End If

                If _isShowPercent Then
                    If _bequestShareAmount = 0 Then
                        strPercentReal = Math.Round(Rational.Multiply(rSingleHeirsShare, 100, True), 2)
                        strPercentText = " (" + strPercentReal + "%)"
                    Else
                        strPercentReal = Math.Round(((Rational.Multiply(rSingleHeirsShare, _shareAmountNetto, True)) / (_shareAmountNetto + _bequestShareAmount) * 100), 2)

                        strPercentText = " (" + strPercentReal + "%)"
                    End If
                End If

                ' Same three bequest cases as the multiple-heir branch. Here the share-only case
                ' keeps the same wording as the no-bequest case.
                If _bequestShareAmount = 0 And Rational.IsZero(_bequestShare) Then
                    strBuild.Append("> " & _htHeirsName.Item(i) & " (" & iNumberOf & " orang)" & ", bagian warisnya adalah : " & strRational & strPercentText & strBagianWaris & vbCrLf)
                Else
                    If Not _bequestShareAmount = 0 Then

                        ResultAddRow(EResultType.Detail, "Menurunkan bagian waris " & _htHeirsName.Item(i) & " karena adanya wasiat waris", "")
                        ' Unlike the multiple-heir branch, the log row is written before the
                        ' fraction is restated; this order only affects the log.
                        strRational = Rational.ToStrings(Rational.Simplify(Rational.Multiply(rSingleHeirsShare, _shareAmountNetto, True), _shareAmountNetto + _bequestShareAmount))


                        strBuild.Append("> " & _htHeirsName.Item(i) & " (" & iNumberOf & " orang)" & ", bagian warisnya adalah : " & strRational & strPercentText & strBagianWaris & vbCrLf)
                    Else
                        ResultAddRow(EResultType.Detail, "Menurunkan bagian waris " & _htHeirsName.Item(i) & " karena adanya wasiat waris", "")
                        strBuild.Append("> " & _htHeirsName.Item(i) & " (" & iNumberOf & " orang)" & ", bagian warisnya adalah : " & strRational & strPercentText & strBagianWaris & vbCrLf)
                    End If
                End If

                ' Same classification as the multiple-heir branch. Here the group and per-person
                ' fractions are identical, so both columns show the same value.
                Dim strFiqihAshabah As String = ""
                If Not AshobahList.Item(i) Is Nothing Then
                    strFiqihAshabah = "Ashobah"
                ElseIf rOneShareShare.Numerator = 0 AndAlso rOneShareShare.Denominator = 1 Then
                    strFiqihAshabah = "Mahjub"
                Else
                    strFiqihAshabah = Rational.ToStrings(rOneShareShare)
                End If

                Dim strAshabah As String = ""
                Dim strFuruud As String = ""
                If strFiqihAshabah = "Ashobah" Then
                    strFuruud = "-"
                    strAshabah = Rational.ToStrings(rOneShareShare)

                    If strAshabah = "TIDAK ADA" Then
                        strAshabah = "-"
                    End If

                    AmountAshobah = Rational.Add(AmountAshobah, rOneShareShare)

                ElseIf strFiqihAshabah = "Mahjub" Then
                    strAshabah = "-"
                    strFuruud = "-"

                Else
                    strFuruud = Rational.ToStrings(rSingleHeirsShare)
                    strAshabah = "-"

                    AmountFurudh = Rational.Add(AmountFurudh, rOneShareShare)

                End If

                ' This row has the same eight-field layout as the multiple-heir rows, so readers
                ' of ShareHeirsAL can treat both kinds alike.
                ShareHeirsAL.Add(_htHeirsName.Item(i) & "," _
                                    & iNumberOf & "," _
                                    & strShareAmount & "," _
                                    & strPercentReal & "," _
                                    & strRational & "," _
                                    & strFiqihAshabah & "," _
                                    & strAshabah & "," _
                                    & strFuruud)

            End If
        Next

        ' Each present heir contributes one line ending in vbCrLf; if no heir is present the
        ' result is an empty string.
        Return strBuild.ToString

    End Function
    ' end GetSharesHeirs

End Class
' end class FormMain
' end of namespace
