' Recomputes an inheritance distribution held in the form's per-heir rational shares, and logs
' each step as a row in a results table. Redivide scales oversubscribed shares down (Al-'Aul).
' Agnate hands the residue to agnatic heirs in proportion to their parts. AdjustIfBequest then
' reduces every share by a bequest. A negative share marks an heir who takes by parts of the
' residue rather than by a fixed fraction; Agnate turns those parts into fractions of _remain and
' deprives any heir still negative at the end. Each method reads and writes through
' GetShares/SetShares and the _arrayHeirs counts, calling SumUp after changes and before later
' steps read _runningSum or _remain.
Partial Public Class FormMain
    Inherits Form

#Region "Determine Agnates Rules"

    ''' <summary>
    ''' Rule 18 : Situations where Araddi not valid
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Redivide() As Boolean

        Dim h As Integer

        ' There should be a negative total share, meaning that capital are less than summing of shares. (if this function called)
        If Not IsOversubscribed() Then
            ' Al-'Aul applies only when the shares exceed the estate; otherwise it logs the
            ' cancellation and returns False so the caller can tell no scaling happened.
            ResultAddRow(EResultType.Process, "..... Pembagian ulang dibatalkan. (Pembagian ulang dipanggil ketika jumlah lebih dari satu)")
            Return False
        Else
            ResultAddRow(EResultType.Detail, "..... Membagi ulang (Al-'Aul)")

            ' A negative share here is a parts marker, not a fraction, so the father is given a
            ' fixed third before scaling. SumUp is called after each replacement and before
            ' _runningSum is used as the divisor below.
            If CGeneral.Rational.IsNegative(_arrayShares(_father)) Then
                _arrayShares(_father) = _third
                ResultAddRow(EResultType.Detail, "Al-'Aul : Bagian ayah dikembalikan menjadi sepertiga (1/3) untuk pembagian ulang")

                SumUp()
            End If

            ' Adjust grand father from the father if necessary
            If CGeneral.Rational.IsNegative(_arrayShares(_gfatherF)) Then
                ' The paternal grandfather's fixed share depends on _strMazhab: "Hukum Mesir"
                ' gives a sixth and any other value a third; the great-grandfather below follows
                ' the same rule.
                If _strMazhab = "Hukum Mesir" Then
                    _arrayShares(_gfatherF) = _sixth
                    ResultAddRow(EResultType.Detail, "Al-'Aul : Bagian kakek dari ayah dikembalikan menjadi seperenam (1/6) untuk pembagian ulang (Hukum Mesir/Pendapat Khalifah Ali Bin Abi Thalib)")
                Else
                    _arrayShares(_gfatherF) = _third
                    ResultAddRow(EResultType.Detail, "Al-'Aul : Bagian kakek dari ayah dikembalikan menjadi sepertiga (1/3) untuk pembagian ulang (Konsensus/Pendapat Zaid Bin Sabit)")
                End If

                SumUp()
            End If

            ' Adjust great grand father from the grand father if necessary
            If CGeneral.Rational.IsNegative(_arrayShares(_olderGFatherF)) Then
                If _strMazhab = "Hukum Mesir" Then
                    _arrayShares(_olderGFatherF) = _sixth
                    ResultAddRow(EResultType.Detail, "Al-'Aul : Bagian kakek buyut dari kakek dari ayah dikembalikan menjadi seperenam (1/6) untuk pembagian ulang (Hukum Mesir/Pendapat Khalifah Ali Bin Abi Thalib)")
                Else
                    _arrayShares(_olderGFatherF) = _third
                    ResultAddRow(EResultType.Detail, "Al-'Aul : Bagian kakek buyut dari  kakek dari ayah dikembalikan menjadi sepertiga (1/3) untuk pembagian ulang (Konsensus/Pendapat Zaid Bin Sabit)")
                End If

                SumUp()
            End If
            ' Each non-void positive share is divided by _runningSum; with a total of 13/12, a
            ' half becomes 1/2 ÷ 13/12 = 6/13 and a sixth becomes 2/13. Zero and negative shares
            ' are left unchanged.
            For h = _firstHeirsIndex To _lastHeirsIndex
                If Not IsVoid(h) AndAlso CGeneral.Rational.IsGreater(_arrayShares(h), _none) Then
                    SetShares(h, CGeneral.Rational.Divide(_arrayShares(h), _runningSum))
                End If
            Next

            ResultAddRow(EResultType.Detail, "..... Pembagian ulang (Al-'Aul) selesai")

            Return True
        End If

    End Function
    ''' <summary>
    ''' Is the heir male agnates ?
    ''' </summary>
    ''' <param name="h">Heir code</param>
    ''' <returns>True for male-agnates, false otherwise</returns>
    ''' <remarks></remarks>
    Private Function isMaleAgnate(ByVal h As Integer) As Boolean
        ' Membership test over fourteen heir codes. Agnate scans codes in index order and gives
        ' the residue to the first non-void one in this set, so the numeric order of these codes
        ' sets their priority.
        isMaleAgnate = (h = _son OrElse _
            h = _gson OrElse _
            h = _youngerGSon OrElse _
            h = _father OrElse _
            h = _gfatherF OrElse _
            h = _olderGFatherF OrElse _
            h = _brother OrElse _
            h = _brotherF OrElse _
            h = _nephew OrElse _
            h = _nephewF OrElse _
            h = _uncle OrElse _
            h = _uncleF OrElse _
            h = _cousin OrElse _
            h = _cousinF)
    End Function
    ''' <summary>
    ''' Is the heir female agnates ?
    ''' </summary>
    ''' <param name="h">Heir code</param>
    ''' <returns>True for female-agnates, false otherwise</returns>
    ''' <remarks></remarks>
    Private Function isFemaleAgnate(ByVal h As Integer) As Boolean
        ' Only four codes count; IsExistsFemaleAgnates uses the daughter codes as the descendant
        ' side and the two sister codes as the side that becomes agnate with them.
        isFemaleAgnate = (h = _daughter OrElse _
            h = _gdaughter OrElse _
            h = _sister OrElse _
            h = _sisterF)
    End Function
    ''' <summary>
    ''' Rule 19 : Becomes a Female Agnate (Ashobah bil Ghair)
    ''' </summary>
    ''' <returns>Exists female agnates</returns>
    ''' <remarks></remarks>
    Private Function IsExistsFemaleAgnates() As Boolean
        ' True when a daughter or granddaughter is counted in _arrayHeirs and at least one full or
        ' paternal sister is not void. When this is False, Agnate returns before the half-split of
        ' the remainder.
        IsExistsFemaleAgnates = ((_arrayHeirs(_daughter) > 0 AndAlso (Not IsVoid(_sister) OrElse Not IsVoid(_sisterF))) OrElse _
                (_arrayHeirs(_gdaughter) > 0 AndAlso (Not IsVoid(_sister) OrElse Not IsVoid(_sisterF))))
    End Function

    ''' <summary>
    ''' Rule 20.1 : Sum all parts individually at capital units
    ''' </summary>
    ''' <param name="h1">Heir code 1</param>
    ''' <param name="h2">Heir code N</param>
    ''' <returns>Parts of capital from h1 to hN</returns>
    ''' <remarks></remarks>
    Private Function SumOfParts(ByVal h1 As Object, ByVal h2 As Object) As CGeneral.Rational
        ' s starts at zero and has each negative share, scaled by the heir count, subtracted from
        ' it, giving the positive total of parts. Example: two sons at -2 and one daughter at -1
        ' give 0 - (-4) - (-1) = 5. Heirs with a zero count or a non-negative share add nothing.
        Dim s As CGeneral.Rational = _none
        Dim sh As CGeneral.Rational
        Dim h As Object
        Dim sp As CGeneral.Rational

        ' h1, h2 and h are Object, so the loop, GetShares and the _arrayHeirs index use late
        ' binding; callers pass Integer heir codes.
        For h = h1 To h2
            sh = GetShares(h)
            If _arrayHeirs(h) > 0 AndAlso CGeneral.Rational.IsNegative(sh) Then
                sp = New CGeneral.Rational(sh.Numerator * _arrayHeirs(h), sh.Denominator)
                s = CGeneral.Rational.Subtract(s, sp)
            End If
        Next
        SumOfParts = s
    End Function

    ''' <summary>
    ''' Rule 20 : Becomes Agnates
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Agnate() As Boolean
        Dim hs As CGeneral.Rational, hp As CGeneral.Rational, pg As CGeneral.Rational
        Dim i As Integer
        Dim pg1 As CGeneral.Rational
        Dim lms As Boolean, gis As Boolean

        ' The residue rules run only when something is left over; a fully or over-distributed
        ' estate returns False.
        If Not IsUndersubscribed() Then
            ResultAddRow(EResultType.Process, "..... Proses Ashobah dibatalkan. Aturan Ashobah tidak bisa diaplikasikan karena harta waris sudah terbagi semua")
            Return False
        Else
            ResultAddRow(EResultType.Detail, "..... Melakukan aturan Ashobah")

            pg = _none
            hs = _none
            hp = _none

            ' Give the remain to the father if not having a male descendant but having a female descendant
            gis = (_arrayHeirs(_father) <> 0 AndAlso Not _flagMaleDescendant AndAlso _flagFemaleDescendant)
            ' gis, and lms below, mark the case of no male but some female descendant. The father,
            ' or the nearer paternal grandfather present, gets _toShare here and may get a further
            ' top-up later if the estate still does not add up.
            If gis Then
                SetShares(_father, _toShare)
                ResultAddRow(EResultType.Detail, "Ashobah : Kasus khusus ayah, dimana tidak ada keturunan laki-laki dan ada keturunan perempuan. Ia mewarisi bagian warisnya dan juga melalui jalan Ashobah")
            End If

            ' Give the remain to the grand father if not having a male descendant but having a female descendant
            lms = ((Not IsVoid(_gfatherF) OrElse Not IsVoid(_olderGFatherF)) AndAlso Not _flagMaleDescendant AndAlso _flagFemaleDescendant)
            If lms Then
                If _arrayHeirs(_gfatherF) > 0 Then
                    SetShares(_gfatherF, _toShare)
                    ResultAddRow(EResultType.Detail, "Ashobah : Kasus khusus kakek dari ayah, dimana tidak ada keturunan laki-laki dan ada keturunan perempuan. Ia mewarisi bagian warisnya dan juga melalui jalan Ashobah")
                ElseIf _arrayHeirs(_olderGFatherF) > 0 Then
                    SetShares(_olderGFatherF, _toShare)
                    ResultAddRow(EResultType.Detail, "Ashobah : Kasus khusus kakek buyut dari kakek dari ayah, dimana tidak ada keturunan laki-laki dan ada keturunan perempuan. Ia mewarisi bagian warisnya dan juga melalui jalan Ashobah")
                End If
            End If
            ' SumUp is called after those changes. hs then takes the total parts of every heir
            ' still marked negative, which is the denominator for each heir's slice of the
            ' residue.
            SumUp()

            hs = SumOfParts(_firstHeirsIndex, _lastHeirsIndex)
            ResultAddRow(EResultType.Detail, "Ashobah : ..... Jumlah semua bagian waris sekarang adalah : " + CGeneral.Rational.ToStrings(_runningSum))

            ' Apply rules 20.1 for the first time 
            For i = _firstHeirsIndex To _lastHeirsIndex
                hp = GetShares(i)
                ' For a negative share, the per-head parts are made positive, multiplied by the
                ' heir count and divided by hs. Two sons at -2 out of 5 parts give pg = 4/5, and
                ' SetShares receives 4/5 of _remain.
                If _arrayHeirs(i) > 0 AndAlso CGeneral.Rational.IsNegative(hp) Then
                    hp.Numerator = (-hp.Numerator) * _arrayHeirs(i)
                    pg = CGeneral.Rational.Divide(hp, hs)
                    ResultAddRow(EResultType.Detail, "Ashobah : Bagian waris dari " & _htHeirsName(i) & " dalam konsolidasi adalah " & CGeneral.Rational.ToStrings(pg))

                    ' The grandfathers get special handling only when a school is chosen and
                    ' _flagFemaleAgnates is set. Maliki, Syafii and Hambali give a third of
                    ' _remain, and other schools the proportional pg of _remain, with a floor of a
                    ' sixth applied below.
                    If (i = _gfatherF OrElse i = _olderGFatherF) AndAlso Not _strMazhab = "Tanpa Mazhab" AndAlso _flagFemaleAgnates Then
                        If _strMazhab = "Maliki" OrElse _strMazhab = "Syafii" OrElse _strMazhab = "Hambali" Then
                            pg1 = CGeneral.Rational.Multiply(_third, _remain)
                            ResultAddRow(EResultType.Detail, "Ashobah : Kakek dari ayah atau yang diatasnya mendapatkan sepertiga (1/3) dari sisa (Mazhab Maliki/Syafi'i/Hambali")
                        Else
                            pg1 = CGeneral.Rational.Multiply(pg, _remain)
                            ResultAddRow(EResultType.Detail, "Ashobah : Kakek dari ayah atau yang diatasnya mendapatkan sepertiga (" & CGeneral.Rational.ToStrings(pg) & ") dari sisa")
                        End If
                        ' If the computed slice is under a sixth, the grandfather present gets
                        ' exactly a sixth instead; otherwise he gets pg1. For example, with
                        ' _remain at 1/3 the Maliki third is 1/9, which is below 1/6, so 1/6 is
                        ' assigned.
                        If CGeneral.Rational.IsLess(pg1, _sixth) Then
                            If _arrayHeirs(_gfatherF) > 0 Then
                                SetShares(_gfatherF, _sixth)
                                ResultAddRow(EResultType.Detail, "Ashobah : Bagian kakek dari ayah melalui jalan Ashobah ditambahkan menjadi seperenam (1/6)")
                            ElseIf _arrayHeirs(_olderGFatherF) > 0 Then
                                SetShares(_olderGFatherF, _sixth)
                                ResultAddRow(EResultType.Detail, "Ashobah : Bagian kakek buyut dari kakek dari ayah atau keatasnya melalui jalan Ashobah ditambahkan menjadi seperenam (1/6)")
                            End If
                        Else
                            If _arrayHeirs(_gfatherF) > 0 Then
                                SetShares(_gfatherF, pg1)
                                ResultAddRow(EResultType.Detail, "Ashobah : Bagian kakek dari ayah melalui jalan Ashobah adalah (" & CGeneral.Rational.ToStrings(pg) & ")")
                            ElseIf _arrayHeirs(_olderGFatherF) > 0 Then
                                SetShares(_olderGFatherF, pg1)
                                ResultAddRow(EResultType.Detail, "Ashobah : Bagian kakek buyut dari kakek dari ayah atau keatasnya melalui jalan Ashobah adalah (" & CGeneral.Rational.ToStrings(pg) & ")")
                            End If
                        End If

                        SumUp()

                        ' After the grandfather's share is fixed, hs is recomputed starting at
                        ' _gmotherF, so heirs later in the loop divide only by the parts from that
                        ' code onward.
                        hs = SumOfParts(_gmotherF, _lastHeirsIndex)
                        ResultAddRow(EResultType.Process, "Ashobah : ..... Jumlah semua bagian waris dibawah kakek dari ayah adalah (" & CGeneral.Rational.ToStrings(pg) & ")")
                    Else
                        If _isMushtarika Then
                            SetShares(i, CGeneral.Rational.Multiply(pg, _remain))
                            ResultAddRow(EResultType.Process, "Ashobah : ..... Kasus Mushtarika : Bagian waris dari" & _htHeirsName(i) & " adalah (" & CGeneral.Rational.ToStrings(pg) & ") dari sisa")
                        Else
                            SetShares(i, CGeneral.Rational.Multiply(pg, _remain))
                            ResultAddRow(EResultType.Process, "Ashobah : ..... Bagian waris dari " & _htHeirsName(i) & " adalah (" & CGeneral.Rational.ToStrings(pg) & ") dari sisa")
                        End If
                    End If
                End If
            Next

            ' If the estate still does not add up, one heir receives an extra amount equal to the
            ' smaller of a sixth and _remain. In the gis case that heir is the father; in the lms
            ' case it is the grandfather present, and only when no female agnates are flagged.
            If Not AddsUp() Then
                ' Exception for father if no male-descendant but have : daughter/granddaughter + one sister or one brother
                If gis Then
                    hp = CGeneral.Rational.Add(GetShares(_father), CGeneral.Rational.Min(_sixth, _remain))
                    SetShares(_father, hp)
                ElseIf lms Then
                    If Not _flagFemaleAgnates Then
                        If _arrayHeirs(_gfatherF) > 0 Then
                            pg1 = CGeneral.Rational.Add(GetShares(_gfatherF), CGeneral.Rational.Min(_sixth, _remain))
                            SetShares(_gfatherF, pg1)
                        ElseIf _arrayHeirs(_olderGFatherF) > 0 Then
                            pg1 = CGeneral.Rational.Add(GetShares(_olderGFatherF), CGeneral.Rational.Min(_sixth, _remain))
                            SetShares(_olderGFatherF, pg1)
                        End If
                    End If
                End If
            End If

            ' Second check. If shares now exceed or exactly fill the estate, it stops with False;
            ' if something remains, the whole remainder is added to the first non-void male agnate
            ' in index order.
            If Not AddsUp() Then
                ResultAddRow(EResultType.Detail, "Ashobah : Distribusi masih belum sempurna setelah meng-aplikasikan semua aturan-aturan")

                'Whether rule 20.2, 20.3 and 20.4 could not be applied, 
                If Not IsUndersubscribed() Then
                    ResultAddRow(EResultType.Process, "Ashobah : Proses Ashobah dibatalkan. Aturan Ashobah tidak bisa diaplikasikan jika harta waris sudah semuanya terbagikan")
                    Return False
                End If

                For i = _firstHeirsIndex To _lastHeirsIndex
                    If isMaleAgnate(i) AndAlso Not IsVoid(i) Then
                        SetShares(i, CGeneral.Rational.Add(GetShares(i), _remain))
                        ResultAddRow(EResultType.Detail, "Ashobah : " & _htHeirsName(i) & " mendapatkan semuanya karena menjadi kerabat laki-laki terdekat yang berAshobah")
                        ' The jump leaves the loop after the first match, so only one male agnate
                        ' takes the remainder.
                        GoTo EndShares
                    End If
                Next

            End If
EndShares:
            ' Any heir still holding a negative parts marker at this point has received nothing
            ' and is deprived, so no negative value is left in the final shares.
            For i = _firstHeirsIndex To _lastHeirsIndex
                If _arrayHeirs(i) > 0 AndAlso CGeneral.Rational.IsNegative(GetShares(i)) Then Deprive(i, "Ashobah sudah terbagikan semuanya")
            Next

            SumUp()

            ' If something still remains, half of _remain is added to a descendant and half to a
            ' sister. Only the first matching daughter or granddaughter and full or paternal
            ' sister pair, in the order below, receives it.
            If IsUndersubscribed() Then
                pg = CGeneral.Rational.Multiply(_half, _remain)

                If Not IsExistsFemaleAgnates() Then
                    ResultAddRow(EResultType.Detail, "Ashobah : Tidak ada Ashobah perempuan")
                    Return True
                End If

                If _arrayHeirs(_daughter) > 0 AndAlso Not IsVoid(_sister) Then
                    SetShares(_daughter, CGeneral.Rational.Add(GetShares(_daughter), pg))
                    SetShares(_sister, CGeneral.Rational.Add(GetShares(_sister), pg))
                ElseIf _arrayHeirs(_daughter) > 0 AndAlso Not IsVoid(_sisterF) Then
                    SetShares(_daughter, CGeneral.Rational.Add(GetShares(_daughter), pg))
                    SetShares(_sisterF, CGeneral.Rational.Add(GetShares(_sisterF), pg))
                ElseIf Not IsVoid(_gdaughter) AndAlso Not IsVoid(_sister) Then
                    SetShares(_gdaughter, CGeneral.Rational.Add(GetShares(_gdaughter), pg))
                    SetShares(_sister, CGeneral.Rational.Add(GetShares(_sister), pg))
                ElseIf Not IsVoid(_gdaughter) AndAlso Not IsVoid(_sisterF) Then
                    SetShares(_gdaughter, CGeneral.Rational.Add(GetShares(_gdaughter), pg))
                    SetShares(_sisterF, CGeneral.Rational.Add(GetShares(_sisterF), pg))
                End If
            End If

            ResultAddRow(EResultType.Detail, "..... Proses Ashobah selesai")

            Return True
        End If
    End Function
#End Region

#Region "Postprocessing"

    ''' <summary>
    ''' Decrease all the shares if there are beqeust
    ''' </summary>
    ''' <remarks></remarks>
    Private Function AdjustIfBequest()
        Dim i As Integer
        Dim rs As CGeneral.Rational

        ' Only a positive bequest changes anything. Every nonzero share from _son through
        ' _treasury is multiplied by one minus the bequest; for example, a bequest of 1/3 gives rs
        ' = 2/3, so a half becomes 1/3.
        If CGeneral.Rational.IsGreater(_bequestShare, _none) Then
            rs = CGeneral.Rational.Subtract(_whole, _bequestShare)
            For i = _son To _treasury
                If Not CGeneral.Rational.IsZero(GetShares(i)) Then
                    ResultAddRow(EResultType.Process, "Menurunkan besar bagian waris " & _htHeirsName(i) & " dari " & CGeneral.Rational.ToStrings(GetShares(i)) & " karena adanya Wasiat Waris")
                    SetShares(i, CGeneral.Rational.Multiply(GetShares(i), rs))
                    ResultAddRow(EResultType.Process, "Bagian waris dari " & _htHeirsName(i) & " dikurangi menjadi " & CGeneral.Rational.ToStrings(GetShares(i)) & " karena adanya Wasiat Waris")
                End If
            Next
            ' Written after the loop, so the bequest slot ends with the unscaled _bequestShare
            ' whatever the loop did to it.
            SetShares(_bequest, _bequestShare)
        End If

        ' The Function has no As clause, so this True is returned as Object.
        Return True
    End Function

    ''' <summary>
    ''' Adds exactly one row to _dtResultText per call, holding the type and text. DalilNumber is an
    ''' optional semicolon-separated list of integer keys into the _htDalil tables.
    ''' </summary>
    Private Sub ResultAddRow(ByVal ResultType As EResultType, ByVal ResultText As String, Optional ByVal DalilNumber As String = "")
        Dim iRow As DataRow
        Dim listdalil As String()
        Dim dalilseparator As String
        Dim dalil As String
        Dim varprefix As String
        Dim vartext As String
        Dim i As Integer

        iRow = _dtResultText.NewRow()
        iRow("ResultType") = ResultType
        iRow("ResultText") = ResultText

        If DalilNumber <> "" Then
            ' Split returns at least one element, so the separator is always "|" when DalilNumber
            ' is non-empty. Each key appends its title, text and file name, each followed by a
            ' comma, and appends the marker, key, marker and file name to ResultText, followed by
            ' "|". "3;7" adds two such groups in that order.
            listdalil = Split(DalilNumber, ";")
            dalilseparator = ""
            If listdalil.Length <> 0 Then
                dalilseparator = "|"
            Else
                dalilseparator = ""
            End If

            For i = 0 To listdalil.Length - 1
                dalil = listdalil(i)
                varprefix = ""
                If dalil <> "" Then
                    varprefix = _strMarkedDalil & listdalil(i)
                End If
                ' The lookups run even when dalil is empty, so CInt on an empty element, as after
                ' a trailing ";", throws.
                iRow("ResultDalilTitle") = iRow("ResultDalilTitle") & _htDalilTitle(CInt(dalil)) & ","
                iRow("ResultDalilText") = iRow("ResultDalilText") & _htDalilText(CInt(dalil)) & ","
                iRow("FileName") = iRow("FileName") & _htDalilFileName(CInt(dalil)) & ","
                vartext = iRow("ResultText") & varprefix & _strMarkedDalil & _htDalilFileName(CInt(dalil))
                iRow("ResultText") = vartext & dalilseparator
            Next
        End If
        ' The row is added to the table only after all references have been appended to it.
        _dtResultText.Rows.Add(iRow)
    End Sub

#End Region
End Class
