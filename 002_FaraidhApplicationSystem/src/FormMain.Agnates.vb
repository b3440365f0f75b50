' Works out the heirs' fractional shares of an estate and writes a running, step-by-step log of
' the work. Redivide handles the case where the shares add up to more than the whole (Al-'Aul) by
' scaling them down in proportion. Agnate hands out an undistributed remainder to residuary heirs
' (Ashobah). AdjustIfBequest makes room for a bequest, and ResultAddRow appends each log line to
' the result table. The methods share _arrayHeirs (head counts) and the shares reached through
' GetShares/SetShares. They also share _runningSum and _remain, which are recomputed only through
' SumUp. In the shares, a negative value stands for a residuary weight that has not yet been
' turned into a fraction.
Imports Faraidh_Application_System.CGeneral

Partial Public Class FormMain
    Inherits Form

#Region " Logistic (Business logic) Section "

    Private Function Redivide() As Boolean
        Dim i As Integer

        ' Al-'Aul only makes sense when the shares total more than one. Otherwise the call is
        ' logged and the method returns False, leaving every share untouched.
        If Not (IsOversubscribed()) Then
            'Do not redivide if there is no oversupply--should not happen
            ResultAddRow(EResultType.Process, "..... Pembagian ulang dibatalkan. (Pembagian ulang dipanggil ketika jumlah lebih dari satu)")
            Return False
        End If

        ResultAddRow(EResultType.Detail, "..... Membagi ulang (Al-'Aul)")

        ' A negative share here is a residuary weight and not a fraction. It has to become a fixed
        ' fraction before the division below, or it would be scaled as if it were one. SumUp
        ' follows each reset so that _runningSum includes the new value.
        If (Rational.IsNegative(_arrayShares(_father))) Then
            'We reset it to one-third:
            _arrayShares(_father) = _third
            ResultAddRow(EResultType.Detail, "Al-'Aul : Bagian ayah dikembalikan menjadi sepertiga (1/3) untuk pembagian ulang")
            'Recalculate sum:
            SumUp()
        End If

        If (Rational.IsNegative(_arrayShares(_gfatherF))) Then
            ' The grandfather's fallback share depends on the selected school. "Hukum Mesir" gives
            ' 1/6, and every other value gives 1/3.
            If (_strMazhab = "Hukum Mesir") Then
                _arrayShares(_gfatherF) = _sixth
                ResultAddRow(EResultType.Detail, "Al-'Aul : Bagian kakek dari ayah dikembalikan menjadi seperenam (1/6) untuk pembagian ulang (Hukum Mesir/Pendapat Khalifah Ali Bin Abi Thalib")
            Else
                _arrayShares(_gfatherF) = _third
                ResultAddRow(EResultType.Detail, "Al-'Aul : Bagian kakek dari ayah dikembalikan menjadi sepertiga (1/3) untuk pembagian ulang (Konsensus/Pendapat Zaid Bin Sabit")
            End If
            'Recalculate sum:
            SumUp()
        End If

        If (Rational.IsNegative(_arrayShares(_olderGFatherF))) Then
            If (_strMazhab = "Hukum Mesir") Then
                _arrayShares(_olderGFatherF) = _sixth
                ResultAddRow(EResultType.Detail, "Al-'Aul : Bagian kakek buyut dari kakek dari ayah dikembalikan menjadi seperenam (1/6) untuk pembagian ulang (Hukum Mesir/Pendapat Khalifah Ali Bin Abi Thalib")
            Else
                _arrayShares(_olderGFatherF) = _third
                ResultAddRow(EResultType.Detail, "Al-'Aul : Bagian kakek buyut dari  kakek dari ayah dikembalikan menjadi sepertiga (1/3) untuk pembagian ulang (Konsensus/Pendapat Zaid Bin Sabit")
            End If
            'Recalculate sum:
            SumUp()
        End If

        'Now re-divide shares:
        For i = _firstHeirsIndex To _lastHeirsIndex
            ' Each share that is present and positive is divided by the oversubscribed total,
            ' which brings the shares back to one. For example, shares of 1/2, 1/2 and 1/8 sum to
            ' 9/8, and dividing by 9/8 gives 4/9, 4/9 and 1/9. Void heirs and zero shares are
            ' skipped.
            If ((Not IsVoid(i)) AndAlso (Rational.IsGreater(_arrayShares(i), _none))) Then
                SetShares(i, Rational.Divide(_arrayShares(i), _runningSum))
            End If
        Next

        ResultAddRow(EResultType.Detail, "..... Pembagian ulang (Al-'Aul) selesai")

        Return True

    End Function


    ''' <summary>
    ''' Checks whether an heir index is one of the 14 male agnate positions listed. The final
    ''' fallback in Agnate uses this test to find the heir who takes the whole remainder.
    ''' </summary>
    Private Function isMaleAgnate(ByVal h As Integer) As Boolean

        If ((h = _son) OrElse (h = _gson) OrElse (h = _youngerGSon) OrElse (h = _father) OrElse (h = _gfatherF) OrElse (h = _olderGFatherF) OrElse (h = _brother) OrElse (h = _brotherF) OrElse (h = _nephew) OrElse (h = _nephewF) OrElse (h = _uncle) OrElse (h = _uncleF) OrElse (h = _cousin) OrElse (h = _cousinF)) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Checks whether an heir index is one of the four female agnate positions: daughter,
    ''' granddaughter, sister and paternal sister.
    ''' </summary>
    Private Function isFemaleAgnate(ByVal h As Integer) As Boolean

        If ((h = _daughter) OrElse (h = _gdaughter) OrElse (h = _sister) OrElse (h = _sisterF)) Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Function IsExistsFemaleAgnates() As Boolean

        ' Requires at least one daughter or granddaughter, together with a sister or paternal
        ' sister who is not void. Only these pairings take the half-and-half split at the end of
        ' Agnate.
        If (((_arrayHeirs(_daughter) > 0) AndAlso ((Not IsVoid(_sister)) OrElse (Not IsVoid(_sisterF)))) OrElse ((_arrayHeirs(_gdaughter) > 0) AndAlso ((Not IsVoid(_sister)) OrElse (Not IsVoid(_sisterF))))) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Adds up the residuary weights of heirs from h1 to h2 as one positive number. Each weight
    ''' counts once per head. For example, two heirs at -2 and one at -1 give 0 - (-4) - (-1) = 5.
    ''' Heirs with a zero head count or a non-negative share add nothing.
    ''' </summary>
    Private Function SumOfParts(ByVal h1 As Object, ByVal h2 As Object) As Rational

        Dim sum As Rational
        Dim part_i As Rational
        Dim consolidated_part_i As Rational

        sum = _none
        For i As Object = h1 To h2
            part_i = GetShares(i)
            If ((_arrayHeirs(i) > 0) AndAlso (Rational.IsNegative(part_i))) Then
                consolidated_part_i = New Rational(part_i.Numerator * _arrayHeirs(i), part_i.Denominator)
                sum = Rational.Subtract(sum, consolidated_part_i)
            End If
        Next

        Return sum

    End Function

    Private Function Agnate() As Boolean

        Dim i As Integer

        Dim part_i As Rational
        Dim consolidated_part_i As Rational
        Dim sum_parts As Rational

        Dim FlagFatherExist As Boolean
        Dim FlagGFatherExist As Boolean

        Dim olderGFatherPlusShare As Rational
        Dim FatherGetAll As Rational
        Dim GFatherGetAll As Rational
        Dim olderGFatherGetAll As Rational

        Dim k As Integer

        Dim SisterSHare As Rational

        ' Ashobah distributes a remainder, so it runs only when the shares total less than one.
        ' Otherwise the method returns False.
        If Not (IsUndersubscribed()) Then
            ResultAddRow(EResultType.Process, "..... Proses Ashobah dibatalkan. Aturan Ashobah tidak bisa diaplikasikan karena harta waris sudah terbagi semua")
            Return False
        End If

        ResultAddRow(EResultType.Detail, "..... Melakukan aturan Ashobah")

#Region " Exceptional: father alone as Ashobah + might use his share as Ashobah"

        'Exception 1: Father (possibly get two different shares: share + Ashobah)
        sum_parts = _none
        part_i = _none
        consolidated_part_i = _none
        ' With no male descendant but a female descendant, the father can take a fixed share and
        ' also a residue. FlagFatherExist records this case for the top-up step after the main
        ' loop.
        If ((_arrayHeirs(_father) <> 0) AndAlso (Not _flagMaleDescendant) AndAlso _flagFemaleDescendant) Then
            FlagFatherExist = True 'Used later.
            SetShares(_father, _toShare)
            ResultAddRow(EResultType.Detail, "Ashobah : Kasus khusus ayah, dimana tidak ada keturunan laki-laki dan ada keturunan perempuan. Ia mewarisi bagian warisnya dan juga melalui jalan Ashobah")
        Else
            FlagFatherExist = False
        End If

        'Exception 2: Father's eldest father, etc (possibly get two different shares: share + Ashobah)
        If ((Not (IsVoid(_gfatherF)) OrElse (Not IsVoid(_olderGFatherF))) AndAlso (Not _flagMaleDescendant) AndAlso _flagFemaleDescendant) Then
            FlagGFatherExist = True 'Used later.
            If (_arrayHeirs(_gfatherF) > 0) Then
                SetShares(_gfatherF, _toShare)
                ResultAddRow(EResultType.Detail, "Ashobah : Kasus khusus kakek dari ayah, dimana tidak ada keturunan laki-laki dan ada keturunan perempuan. Ia mewarisi bagian warisnya dan juga melalui jalan Ashobah")
            ElseIf (_arrayHeirs(_olderGFatherF) > 0) Then
                SetShares(_olderGFatherF, _toShare)
                ResultAddRow(EResultType.Detail, "Ashobah : Kasus khusus kakek buyut dari kakek dari ayah, dimana tidak ada keturunan laki-laki dan ada keturunan perempuan. Ia mewarisi bagian warisnya dan juga melalui jalan Ashobah")
            End If
        Else
            FlagGFatherExist = False
        End If

        'Recalculated SumUp (including father):
        SumUp()

#End Region

#Region " Other Ashobah : Including Mushtarika"

        'Sum of all parts that are still negative (not yet covered):
        sum_parts = SumOfParts(_firstHeirsIndex, _lastHeirsIndex)

        ResultAddRow(EResultType.Detail, "Ashobah : ..... Jumlah semua bagian waris sekarang adalah : " & Rational.ToStrings(_runningSum))

        'Now for the other heirs:
        For i = _firstHeirsIndex To _lastHeirsIndex

            ' A negative part means the heir's residuary share is still open. Heirs whose shares
            ' are already fixed are left as they are.
            part_i = GetShares(i) 'We use the temporary values found above
            'Part considered only if not entirely covered yet
            If ((_arrayHeirs(i) > 0) AndAlso (Rational.IsNegative(part_i))) Then

                ' The weight becomes positive and is scaled by the head count, and then it is
                ' divided by the total weight. With the weights from SumOfParts above, the heir
                ' group weighted 4 gets 4/5 and the group weighted 1 gets 1/5.
                part_i.Numerator = (-part_i.Numerator) * _arrayHeirs(i)
                consolidated_part_i = Rational.Divide(part_i, sum_parts)

                ResultAddRow(EResultType.Detail, "Ashobah : Bagian waris dari " & _htHeirsName(i) & " dalam konsolidasi adalah " & Rational.ToStrings(consolidated_part_i))

                ' A grandfather or older ancestor competing with female agnates gets special
                ' treatment under any named school. Maliki, Syafii and Hambali give him 1/3 of the
                ' remainder. Other schools give his proportional part of the remainder. In either
                ' case he is never given less than 1/6.
                If ((i = _gfatherF) OrElse (i = _olderGFatherF)) AndAlso (_strMazhab <> "Tanpa Mazhab") AndAlso (_flagFemaleAgnates) Then
                    If ((_strMazhab = "Maliki") OrElse (_strMazhab = "Syafii") OrElse (_strMazhab = "Hambali")) Then
                        olderGFatherPlusShare = Rational.Multiply(_third, _remain)
                        ResultAddRow(EResultType.Detail, "Ashobah : Kakek dari ayah atau yang diatasnya mendapatkan sepertiga (1/3) dari sisa (Mazhab Maliki/Syafi'i/Hambali")
                    Else
                        olderGFatherPlusShare = Rational.Multiply(consolidated_part_i, _remain)
                        ResultAddRow(EResultType.Detail, "Ashobah : Kakek dari ayah atau yang diatasnya mendapatkan sepertiga (" & Rational.ToStrings(consolidated_part_i) & ") dari sisa")
                    End If
                    If (Rational.IsLess(olderGFatherPlusShare, _sixth)) Then
                        If (_arrayHeirs(_gfatherF) > 0) Then
                            SetShares(_gfatherF, _sixth)
                            ResultAddRow(EResultType.Detail, "Ashobah : Bagian kakek dari ayah melalui jalan Ashobah ditambahkan menjadi seperenam (1/6)")
                        ElseIf (_arrayHeirs(_olderGFatherF) > 0) Then
                            SetShares(_olderGFatherF, _sixth)
                            ResultAddRow(EResultType.Detail, "Ashobah : Bagian kakek buyut dari kakek dari ayah atau keatasnya melalui jalan Ashobah ditambahkan menjadi seperenam (1/6)")
                        End If
                    Else
                        If (_arrayHeirs(_gfatherF) > 0) Then
                            SetShares(_gfatherF, olderGFatherPlusShare)
                            ResultAddRow(EResultType.Detail, "Ashobah : Bagian kakek dari ayah melalui jalan Ashobah adalah (" & Rational.ToStrings(consolidated_part_i) & ")")
                        ElseIf (_arrayHeirs(_olderGFatherF) > 0) Then
                            SetShares(_olderGFatherF, olderGFatherPlusShare)
                            ResultAddRow(EResultType.Detail, "Ashobah : Bagian kakek buyut dari kakek dari ayah atau keatasnya melalui jalan Ashobah adalah (" & Rational.ToStrings(consolidated_part_i) & ")")
                        End If
                    End If

                    ' SumUp refreshes the totals after the grandfather's share is set. sum_parts
                    ' is then recomputed from _gmotherF onward, so heirs handled later in the loop
                    ' are weighed only against that range and against the refreshed remainder.
                    SumUp()
                    sum_parts = SumOfParts(_gmotherF, _lastHeirsIndex)
                    ResultAddRow(EResultType.Process, "Ashobah : ..... Jumlah semua bagian waris dibawah kakek dari ayah adalah (" & Rational.ToStrings(consolidated_part_i) & ")")

                Else
                    ' Both branches give the same share, the heir's proportional part of the
                    ' remainder. They differ only in the log text for the Mushtarika case.
                    If (_isMushtarika) Then
                        SetShares(i, Rational.Multiply(consolidated_part_i, _remain))
                        ResultAddRow(EResultType.Process, "Ashobah : ..... Kasus Mushtarika : Bagian waris dari" & _htHeirsName(i) & " adalah (" & Rational.ToStrings(consolidated_part_i) & ") dari sisa")
                    Else
                        SetShares(i, Rational.Multiply(consolidated_part_i, _remain))
                        ResultAddRow(EResultType.Process, "Ashobah : ..... Bagian waris dari " & _htHeirsName(i) & " adalah (" & Rational.ToStrings(consolidated_part_i) & ") dari sisa")
                    End If
                End If
            End If
        Next

        ' If the shares still do not total one, the father (or grandfather) flagged earlier gets
        ' an extra amount. The extra is the smaller of 1/6 and the remainder. For the grandfather
        ' this happens only when there are no female agnates.
        If (AddsUp() = False) Then
            If (FlagFatherExist) Then
                FatherGetAll = Rational.Add(GetShares(_father), Rational.Min(_sixth, _remain))
                SetShares(_father, FatherGetAll)
            ElseIf (FlagGFatherExist) Then
                If (Not _flagFemaleAgnates) Then
                    If (_arrayHeirs(_gfatherF) > 0) Then
                        GFatherGetAll = Rational.Add(GetShares(_gfatherF), Rational.Min(_sixth, _remain))
                        SetShares(_gfatherF, GFatherGetAll)
                    ElseIf (_arrayHeirs(_olderGFatherF) > 0) Then
                        olderGFatherGetAll = Rational.Add(GetShares(_olderGFatherF), Rational.Min(_sixth, _remain))
                        SetShares(_olderGFatherF, olderGFatherGetAll)
                    End If
                End If
            End If
        End If

        'If still no affect:
        If (AddsUp() = False) Then
            'We are undersubscribed and with Ashobah: all should be covered now:
            ResultAddRow(EResultType.Detail, "Ashobah : Distribusi masih belum sempurna setelah meng-aplikasikan semua aturan-aturan")
            ' Distribution is still short of one at this point. If there is no remainder left,
            ' Ashobah had nothing to give and the method stops with False.
            If Not (IsUndersubscribed()) Then
                'Ashobah was apparently not effective: No residue to distribute:
                ResultAddRow(EResultType.Process, "Ashobah : Proses Ashobah dibatalkan. Aturan Ashobah tidak bisa diaplikasikan jika harta waris sudah semuanya terbagikan")
                Return False
            End If
            'Ashobah was logically effective: distribute all the remaining among (male) agnates:
            For k = _firstHeirsIndex To _lastHeirsIndex
                'Only one male agnate has an effect:
                If ((isMaleAgnate(k)) AndAlso (Not IsVoid(k))) Then
                    SetShares(k, Rational.Add(GetShares(k), _remain))
                    ResultAddRow(EResultType.Detail, "Ashobah : " & _htHeirsName(k) & " mendapatkan semuanya karena menjadi kerabat laki-laki terdekat yang berAshobah")
                    Exit For
                End If
            Next

        End If

        ' Any heir whose residuary share is still negative at this point is excluded. That way no
        ' uncovered weight reaches the final totals.
        For o As Integer = _firstHeirsIndex To _lastHeirsIndex
            If ((_arrayHeirs(o) > 0) AndAlso (Rational.IsNegative(GetShares(o)))) Then
                Deprive(o, "Ashobah sudah terbagikan semuanya")
            End If
        Next

        SumUp()

        If (IsUndersubscribed()) Then

            ' Any remainder left is split evenly between the first matching pair of a daughter or
            ' granddaughter with a sister or paternal sister. Each of the two gets half. For
            ' example, a remainder of 1/3 gives each of them 1/6.
            SisterSHare = Rational.Multiply(_half, _remain)

            'If there is no Ashobah female, then we abort: nothing more to be done
            If (Not IsExistsFemaleAgnates()) Then
                ' With no such pair, the method returns True straight away and the completion line
                ' is not logged.
                ResultAddRow(EResultType.Detail, "Ashobah : Tidak ada Ashobah perempuan")
                Return True
            ElseIf ((_arrayHeirs(_daughter) > 0) AndAlso (Not IsVoid(_sister))) Then
                SetShares(_daughter, Rational.Add(GetShares(_daughter), SisterSHare))
                SetShares(_sister, Rational.Add(GetShares(_sister), SisterSHare))
            ElseIf ((_arrayHeirs(_daughter) > 0) AndAlso (Not IsVoid(_sisterF))) Then
                SetShares(_daughter, Rational.Add(GetShares(_daughter), SisterSHare))
                SetShares(_sisterF, Rational.Add(GetShares(_sisterF), SisterSHare))
            ElseIf ((Not IsVoid(_gdaughter)) AndAlso (Not IsVoid(_sister))) Then
                SetShares(_gdaughter, Rational.Add(GetShares(_gdaughter), SisterSHare))
                SetShares(_sister, Rational.Add(GetShares(_sister), SisterSHare))
            ElseIf ((Not IsVoid(_gdaughter)) AndAlso (Not IsVoid(_sisterF))) Then
                SetShares(_gdaughter, Rational.Add(GetShares(_gdaughter), SisterSHare))
                SetShares(_sisterF, Rational.Add(GetShares(_sisterF), SisterSHare))
            End If

        End If

#End Region

        ResultAddRow(EResultType.Detail, "..... Proses Ashobah selesai")

        Return True

    End Function


    ''' <summary>
    ''' Takes the bequest out of the estate by scaling the heirs' shares. Every non-zero share from
    ''' _son to _treasury is multiplied by one minus the bequest, and then the bequest entry is set.
    ''' For example, with a bequest of 1/3 the factor is 2/3, so a share of 1/2 becomes 1/3. Heirs
    ''' totalling one then total 2/3, and adding the bequest brings the sum back to one. With no
    ''' bequest, or a zero bequest, nothing changes. The method returns True in every case.
    ''' </summary>
    Private Function AdjustIfBequest()

        Dim multiply As Rational
        Dim i As Integer

        If (Rational.IsGreater(_bequestShare, _none)) Then
            multiply = Rational.Subtract(_whole, _bequestShare)
            For i = _son To _treasury
                If ((Rational.IsZero(GetShares(i))) = False) Then
                    ResultAddRow(EResultType.Process, "Menurunkan besar bagian waris " & _htHeirsName(i) & " dari " & Rational.ToStrings(GetShares(i)) & " karena adanya Wasiat Waris")
                    SetShares(i, Rational.Multiply(GetShares(i), multiply))
                    ResultAddRow(EResultType.Process, "Bagian waris dari " & _htHeirsName(i) & " dikurangi menjadi " & Rational.ToStrings(GetShares(i)) & " karena adanya Wasiat Waris")
                End If
            Next
            SetShares(_bequest, _bequestShare)
        End If
        Return True

    End Function
#End Region

#Region " Display Section "

    ''' <summary>
    ''' Appends one log row to _dtResultText holding the type and the text. When a reference number
    ''' is given, it is added after _strMarkedDalil at the end of the text. The row order is the
    ''' order in which the calculation steps ran.
    ''' </summary>
    Private Sub ResultAddRow(ByVal ResultType As FormMain.EResultType, ByVal ResultText As String, Optional ByVal DalilNumber As String = "")

        Dim dr As DataRow
        Dim dalil As String

        dalil = ""
        If (DalilNumber <> "") Then
            dalil = _strMarkedDalil & DalilNumber
        End If

        dr = _dtResultText.NewRow
        dr("ResultType") = ResultType
        dr("ResultText") = ResultText & dalil
        _dtResultText.Rows.Add(dr)

    End Sub

#End Region

End Class
