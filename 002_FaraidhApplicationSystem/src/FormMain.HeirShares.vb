Partial Public Class FormMain
    Inherits Form

    Private Function CalculateShare(ByVal h As Integer) As Boolean

        ' Works out the share of heir index h, writes it with SetShares and logs each step in the
        ' result list. It can also deprive other heirs, set the descendant, grandfather-sibling,
        ' female-agnate and Mushtarika flags, and overwrite another heir's stored share. Many
        ' cases read flags or shares that earlier calls set, so heirs must be processed in a fixed
        ' order. Every path shown returns True, so callers cannot detect a failure from the return
        ' value.
        Dim numHeirs As Integer
        ' share starts as GetShares(h) and is overwritten by most cases. A case that never assigns
        ' it writes that starting value back through SetShares at the end.
        Dim share As CGeneral.Rational
        Dim numSiblingPool As Integer
        Dim siblingPoolHusband As CGeneral.Rational
        Dim i As Integer, j As Integer, k As Integer, l As Integer, m As Integer, n As Integer


        '   Init

        numHeirs = _arrayHeirs(h)

        '   Check on zero heirs
        '   If the current heir doesn't exist, get no share

        If numHeirs = 0 Then

            ' An absent heir gets _none and leaves before any logging. It therefore neither
            ' appears in the result list nor deprives anyone, even if it ranks above others.
            _arrayShares(h) = _none
            Return True

        End If


        '   Check on the current share
        '   If the share is zero and the heir is not the treasury, leave.

        If CGeneral.Rational.IsZero(_arrayShares(h)) AndAlso Not h = _treasury Then
            ' A heir whose share an earlier heir already cut to zero stops here without logging or
            ' depriving anyone. Only the treasury is exempt, so it is still computed with a zero
            ' stored share and can take _whole.
            Return True
        End If


        '   Print the occurrence
        '   Print the name of the heir.
        ResultAddRow(EResultType.Detail, "..... Menghitung bagian waris : " & _htHeirsName(h).ToString.ToUpper, "")


        '   Print the number of heirs, except for the treasury
        If Not h = _treasury Then

            '   Print the occurrence
            If (_arrayShares(h)).Numerator > 0 Then

                ResultAddRow(EResultType.Process, _htHeirsName(h) & " : berjumlah " & numHeirs & " Orang", "")

            Else

                ResultAddRow(EResultType.Process, _htHeirsName(h) & " : berjumlah " & numHeirs & " Orang", "")

            End If

        End If


        '   Get heir's share

        share = GetShares(h)

        ' The descendant flags are set only by the descendant cases below that get past the early
        ' returns. The spouse, father, mother and grandfather cases read those flags, so the
        ' descendant cases must run first in the same calculation.
        Select Case h

            ' ***************************************************************************************************
            '              CHILDREN
            ' ***************************************************************************************************

            '   -------------------------------------------------------------------------------------------------
            '   SON

            Case _son

                '   When a male descendant exists, the agnate family will be deprived.
                '   The agnate system only works when there is no male descendant.
                '   This applies to Gsons.

                '   Deprive Gson
                Deprive(_gson, "adanya anak laki-laki")

                '   Deprive Gdaughters
                Deprive(_gdaughter, "adanya anak laki-laki")

                '   Deprive younger Gson
                Deprive(_youngerGSon, "adanya anak laki-laki")

                '   Deprive agnate family (Upper Ashobah bil nafsi)
                DepriveRange(_brother, _treasury, "adanya anak laki-laki")


                '   Add remaining shares
                share = _toShare

                '   Print the occurrence
                ResultAddRow(EResultType.Detail, "Anak laki-laki akan mendapatkan bagian harta warisan dari sisa", "3")

                '   Set Male Descendant Flag
                '   True means A male child/descendant exists.
                _flagMaleDescendant = True


                ' ***************************************************************************************************
                '               DAUGHTER
                ' ***************************************************************************************************

            Case _daughter

                '   Any daughter makes siblingM void (deprived)

                '   Check on the number of daughter
                If numHeirs > 0 Then

                    '   Deprive siblingM (Lower Ashobah bil ghoir)
                    Deprive(_siblingM, "adanya anak perempuan")

                End If

                '   If the number of daughter > 1 and there is no Gson or younger Gson, gdaughter is void (deprived)

                '   Check on the number of daughter
                If numHeirs > 1 AndAlso Not (_arrayHeirs(_gson) <> 0 OrElse _arrayHeirs(_youngerGSon) <> 0) Then

                    '   Deprive gdaughter (Lower Ashobah bil ghoir)
                    Deprive(_gdaughter, "adanya lebih dari satu anak perempuan dan tidak ada cucu laki-laki dari anak laki-laki atau cicit ke bawah")

                End If

                '   Check on the existence of a son
                If _arrayHeirs(_son) > 0 Then

                    '   Get share
                    share = CGeneral.Rational.Multiply(GetShares(_son), _half)

                    '   Print the occurrence
                    ResultAddRow(EResultType.Detail, "Anak perempuan akan berbagi dengan anak laki-laki dengan perbandingan 1:2", "3")

                Else

                    '   There are a single daughter and NO son
                    If numHeirs = 1 Then

                        ' A single daughter with no son takes a fixed 1/2. Two or more daughters
                        ' with no son share 2/3 between them.
                        share = _half

                        '   Print the occurrence
                        ResultAddRow(EResultType.Detail, "Satu anak perempuan dan tanpa anak laki-laki, anak perempuan akan mendapatkan setengah (1/2) dari anak laki-laki", "3")

                    Else

                        '   Get share
                        share = _twothirds

                        '   Print the occurrence
                        ResultAddRow(EResultType.Detail, "Lebih dari satu anak perempuan dan tidak ada anak laki-laki, mereka berbagi dua pertiga (2/3)", "3")

                    End If

                End If

                '   Set Female Descendant Flag
                '   True means A female child/descendant exists.
                _flagFemaleDescendant = True


                ' ***************************************************************************************************
                '              DESCENDANTS OF SON
                ' ***************************************************************************************************

            Case _gson

                '   Deprive younger Gson
                Deprive(_youngerGSon, "adanya cucu laki-laki dari anak laki-laki")

                '   Deprive agnate family (Upper Ashobah bil nafsi)
                DepriveRange(_brother, _treasury, "adanya cucu laki-laki dari anak laki-laki")

                '   Share is the remaining shares
                share = _toShare

                ' A grandson through a son takes the residue. He also cuts off the younger
                ' grandson and every index from _brother up to _treasury.
                ResultAddRow(EResultType.Detail, "cucu laki-laki dari anak laki-laki mungkin berbagi sisa dengan jalan Ashobah", "12;3;4")

                '   Set Male Descendant Flag
                '   True means A male child/descendant exists.
                _flagMaleDescendant = True


                ' ***************************************************************************************************
                '              DESCENDANTS OF SON
                ' ***************************************************************************************************

            Case _youngerGSon

                '   Deprive agnate family (Upper Ashobah bil nafsi)
                DepriveRange(_brother, _treasury, "adanya cicit laki-laki dari cucu laki-laki dari anak laki-laki atau ke bawah")

                '   Share is the remaining shares
                share = _toShare

                ' A younger grandson cuts off only the range from _brother to _treasury. The
                ' grandson above him has already deprived him if that grandson exists.
                ResultAddRow(EResultType.Detail, "cicit laki-laki dari cucu laki-laki dari anak laki-laki atau ke bawah mungkin berbagi sisa dengan jalan Ashobah", "12;3;4")

                '   Set Male Descendant Flag
                '   True means A male child/descendant exists.
                _flagMaleDescendant = True


                ' ***************************************************************************************************
                '              DESCENDANTS OF SON
                ' ***************************************************************************************************

            Case _gdaughter

                '   Deprive siblingM
                Deprive(_siblingM, "adanya cucu perempuan dari anak laki-laki")

                '   Only if a Gson exists
                If _arrayHeirs(_gson) > 0 Then

                    '   Get share
                    share = CGeneral.Rational.Multiply(GetShares(_gson), _half)

                    '   Print the occurrence
                    ResultAddRow(EResultType.Detail, "Cucu perempuan dari anak laki-laki akan berbagi dengan cucu laki-laki dari anak laki-laki dengan perbandingan 1:2", "26;12;3;4")

                ElseIf _arrayHeirs(_youngerGSon) > 0 Then

                    '   Get share
                    share = CGeneral.Rational.Multiply(GetShares(_youngerGSon), _half)

                    '   Print the occurrence
                    ResultAddRow(EResultType.Detail, "Cucu perempuan dari anak laki-laki akan berbagi dengan cicit laki-laki dari cucu laki-laki dari anak laki-laki dengan perbandingan 1:2", "26;12;3;4")

                    '   Check on the number of daughter
                ElseIf _arrayHeirs(_daughter) = 1 Then

                    '   Get share
                    share = _sixth

                    '   Print the occurrence
                    ResultAddRow(EResultType.Detail, "Tidak ada cucu laki-laki dari anak laki-laki, dan adanya anak perempuan, sehingga cucu perempuan dari satu atau beberapa anak laki-laki mendapatkan seperenam (1/6) untuk melengkapi menjadi dua pertiga (2/3)", "26;12;3;4")

                Else

                    ' With two or more daughters and no grandson or younger grandson, the daughter
                    ' case has already deprived granddaughters. Execution then returns at the
                    ' zero-share check. This fallback is normally reached only when there is no
                    ' daughter.
                    If numHeirs = 1 Then

                        '   Get share
                        share = _half

                        '   Print the occurrence
                        ResultAddRow(EResultType.Detail, "Satu cucu perempuan dari anak laki-laki dan tidak ada cucu laki dari anak laki-laki, ia mendapatkan setengah (1/2)", "26;12;3;4")

                    Else

                        '   Get share
                        share = _twothirds

                        '   Print the occurrence

                        ResultAddRow(EResultType.Detail, "Lebih dari satu cucu perempuan dari satu atau beberapa anak laki-laki dan tidak ada cucu laki-laki dari anak laki-laki, mereka berbagi dua pertiga (2/3)", "26;12;3;4")

                    End If

                End If

                '   Set Female Descendant Flag
                '   True means A female child/descendant exists.
                _flagFemaleDescendant = True


                ' ***************************************************************************************************
                '              SPOUSE
                ' ***************************************************************************************************

                '   HUSBAND
            Case _husband

                '   When a live spouse exists, the other one will be excluded
                '   _wife is void (deprived).
                Deprive(_wife, "istri adalah pewaris itu sendiri")

                '   A child/descendant exists.

                If _flagMaleDescendant OrElse _flagFemaleDescendant Then

                    ' A husband gets 1/4 when any descendant flag is set and 1/2 otherwise. Both
                    ' flags are False unless a descendant case ran earlier in this calculation.
                    share = _quarter

                    '   Print the occurrence
                    ResultAddRow(EResultType.Detail, "Pewaris meninggalkan anak atau keturunan, sehingga suami mendapatkan seperempat (1/4)", "14")

                Else

                    share = _half

                    '   Print the occurrence
                    ResultAddRow(EResultType.Detail, "Pewaris tidak meninggalkan anak atau keturunan, sehingga suami mendapatkan setengah (1/2)", "14")

                End If

                '   WIFE
            Case _wife

                '   When a live spouse exists, the other one will be excluded
                '   _husband is void (deprived).
                Deprive(_husband, "suami adalah pewaris itu sendiri")


                '   A child/descendant exists.

                If _flagMaleDescendant OrElse _flagFemaleDescendant Then

                    ' A wife gets 1/8 with descendants and 1/4 without them, mirroring the husband
                    ' case.
                    share = _eighth

                    '   Print the occurrence

                    ResultAddRow(EResultType.Detail, "Pewaris meninggalkan anak atau keturunan, sehingga istri mendapatkan seperdelapan (1/8)", "15")

                Else

                    share = _quarter

                    '   Print the occurrence
                    ResultAddRow(EResultType.Detail, "Pewaris tidak meninggalkan anak atau keturunan, istri mendapatkan seperempat (1/4)", "15")

                End If


                ' ***************************************************************************************************
                '              ANCESTOR (ASCENDANT)
                ' ***************************************************************************************************


                '   FATHER
            Case _father

                '   Father deprives grandpas in all Mazhabs

                '   Deprive gfatherF
                Deprive(_gfatherF, "adanya ayah")

                '   Deprive olderGFatherF
                Deprive(_olderGFatherF, "adanya ayah")


                '   Father deprives grandmas in ALL except Hambali Mazhab

                If Not _strMazhab = "Hambali" Then

                    '   Deprive gmotherF
                    Deprive(_gmotherF, "adanya ayah")

                    '   Deprive olderGMotherF
                    Deprive(_olderGMotherF, "adanya ayah")

                End If


                '   Father deprives all siblings

                DepriveRange(_brother, _treasury, "adanya ayah")


                '   Father's share
                '   When the deceased has male heirs, father will be allocated with 1/6
                If _flagMaleDescendant Then

                    ' With a male descendant the father gets only 1/6, because the son or grandson
                    ' case takes the residue.
                    share = _sixth

                    '   Print the occurrence
                    ResultAddRow(EResultType.Detail, "Pewaris meninggalkan keturunan laki-laki, ayah mendapatkan seperenam (1/6)", "16")

                ElseIf _flagFemaleDescendant Then

                    '   Get the sixth
                    share = _sixth

                    '   Print the occurrence
                    ResultAddRow(EResultType.Detail, "Pewaris meninggalkan keturunan perempuan, ayah mendapatkan seperenam (1/6). Ia mungkin mendapatkan lebih melalui jalan Ashobah", "16")

                Else

                    '   Check on the existence of a spouse and the mother
                    If _arrayHeirs(_husband) + _arrayHeirs(_wife) > 0 AndAlso _arrayHeirs(_mother) > 0 Then

                        '   Remaining shares
                        _arrayShares(_father) = _none
                        ' Both parents are cleared before SumUp, so neither earlier value enters
                        ' _remain. The father then takes 2/3 of what is left and the mother 1/3.
                        ' Example: a husband at 1/2 leaves 1/2, so the father gets 1/3 and the
                        ' mother 1/6. A wife at 1/4 leaves 3/4, so the father gets 1/2 and the
                        ' mother 1/4.
                        _arrayShares(_mother) = _none
                        SumUp()

                        share = CGeneral.Rational.Multiply(_remain, _twothirds)
                        ' The mother's share is written here, by the father case. The matching
                        ' branch in the mother case assigns nothing, so it keeps this value only
                        ' when the father is processed before the mother.
                        _arrayShares(_mother) = CGeneral.Rational.Multiply(_remain, _third)

                        '   Print the occurrence
                        ResultAddRow(EResultType.Detail, "Pewaris meninggalkan seorang istri (atau suami), sehingga ayah berbagi sisa dengan ibu dengan perbandingan 2:1 (Keputusan Khalifah Umar bin Khattab)", "16")

                    Else

                        '   Get the remaining shares
                        share = _toShare

                        '   Print the occurrence
                        ResultAddRow(EResultType.Detail, "Pewaris tidak meninggalkan keturunan, sehingga ayah mendapatkan melalui Ashobah", "16")

                    End If

                End If


                '   MOTHER
            Case _mother

                '   Mother deprives grandmas in all Mazhabs
                Deprive(_gmotherM, "adanya ibu")

                ' The mother cuts off every grandmother on both sides in all schools. The father
                ' cuts off the paternal grandmothers only outside Hambali.
                Deprive(_gmotherF, "adanya ibu")

                Deprive(_olderGMotherM, "adanya ibu")

                Deprive(_olderGMotherF, "adanya ibu")

                '   Count share of all siblings
                siblingPoolHusband = _none
                ' This totals the stored shares of all five sibling classes. Siblings that the
                ' father, a son or a brother already cut to zero add nothing, so they cannot
                ' reduce the mother's share below.
                siblingPoolHusband = CGeneral.Rational.Add(GetShares(_brother), siblingPoolHusband)
                siblingPoolHusband = CGeneral.Rational.Add(GetShares(_sister), siblingPoolHusband)
                siblingPoolHusband = CGeneral.Rational.Add(GetShares(_brotherF), siblingPoolHusband)
                siblingPoolHusband = CGeneral.Rational.Add(GetShares(_sisterF), siblingPoolHusband)
                siblingPoolHusband = CGeneral.Rational.Add(GetShares(_siblingM), siblingPoolHusband)

                ResultAddRow(EResultType.Process, "..... Jumlah bagian waris dari seluruh saudara = " + CGeneral.Rational.ToStrings(siblingPoolHusband), "")

                ' This counts heads from _arrayHeirs, including siblings already deprived. For
                ' that reason the 1/6 branch below also requires a nonzero pooled share.
                numSiblingPool = 0
                numSiblingPool = numSiblingPool + _arrayHeirs(_brother)
                numSiblingPool = numSiblingPool + _arrayHeirs(_sister)
                numSiblingPool = numSiblingPool + _arrayHeirs(_brotherF)
                numSiblingPool = numSiblingPool + _arrayHeirs(_sisterF)
                numSiblingPool = numSiblingPool + _arrayHeirs(_siblingM)

                ' The branches below are tried in order. A descendant gives 1/6. Two or more
                ' siblings with a nonzero pooled share give 1/6. A spouse together with a father
                ' keeps the remain × 1/3 set by the father case, because that branch assigns no
                ' share. Anything else gives 1/3.
                ResultAddRow(EResultType.Process, "..... Jumlah semua saudara = " + CStr(numSiblingPool), "")

                '   Check on the existance of children and descendant
                '   Hijab Nuqsan 2
                If _flagMaleDescendant OrElse _flagFemaleDescendant Then

                    share = _sixth

                    '   Print the occurrence
                    ResultAddRow(EResultType.Detail, "Pewaris meninggalkan keturunan/anak, sehingga ibu mendapatkan seperenam (1/6)", "16")

                    '   Check on the number of siblings
                ElseIf numSiblingPool > 1 AndAlso Not CGeneral.Rational.IsZero(siblingPoolHusband) Then

                    share = _sixth

                    '   Occurrence recording
                    ResultAddRow(EResultType.Detail, "Pewaris meninggalkan lebih dari satu saudara, sehingga ibu mendapatkan seperenam (1/6)", "16")

                    '   Spouse and father exist
                ElseIf _arrayHeirs(_husband) + _arrayHeirs(_wife) > 0 AndAlso _arrayHeirs(_father) > 0 Then

                    '   Occurrence recording
                    ResultAddRow(EResultType.Detail, "Pewaris meninggalkan seorang istri (atau suami), seorang ayah dan seorang ibu, sehingga ibu berbagi sisa dengan ayah dengan perbandingan 1:2 (Keputusan Khalifah Umar bin Khattab)", "16")


                Else

                    share = _third

                    '   Occurrence recording
                    ResultAddRow(EResultType.Detail, "Pewaris tidak meninggalkan keturunan/anak, sehingga ibu mendapatkan seperenam (1/3)", "16")

                End If


                ' ***************************************************************************************************
                '              ANCESTOR OF FATHER
                ' ***************************************************************************************************

                '   GRANDPA OF FATHER
            Case _gfatherF

                '   gfatherF deprives older GFatherF
                Deprive(_olderGFatherF, "adanya kakek dari ayah")

                '' gfatherF deprives other relatives
                If _strMazhab = "Hanafi" Then

                    ' Under Hanafi the paternal grandfather cuts off every index from _brother to
                    ' _treasury. In other schools the range starts at _siblingM, so heirs indexed
                    ' below it stay and inherit alongside him.
                    DepriveRange(_brother, _treasury, "adanya kakek dari ayah (Menurut Mazhab Hanafi)")

                Else

                    DepriveRange(_siblingM, _treasury, "adanya kakek dari ayah")

                End If

                '   Count all siblings
                '   Occurrence recording

                i = 0
                ' This counts heads regardless of deprivation, and it includes _siblingM, which
                ' was just deprived. Under Hanafi the flag below is still set whenever any sibling
                ' head exists.
                i = i + _arrayHeirs(_brother)
                i = i + _arrayHeirs(_sister)
                i = i + _arrayHeirs(_siblingM)
                i = i + _arrayHeirs(_brotherF)
                i = i + _arrayHeirs(_sisterF)
                ResultAddRow(EResultType.Process, "..... Jumlah semua saudara = " + CStr(i), "")


                '   Check on the existance of siblings
                If i > 0 Then

                    ' _flagGFatherBrother is only ever set to True here, never cleared.
                    _flagGFatherBrother = True

                End If

                '   Grandpa's share: relation with heirs or siblings
                If _flagMaleDescendant Then

                    share = _sixth

                    '   Print the occurrence
                    ResultAddRow(EResultType.Detail, "Pewaris meninggalkan keturunan laki-laki. Sehingga kakek dari ayah mendapatkan seperenam (1/6)", "18")

                ElseIf _flagFemaleDescendant Then

                    share = _sixth

                    '   Print the occurrence
                    ResultAddRow(EResultType.Detail, "Pewaris meninggalkan keturunan perempuan. Sehingga kakek dari ayah mendapatkan seperenam (1/6). Ia mungkin mendapatkan lebih dengan jalan Ashobah", "18")

                Else

                    ' With no descendant of either sex the grandfather takes the residue.
                    share = _toShare
                    Call ResultAddRow(EResultType.Detail, "Pewaris tidak meninggalkan keturunan", "18")

                End If


                ' ***************************************************************************************************
                '              ANCESTOR OF FATHER
                ' ***************************************************************************************************

                '   OLDER GRANDPA OF FATHER
            Case _olderGFatherF

                '   olderGFatherF deprives other relatives
                If _strMazhab = "Hanafi" Then

                    ' The older grandfather is reached only when the paternal grandfather is
                    ' absent or zeroed, because that case deprives him. The school split on which
                    ' siblings he cuts off matches the grandfather case.
                    DepriveRange(_brother, _treasury, "adanya kakek buyut dari kakek dari ayah atau yang diatasnya (Menurut Mazhab Hanafi)")

                Else

                    DepriveRange(_siblingM, _treasury, "adanya kakek buyut dari kakek dari ayah atau yang diatasnya")

                End If

                '   Count all siblings
                '   Occurrence recording
                j = 0
                j = j + _arrayHeirs(_brother)
                j = j + _arrayHeirs(_sister)
                j = j + _arrayHeirs(_siblingM)
                j = j + _arrayHeirs(_brotherF)
                j = j + _arrayHeirs(_sisterF)
                ResultAddRow(EResultType.Process, "..... Jumlah semua saudara = " + CStr(j), "")

                '   Check on the existance of siblings
                If j > 0 Then

                    _flagGFatherBrother = True

                End If

                '   Grandpa's share: relation with heirs or siblings
                If _flagMaleDescendant Then

                    share = _sixth

                    '   Print the occurrence
                    ResultAddRow(EResultType.Detail, "Pewaris meninggalkan keturunan laki-laki. Sehingga kakek buyut dari kakek dari ayah atau yang diatasnya mendapatkan seperenam (1/6)", "18")

                ElseIf _flagFemaleDescendant Then

                    share = _sixth

                    '   Print the occurrence
                    ResultAddRow(EResultType.Detail, "Pewaris meninggalkan keturunan perempuan. Sehingga kakek buyut dari kakek dari ayah atau yang diatasnya mendapatkan seperenam (1/6). Kakek mungkin mendapatkan lebih dengan jalan Ashobah", "18")

                Else

                    share = _toShare
                    Call ResultAddRow(EResultType.Detail, "Pewaris tidak meninggalkan keturunan", "18")

                End If

                ' ***************************************************************************************************
                '              ANCESTOR OF FATHER
                ' ***************************************************************************************************

                '   GRANDMA ON FATHER'S SIDE
            Case _gmotherF

                '   gmotherF deprives older gmotherF
                Deprive(_olderGMotherF, "adanya nenek dari ayah")

                '   Check the Mazhab and the grandmas on mother's side
                If Not _strMazhab = "Tanpa Mazhab" AndAlso Not IsVoid(_gmotherM) AndAlso Not IsVoid(_olderGMotherM) Then

                    ' Reached only when a school is chosen and neither maternal grandmother entry
                    ' is void. A result of 1 under Hanafi or Hambali cuts off the maternal side
                    ' and gives this heir 1/6. A result of 2 cuts off the paternal side, including
                    ' this heir. Any other result, and a result of 1 under Maliki or Syafii,
                    ' splits 1/12 each.
                    k = GetGrandMotherGeneration()

                    If k = 1 AndAlso (_strMazhab = "Hanafi" OrElse _strMazhab = "Hambali") Then

                        Deprive(_gmotherM, "nenek dari ayah lebih muda generasinya daripada nenek dari ibu (Mazhab Hanafi dan Hambali)")

                        Deprive(_olderGMotherM, "nenek dari ayah lebih muda generasinya daripada nenek dari ibu (Mazhab Hanafi dan Hambali)")

                        share = _sixth

                        '   Print the occurrence
                        ResultAddRow(EResultType.Detail, "Nenek dari ayah mendapatkan seperenam (1/6) karena nenek dari ibu dihijab", "20")

                    ElseIf k = 2 Then

                        ' This deprives _gmotherF, the heir being computed. share is set to _none
                        ' explicitly, so the value written back is zero and no detail row is
                        ' logged.
                        Deprive(_gmotherF, "nenek dari ibu lebih muda generasinya dari nenek dari ayah")

                        Deprive(_olderGMotherF, "nenek dari ibu lebih muda generasinya dari nenek dari ayah")

                        '   Share
                        share = _none

                    Else

                        '   Dividing equally in case there is no conditions to make a deprivation
                        '   Get shares
                        share = New CGeneral.Rational(1, 12)


                        '   Print the occurrence
                        ResultAddRow(EResultType.Detail, "Nenek dari ayah berbagi dengan nenek dari ibu, masing-masing mendapatkan 1/12", "20")

                    End If

                Else

                    ' Also reached under Tanpa Mazhab, where generation is never compared. The
                    ' paternal grandmother takes the whole 1/6 only when both maternal entries are
                    ' void.
                    If IsVoid(_gmotherM) AndAlso IsVoid(_olderGMotherM) Then

                        share = _sixth

                        '   Print the occurrence
                        ResultAddRow(EResultType.Detail, "Tidak ada nenek dari ibu atau nenek dari ibu tidak mendapatkan apa-apa, sehingga nenek dari ayah mendapatkan seperenam (1/6) (Keputusan Khalifah Abu Bakar As Sidiq)", "20")

                    Else

                        ' 1/12 is half of the grandmothers' single 1/6. One grandmother on each
                        ' side gives 1/12 + 1/12 = 1/6.
                        share = New CGeneral.Rational(1, 12)

                        '   Print the occurrence
                        ResultAddRow(EResultType.Detail, "Nenek dari ayah berbagi dengan nenek dari ibu, masing-masing mendapatkan 1/12", "20")

                    End If

                End If


                ' ***************************************************************************************************
                '              ANCESTOR OF FATHER
                ' ***************************************************************************************************

                '   OLDER GRANDMA ON FATHER'S SIDE
            Case _olderGMotherF

                '   Check the Mazhab and the grandmas on mother's side
                If Not _strMazhab = "Tanpa Mazhab" AndAlso Not IsVoid(_gmotherM) AndAlso Not IsVoid(_olderGMotherM) Then

                    ' The same generation rule as in _gmotherF, applied to the older paternal
                    ' grandmother. Her case runs only when _gmotherF did not deprive her.
                    l = GetGrandMotherGeneration()

                    If l = 1 AndAlso (_strMazhab = "Hanafi" OrElse _strMazhab = "Hambali") Then

                        Deprive(_gmotherM, "nenek dari ayah lebih muda generasinya daripada nenek dari ibu (Mazhab Hanafi dan Hambali)")

                        Deprive(_olderGMotherM, "nenek dari ayah lebih muda generasinya daripada nenek dari ibu (Mazhab Hanafi dan Hambali)")

                        share = _sixth

                        '   Print the occurrence
                        ResultAddRow(EResultType.Detail, "Nenek buyut dari nenek dari ayah mendapatkan seperenam (1/6) karena nenek dari ibu dan diatasnya dihijab", "20")

                    ElseIf l = 2 Then

                        Deprive(_gmotherF, "nenek dari ibu lebih muda generasinya dari nenek dari ayah")

                        Deprive(_olderGMotherF, "nenek dari ibu lebih muda generasinya dari nenek dari ayah")

                        ' A result of 2 deprives both paternal entries, this heir included, so she
                        ' is written as zero.
                        share = _none

                    Else

                        '   Dividing equally in case there is no conditions to make a deprivation
                        '   Get shares
                        share = New CGeneral.Rational(1, 12)

                        '   Print the occurrence
                        ResultAddRow(EResultType.Detail, "Nenek dari ayah atau yang diatasnya berbagi dengan nenek dari ibu atau yang diatasnya, masing-masing mendapatkan 1/12", "20")

                    End If

                Else

                    If IsVoid(_gmotherM) AndAlso IsVoid(_olderGMotherM) Then

                        share = _sixth

                        '   Print the occurrence
                        ResultAddRow(EResultType.Detail, "Tidak ada nenek dari ibu atau yang diatasnya atau nenek dari ibu atau yang diatasnya tidak mendapatkan apa-apa, sehingga nenek buyut dari nenek dari ayah mendapatkan seperenam (1/6) (Keputusan Khalifah Abu Bakar As Sidiq)", "20")

                    Else

                        share = New CGeneral.Rational(1, 12)

                        '   Print the occurrence
                        ResultAddRow(EResultType.Detail, "Nenek dari ayah atau yang diatasnya berbagi dengan nenek dari ibu atau yang diatasnya, masing-masing mendapatkan 1/12", "20")

                    End If

                End If

                ' ***************************************************************************************************
                '              ANCESTOR OF MOTHER
                ' ***************************************************************************************************

                '   GRANDMA ON MOTHER'S SIDE
            Case _gmotherM

                '   gmotherM deprives older gmotherM
                Deprive(_olderGMotherM, "adanya nenek dari ibu")

                '   Check the Mazhab and the grandmas on father's side
                If Not _strMazhab = "Tanpa Mazhab" AndAlso Not IsVoid(_gmotherF) AndAlso Not IsVoid(_olderGMotherF) Then

                    ' On the maternal side the outcomes are reversed. A result of 1 under Hanafi
                    ' or Hambali deprives this heir and writes zero. A result of 2 cuts off the
                    ' paternal side and gives her 1/6.
                    m = GetGrandMotherGeneration()

                    If m = 1 AndAlso (_strMazhab = "Hanafi" OrElse _strMazhab = "Hambali") Then

                        Deprive(_gmotherM, "nenek dari ayah lebih muda generasinya daripada nenek dari ibu (Mazhab Hanafi dan Hambali)")

                        Deprive(_olderGMotherM, "nenek dari ayah lebih muda generasinya daripada nenek dari ibu (Mazhab Hanafi dan Hambali)")

                        ' _gmotherM is the heir being computed, so an explicit _none keeps the
                        ' stored share at zero.
                        share = _none

                    ElseIf m = 2 Then

                        Deprive(_gmotherF, "nenek dari ibu lebih muda generasinya daripada nenek dari ayah")

                        Deprive(_olderGMotherF, "nenek dari ibu lebih muda generasinya daripada nenek dari ayah")

                        '   Share
                        share = _sixth

                        '   Print the occurrence
                        ResultAddRow(EResultType.Detail, "Nenek dari ayah mendapatkan seperenam (1/6) karena nenek dari ibu dihijab", "20")

                    Else

                        '   Dividing equally in case there is no conditions to make a deprivation
                        '   Get shares
                        share = New CGeneral.Rational(1, 12)

                        '   Print the occurrence
                        ResultAddRow(EResultType.Detail, "Nenek dari ayah berbagi dengan nenek dari ibu, masing-masing mendapatkan 1/12", "20")

                    End If

                Else

                    ' Under Tanpa Mazhab, or when either paternal entry is void, only the void
                    ' state of the paternal side decides between 1/6 and 1/12.
                    If IsVoid(_gmotherF) AndAlso IsVoid(_olderGMotherF) Then

                        share = _sixth

                        '   Print the occurrence
                        ResultAddRow(EResultType.Detail, "Tidak ada nenek dari ayah atau nenek dari ayah tidak mendapatkan apa-apa, sehingga nenek dari ibu mendapatkan seperenam (1/6) (Keputusan Khalifah Abu Bakar As Sidiq)", "20")

                    Else

                        share = New CGeneral.Rational(1, 12)

                        '   Print the occurrence
                        ResultAddRow(EResultType.Detail, "Nenek dari ayah berbagi dengan nenek dari ibu, masing-masing mendapatkan seperduabelas (1/12)", "20")

                    End If

                End If


                ' ***************************************************************************************************
                '              ANCESTOR OF MOTHER
                ' ***************************************************************************************************

                '   OLDER GRANDMA ON MOTHER'S SIDE
            Case _olderGMotherM

                '   Check the Mazhab and the grandmas on father's side
                If Not _strMazhab = "Tanpa Mazhab" AndAlso Not IsVoid(_gmotherF) AndAlso Not IsVoid(_olderGMotherF) Then

                    ' The same reversed rule for the older maternal grandmother, who runs only
                    ' when _gmotherM did not deprive her.
                    n = GetGrandMotherGeneration()

                    If n = 1 AndAlso (_strMazhab = "Hanafi" OrElse _strMazhab = "Hambali") Then

                        Deprive(_gmotherM, "nenek dari ayah lebih muda generasinya daripada nenek dari ibu (Mazhab Hanafi dan Hambali)")

                        Deprive(_olderGMotherM, "nenek dari ayah lebih muda generasinya daripada nenek dari ibu (Mazhab Hanafi dan Hambali)")

                        share = _none

                    ElseIf n = 2 Then

                        Deprive(_gmotherF, "nenek dari ibu lebih muda generasinya daripada nenek dari ayah")

                        Deprive(_olderGMotherF, "nenek dari ibu lebih muda generasinya daripada nenek dari ayah")

                        ' A result of 2 gives the older maternal grandmother the full 1/6 after
                        ' the paternal side is cut off.
                        share = _sixth

                        '   Print the occurrence

                        ResultAddRow(EResultType.Detail, "Nenek buyut dari nenek dari ayah mendapatkan seperenam (1/6) karena nenek dari ibu dan yang diatasnya dihijab", "20")

                    Else

                        '   Dividing equally in case there is no conditions to make a deprivation
                        '   Get shares
                        share = New CGeneral.Rational(1, 12)

                        '   Print the occurrence
                        ResultAddRow(EResultType.Detail, "Nenek dari ayah atau yang diatasnya berbagi dengan nenek dari ibu atau yang diatasnya, masing-masing mendapatkan 1/12", "20")

                    End If

                Else

                    If IsVoid(_gmotherF) AndAlso IsVoid(_olderGMotherF) Then

                        share = _sixth

                        '   Print the occurrence
                        ResultAddRow(EResultType.Detail, "Tidak ada nenek dari ayah atau yang diatasnya atau nenek dari ayah atau yang diatasnya tidak mendapatkan apa-apa, sehingga nenek buyut dari nenek dari ibu mendapatkan seperenam (1/6) (Keputusan Khalifah Abu Bakar As Sidiq)", "20")

                    Else

                        share = New CGeneral.Rational(1, 12)

                        '   Print the occurrence
                        ResultAddRow(EResultType.Detail, "Nenek dari ayah atau yang diatasnya berbagi dengan nenek dari ibu atau yang diatasnya, masing-masing mendapatkan seperduabelas (1/12)", "20")

                    End If

                End If


                ' ***************************************************************************************************
                '              SIBLINGS
                ' ***************************************************************************************************

                '   BROTHER
            Case _brother

                '   A brother deprives the siblings on father's side and the relatives below
                Deprive(_brotherF, "adanya saudara laki-laki")

                ' A full brother cuts off both paternal half-siblings outright, and every index
                ' from _nephew to _treasury.
                Deprive(_sisterF, "adanya saudara laki-laki")

                DepriveRange(_nephew, _treasury, "adanya saudara laki-laki")


                '   Share
                share = _toShare

                ' A full brother takes the residue. A full sister with him later takes half of his
                ' stored share.
                ResultAddRow(EResultType.Detail, "Saudara laki-laki mungkin mendapatkan bagian melalui jalan Ashobah", "12")


                ' ***************************************************************************************************
                '              SISTER
                ' ***************************************************************************************************

            Case _sister

                ' Deprive SisterF if two or more sisters and BrotherF not exist
                ' Hijab Hirman : Jika tidak ada lelaki seayah dan tidak ada Ashobah perempuan

                If numHeirs > 1 AndAlso _arrayHeirs(_brotherF) = 0 AndAlso Not _flagFemaleDescendant Then

                    Deprive(_sisterF, "adanya satu atau lebih saudara perempuan seayah seibu dan tidak ada saudara laki-laki seayah (tidak bisa berAshobah)")

                End If

                ' Deprive sisterF if there is one sister and a female descendant
                If numHeirs = 1 AndAlso _flagFemaleDescendant Then

                    ' One full sister with a female descendant cuts off the paternal sister,
                    ' because the full sister takes the residue below.
                    Deprive(_sisterF, "adanya satu saudara perempuan kandung seayah seibu dan satu atau lebih keturunan perempuan")

                End If

                ' If there are sisters and brothers, they divide the shares

                If _arrayHeirs(_brother) > 0 Then

                    '   Share
                    share = CGeneral.Rational.Multiply(GetShares(_brother), _half)

                    '   Print the occurrence
                    ResultAddRow(EResultType.Detail, "Saudara perempuan seayah-seibu akan berbagai dengan saudara laki-laki seayah-seibu dengan perbandingan 1:2", "21")

                ElseIf _flagFemaleDescendant Then

                    ' If a female descendant exists, she becomes Ashobah

                    Deprive(_brotherF, "adanya Ashobah perempuan")
                    ' With a female descendant and no full brother, the full sister becomes
                    ' residuary. She cuts off the paternal brother, the paternal sister and
                    ' everything from _nephew on. _flagFemaleAgnates records this for later steps.
                    Deprive(_sisterF, "adanya Ashobah perempuan")

                    '   Deprive remaining agnate officers
                    DepriveRange(_nephew, _treasury, "adanya Ashobah perempuan")

                    '   Share
                    share = _toShare

                    '   Print the occurrence
                    ResultAddRow(EResultType.Detail, "Saudara perempuan seayah seibu akan mendapatkan bagian melalui jalan Ashobah", "21")

                    '   Set Ashobah Flag to 1
                    _flagFemaleAgnates = True

                ElseIf numHeirs = 1 Then

                    '   Get the share

                    share = _half

                    '   Print the occurrence
                    ResultAddRow(EResultType.Detail, "Terdapat satu saudara kandung perempuan seayah seibu dan tidak ada saudara laki-laki seayah seibu, ia akan mendapatkan setengah (1/2)", "21")


                Else

                    '   Get the share
                    share = _twothirds

                    '   Print the occurrence
                    ResultAddRow(EResultType.Detail, "Terdapat lebih dari satu saudara kandung perempuan seayah seibu dan tidak ada saudara laki-laki seayah seibu, mereka akan mendapatkan bagian dua pertiga (2/3)", "21")


                End If


                ' ***************************************************************************************************
                '              BROTHER (FATHER'S SIDE)
                ' ***************************************************************************************************

            Case _brotherF

                '   Deprive relatives below.
                DepriveRange(_nephew, _treasury, "adanya saudara laki-laki seayah")

                '   All remaining shares for brotherF
                share = _toShare

                'Print the occurrence
                ResultAddRow(EResultType.Detail, "Saudara laki-laki seayah akan mendapatkan bagian dengan jalan Ashobah", "12")


                ' ***************************************************************************************************
                '              SISTER (FATHER'S SIDE)
                ' ***************************************************************************************************

            Case _sisterF

                ' Dividing shares with brotherF

                If _arrayHeirs(_brotherF) > 0 Then

                    '   Get the share
                    share = CGeneral.Rational.Multiply(GetShares(_brotherF), _half)

                    '   Print the occurrence
                    ResultAddRow(EResultType.Detail, "Saudara perempuan seayah berbagi dengan saudara laki-laki seayah dengan perbandingan 1:2", "21")

                    '   IF there is no brotherF AND there is one sister
                ElseIf _arrayHeirs(_sister) = 1 AndAlso Not _flagFemaleDescendant Then

                    '   Get the sixth
                    share = _sixth

                    '   Print the occurrence
                    ResultAddRow(EResultType.Detail, "Satu orang saudara perempuan seayah seibu dan tidak ada saudara laki-laki seayah dan tidak adak keturunan perempuan, sehingga saudara perempuan seayah mendapatkan seperenam (1/6) untuk menggenapi dua pertiga (2/3)", "21")

                    '   IF there is no brotherF BUT a female descendant EXISTS
                ElseIf _flagFemaleDescendant Then

                    '   Deprive the remaining agnate officers
                    DepriveRange(_nephew, _treasury, "adanya Ashobah perempuan")

                    '   All the remaining
                    share = _toShare

                    '   Print the occurrence
                    ResultAddRow(EResultType.Detail, "Saudara perempuan seayah akan mendapatkan bagian melalui jalan Ashobah", "21")

                    'Set Ashobah flag to 1
                    _flagFemaleAgnates = True

                ElseIf numHeirs = 1 Then

                    '   Get the share
                    share = _half

                    '   Print the occurrence
                    ResultAddRow(EResultType.Detail, "adanya satu saudara perempuan seayah dan tidak ada saudara laki-laki seyah, ia mendapatkan setengah (1/2)", "21")

                Else

                    '   Get the share
                    share = _twothirds

                    '   Print the occurrence
                    ResultAddRow(EResultType.Detail, "Terdapat lebih dari satu orang saudara perempuan seayah dan tidak ada saudara laki-laki seayah, mereka berbagai dua pertiga (2/3)", "21")

                End If


                ' ***************************************************************************************************
                '              SIBLING (MOTHER's SIDE)
                ' ***************************************************************************************************

            Case _siblingM

                '   Deprive None

                '   if there exists only 1 live sibling, ...

                If numHeirs = 1 Then

                    ' A single maternal sibling gets 1/6 in every school. The Mushtarika test
                    ' applies only to two or more.
                    share = _sixth

                    '   Print the occurrence
                    ResultAddRow(EResultType.Detail, "Satu saudara dari ibu, ia mendapatkan seperenam (1/6)", "22")

                Else

                    ' Mushtarika under Maliki or Syafii requires all of these: a husband, a
                    ' mother, two or more maternal siblings, a full brother not void and a full
                    ' sister void. The maternal siblings then take the residue instead of 1/3, and
                    ' _isMushtarika is set for later handling.
                    If (_strMazhab = "Maliki" OrElse _strMazhab = "Syafii") AndAlso (_arrayHeirs(_husband) > 0 AndAlso _arrayHeirs(_mother) > 0) AndAlso Not IsVoid(_brother) AndAlso IsVoid(_sister) Then

                        share = _toShare
                        ResultAddRow(EResultType.Detail, "Kasus Mushtarika : Saudara dari ibu berbagai dengan saudara laki-laki (Maliki/Syafi'i)", "22")
                        _isMushtarika = True

                    Else

                        ' Two or more maternal siblings share 1/3 whatever their sex.
                        share = _third

                        '   Print the occurrence
                        ResultAddRow(EResultType.Detail, "Terdapat lebih dari satu saudara dari ibu, mereka berbagi sepertiga (1/3)", "22")

                    End If

                End If

                ' ***************************************************************************************************
                '              RELATIVE (MOTHER's SIDE)
                ' ***************************************************************************************************

            Case _relativeM

                ' Maliki and Syafii give this heir nothing. Other schools give it the residue.
                If _strMazhab = "Maliki" OrElse _strMazhab = "Syafii" Then

                    Deprive(_relativeM, "saudara laki/perempuan seibu tidak mendapat bagian waris (Menurut Mazhab Maliki/Syafi'i)")
                    share = _none

                Else

                    '   Get the remaining shares
                    share = _toShare

                    '   Print the occurrence
                    ResultAddRow(EResultType.Detail, "Saudara laki/perempuan seibu akan mendapatkan bagian dengan jalan Ashobah", "2")

                End If


                ' ***************************************************************************************************
                '  TREASURY
                ' ***************************************************************************************************
                '   TREASURY
                '   Takes all
            Case _treasury

                '   Print the occurrence
                share = _whole
                ' The treasury always takes _whole, even when every other heir is void, because
                ' the zero-share check exempts it.
                ResultAddRow(EResultType.Detail, "Baitul Maal mendapatkan semuanya", "")

            ' Every index not listed takes the residue and cuts off all indices above it up to
            ' _treasury. This works only while heir indices run in order of precedence, with
            ' nearer heirs on lower indices.
            Case Else

                '   Deprive relatives below.
                DepriveRange(h + 1, _treasury, "adanya " & _htHeirsName(h))

                ' The remaining share is assigned to this heir, the same as the named residuary
                ' cases.
                share = _toShare

                '   Print the occurrence
                ResultAddRow(EResultType.Detail, _htHeirsName(h) & " akan mendapatkan bagian dengan jalan Ashobah", "")

        End Select


        ' ***************************************************************************************************
        '  ADD SHARE
        ' ***************************************************************************************************

        'Add shares
        SetShares(h, share)

        'Add occurrence
        ResultAddRow(EResultType.Detail, ".....", "")

        ' Every path reaches this line, so the result is always True.
        Return True

    End Function

End Class
