' Works out, for one heir category at a time, the fraction of the estate that category receives
' under the selected school of law, and adds an explanation row to the result list for each
' decision. CalculateShare reads the head count from _arrayHeirs and the starting value from
' GetShares. It then picks a fixed fraction, a residuary marker (_toShare) or nothing, calls
' Deprive or DepriveRange on the categories it blocks, and stores the outcome with SetShares.
' Calls share state through _arrayShares, _arrayHeirs and several flags. The descendant flags are
' set only by the descendant cases here, so spouses, parents and paternal grandfathers are decided
' correctly only after the descendants have been calculated. The father's case can also write the
' mother's share directly, and one branch of the mother's case keeps whatever GetShares then
' returns for her.
Partial Public Class FormMain
    Inherits Form

#Region "DEKLARASI PRIVATE SUB (HITUNG WARIS)"
    ''' <summary>
    ''' Decides the share of heir index h and returns True on every path, so the Boolean never
    ''' signals failure. The Select Case compares h against index fields in order and runs the first
    ''' matching case. Cases that read GetShares of another category (daughter, granddaughter,
    ''' sisters) or the descendant flags expect that category to have been handled earlier in the
    ''' same run.
    ''' </summary>
    Private Function CalculateShare(ByVal h As Integer) As Boolean

        ' Head count entered for this category; the rules below branch on 1 versus more than 1.
        Dim heirCount As Integer = _arrayHeirs(h)

        ' A category with nobody in it gets _none and no result rows, so absent heirs leave no
        ' trace in the explanation.
        If heirCount = 0 Then
            _arrayShares(h) = _none
            Return True
        End If

        ' A category whose stored share is already zero is skipped, so a category zeroed earlier
        ' in the run is not recalculated. The treasury is exempt: it has to be computed even from
        ' zero, because it takes the whole estate when it is reached.
        If CGeneral.Rational.IsZero(_arrayShares(h)) AndAlso h <> _treasury Then
            Return True
        End If

        ResultAddRow(EResultType.Detail, "..... Menghitung bagian waris : " + _htHeirsName(h).ToString.ToUpper, "")

        ' The treasury has no head count worth reporting, so only real heirs get the "berjumlah n
        ' Orang" row.
        If h <> _treasury Then
            If _arrayShares(h).Numerator > 0 Then
                ResultAddRow(EResultType.Process, _htHeirsName(h) & " : berjumlah " & heirCount & " Orang", "")
            Else
                ResultAddRow(EResultType.Process, _htHeirsName(h) & " : berjumlah " & heirCount & " Orang", "")
            End If
        End If

        ' Starting value for the category. Every case below overwrites it except the mother's 1:2
        ' branch, which keeps it.
        Dim shares As CGeneral.Rational = GetShares(h)

        Select Case h
            Case _son
                Deprive(_gson, "adanya anak laki-laki")
                Deprive(_gdaughter, "adanya anak laki-laki")
                Deprive(_youngerGSon, "adanya anak laki-laki")

                ' DepriveRange receives _brother as start and _treasury as end; the father,
                ' grandfathers and male descendants all block this same span of collateral heirs.
                DepriveRange(_brother, _treasury, "adanya anak laki-laki")

                ' Sons never get a fixed fraction; _toShare marks them as taking the residue.
                shares = _toShare
                ResultAddRow(EResultType.Detail, "Anak laki-laki akan mendapatkan bagian harta warisan dari sisa", "3")
                ' Read later by the husband, wife, father, mother and paternal grandfather cases
                ' to choose the reduced fraction.
                _flagMaleDescendant = True

            Case _daughter

                If heirCount > 0 Then
                    Deprive(_siblingM, "adanya anak perempuan")
                End If

                ' With two or more daughters and no male line below the son to make granddaughters
                ' residuary, the daughters' 2/3 is treated as full and granddaughters are blocked.
                ' With one daughter they are kept for the 1/6 top-up.
                If heirCount > 1 AndAlso _arrayHeirs(_gson) = 0 AndAlso _arrayHeirs(_youngerGSon) = 0 Then
                    Deprive(_gdaughter, "adanya lebih dari satu anak perempuan dan tidak ada cucu laki-laki dari anak laki-laki atau cicit ke bawah")
                End If

                If _arrayHeirs(_son) > 0 Then
                    ' With a son present, each daughter's value is half the son's stored value. If
                    ' the son's value were 2/5, a daughter's would be 1/5, which is the 1:2 ratio
                    ' in the row text.
                    shares = CGeneral.Rational.Multiply(GetShares(_son), _half)
                    ResultAddRow(EResultType.Detail, "Anak perempuan akan berbagi dengan anak laki-laki dengan perbandingan 1:2", "3")
                ElseIf heirCount = 1 Then
                    ' Single daughter, no son: a fixed half of the estate.
                    shares = _half
                    ResultAddRow(EResultType.Detail, "Satu anak perempuan dan tanpa anak laki-laki, anak perempuan akan mendapatkan setengah (1/2) dari anak laki-laki", "3")
                Else
                    shares = _twothirds
                    ResultAddRow(EResultType.Detail, "Lebih dari satu anak perempuan dan tidak ada anak laki-laki, mereka berbagi dua pertiga (2/3)", "3")
                End If
                ' Set regardless of the branch taken, so even daughters sharing with a son count
                ' as female descendants for the spouse and parent cases.
                _flagFemaleDescendant = True

            Case _gson
                ' A son's son blocks only the more distant male line and the collaterals, not the
                ' granddaughters, who share with him in the granddaughter case.
                Deprive(_youngerGSon, "adanya cucu laki-laki dari anak laki-laki")

                DepriveRange(_brother, _treasury, "adanya cucu laki-laki dari anak laki-laki")

                ' Like the son, the son's son takes the residue rather than a fixed fraction.
                shares = _toShare
                ResultAddRow(EResultType.Detail, "cucu laki-laki dari anak laki-laki mungkin berbagi sisa dengan jalan Ashobah", "12;3;4")
                _flagMaleDescendant = True

            Case _youngerGSon

                ' The more distant male descendant blocks the same collateral span as the son and
                ' grandson.
                DepriveRange(_brother, _treasury, "adanya cicit laki-laki dari cucu laki-laki dari anak laki-laki atau ke bawah")

                shares = _toShare
                ResultAddRow(EResultType.Detail, "cicit laki-laki dari cucu laki-laki dari anak laki-laki atau ke bawah mungkin berbagi sisa dengan jalan Ashobah", "12;3;4")
                _flagMaleDescendant = True

            Case _gdaughter

                Deprive(_siblingM, "adanya cucu perempuan dari anak laki-laki")

                ' The granddaughter is handled by the first branch that matches: a grandson first,
                ' then a more distant male, then one daughter, then a fixed fraction by her own
                ' count.
                If _arrayHeirs(_gson) > 0 Then
                    shares = CGeneral.Rational.Multiply(GetShares(_gson), _half)
                    ResultAddRow(EResultType.Detail, "Cucu perempuan dari anak laki-laki akan berbagi dengan cucu laki-laki dari anak laki-laki dengan perbandingan 1:2", "26;12;3;4")

                ElseIf _arrayHeirs(_youngerGSon) > 0 Then
                    shares = CGeneral.Rational.Multiply(GetShares(_youngerGSon), _half)
                    ResultAddRow(EResultType.Detail, "Cucu perempuan dari anak laki-laki akan berbagi dengan cicit laki-laki dari cucu laki-laki dari anak laki-laki dengan perbandingan 1:2", "26;12;3;4")

                ElseIf _arrayHeirs(_daughter) = 1 Then

                    ' Exactly one daughter takes 1/2, and granddaughters get 1/6 so the two
                    ' together reach 2/3 (1/2 + 1/6 = 4/6).
                    shares = _sixth
                    ResultAddRow(EResultType.Detail, "Tidak ada cucu laki-laki dari anak laki-laki, dan adanya anak perempuan, sehingga cucu perempuan dari satu atau beberapa anak laki-laki mendapatkan seperenam (1/6) untuk melengkapi menjadi dua pertiga (2/3)", "26;12;3;4")

                Else

                    ' Reached with no grandson, no more distant male, and a daughter count other
                    ' than 1. One granddaughter gets 1/2; two or more share 2/3.
                    If heirCount = 1 Then
                        shares = _half
                        ResultAddRow(EResultType.Detail, "Satu cucu perempuan dari anak laki-laki dan tidak ada cucu laki dari anak laki-laki, ia mendapatkan setengah (1/2)", "26;12;3;4")

                    Else
                        shares = _twothirds
                        ResultAddRow(EResultType.Detail, "Lebih dari satu cucu perempuan dari satu atau beberapa anak laki-laki dan tidak ada cucu laki-laki dari anak laki-laki, mereka berbagi dua pertiga (2/3)", "26;12;3;4")

                    End If

                End If

                ' Granddaughters also count as female descendants for the spouse and parent rules.
                _flagFemaleDescendant = True

            Case _husband

                ' Only one spouse can inherit, so the other spouse index is blocked with a reason
                ' text.
                Deprive(_wife, "istri adalah pewaris itu sendiri")

                ' Either descendant flag halves the husband's fraction: 1/4 with descendants, 1/2
                ' without.
                If _flagMaleDescendant OrElse _flagFemaleDescendant Then
                    shares = _quarter
                    ResultAddRow(EResultType.Detail, "Pewaris meninggalkan anak atau keturunan, sehingga suami mendapatkan seperempat (1/4)", "14")
                Else
                    shares = _half
                    ResultAddRow(EResultType.Detail, "Pewaris tidak meninggalkan anak atau keturunan, sehingga suami mendapatkan setengah (1/2)", "14")
                End If

            Case _wife

                ' Mirror of the husband case: the wife takes 1/8 with descendants, 1/4 without.
                Deprive(_husband, "suami adalah pewaris itu sendiri")

                If _flagMaleDescendant OrElse _flagFemaleDescendant Then
                    shares = _eighth
                    ResultAddRow(EResultType.Detail, "Pewaris meninggalkan anak atau keturunan, sehingga istri mendapatkan seperdelapan (1/8)", "15")
                Else
                    shares = _quarter
                    ResultAddRow(EResultType.Detail, "Pewaris tidak meninggalkan anak atau keturunan, istri mendapatkan seperempat (1/4)", "15")
                End If

            Case _father

                'Jika ada ayah, gugurlah semua kakek
                Deprive(_gfatherF, "adanya ayah")
                ' Both paternal grandfather levels are blocked by the father.
                Deprive(_olderGFatherF, "adanya ayah")

                ' Paternal grandmothers are blocked by the father unless _strMazhab is exactly
                ' "Hambali". Any other spelling falls into the blocking branch, as do all the
                ' other madhhab string comparisons in this method.
                If _strMazhab <> "Hambali" Then
                    Deprive(_gmotherF, "adanya ayah")
                    Deprive(_olderGMotherF, "adanya ayah")
                End If

                ' gugurkan semua saudara
                DepriveRange(_brother, _treasury, "adanya ayah")
                ' A male descendant fixes the father at 1/6 with no residue. A female descendant
                ' gives the same 1/6, and the row text notes he may also take residue.
                If _flagMaleDescendant Then

                    shares = _sixth
                    ResultAddRow(EResultType.Detail, "Pewaris meninggalkan keturunan laki-laki, ayah mendapatkan seperenam (1/6)", "16")

                ElseIf _flagFemaleDescendant Then

                    shares = _sixth
                    ResultAddRow(EResultType.Detail, "Pewaris meninggalkan keturunan perempuan, ayah mendapatkan seperenam (1/6). Ia mungkin mendapatkan lebih melalui jalan Ashobah", "16")
                Else

                    ' Without descendants, the combination of a spouse, the father and the mother
                    ' triggers the 2:1 split of what the spouse leaves. Otherwise the father
                    ' simply takes the residue.
                    If (_arrayHeirs(_husband) + _arrayHeirs(_wife)) > 0 AndAlso _arrayHeirs(_mother) > 0 Then
                        ' Both parents' stored shares are cleared before SumUp runs, and _remain
                        ' is read only after it.
                        _arrayShares(_father) = _none
                        _arrayShares(_mother) = _none
                        SumUp()
                        ' Father gets two thirds of _remain. If a husband holds 1/2 and _remain is
                        ' 1/2, the father gets 1/3 of the estate.
                        shares = CGeneral.Rational.Multiply(_remain, _twothirds)
                        ' The mother's share is written here directly, as one third of _remain;
                        ' with _remain at 1/2 that is 1/6. Because this value is non-zero, her own
                        ' later call passes the zero check.
                        _arrayShares(_mother) = CGeneral.Rational.Multiply(_remain, _third)

                        ResultAddRow(EResultType.Detail, "Pewaris meninggalkan seorang istri (atau suami), sehingga ayah berbagi sisa dengan ibu dengan perbandingan 2:1 (Keputusan Khalifah Umar bin Khattab)", "16")
                    Else
                        shares = _toShare
                        ResultAddRow(EResultType.Detail, "Pewaris tidak meninggalkan keturunan, sehingga ayah mendapatkan melalui Ashobah", "16")
                    End If
                End If

            Case _mother

                'Jika ada ibu, gugurkan semua nenek

                Deprive(_gmotherM, "adanya ibu")
                ' The mother blocks all four grandmother indices, paternal and maternal, at both
                ' generations.
                Deprive(_gmotherF, "adanya ibu")
                Deprive(_olderGMotherM, "adanya ibu")
                Deprive(_olderGMotherF, "adanya ibu")


                'Tentukan jumlah semua saudara setelah ibu
                Dim siblingShare As CGeneral.Rational = _none

                ' Tentukan jumlah bagiannya
                siblingShare = CGeneral.Rational.Add(GetShares(_brother), siblingShare)
                ' Sums the stored values of all five sibling categories. A sibling category
                ' already zeroed adds nothing, so blocked siblings do not reduce the mother's
                ' fraction.
                siblingShare = CGeneral.Rational.Add(GetShares(_sister), siblingShare)
                siblingShare = CGeneral.Rational.Add(GetShares(_brotherF), siblingShare)
                siblingShare = CGeneral.Rational.Add(GetShares(_sisterF), siblingShare)
                siblingShare = CGeneral.Rational.Add(GetShares(_siblingM), siblingShare)

                ' The summed sibling value is written to the result list before it is used below.
                ResultAddRow(EResultType.Process, "..... Jumlah bagian waris dari seluruh saudara = " + CGeneral.Rational.ToStrings(siblingShare), "")

                ' Raw head counts of the same five categories, counted whether or not they hold a
                ' share.
                Dim siblingCount As Integer = 0
                siblingCount = siblingCount + _arrayHeirs(_brother)
                siblingCount = siblingCount + _arrayHeirs(_sister)
                siblingCount = siblingCount + _arrayHeirs(_brotherF)
                siblingCount = siblingCount + _arrayHeirs(_sisterF)
                siblingCount = siblingCount + _arrayHeirs(_siblingM)

                ResultAddRow(EResultType.Process, "..... Jumlah semua saudara = " & siblingCount, "")

                ' Descendants reduce the mother to 1/6 before any sibling or spouse rule is
                ' checked.
                If _flagMaleDescendant OrElse _flagFemaleDescendant Then

                    shares = _sixth
                    ResultAddRow(EResultType.Detail, "Pewaris meninggalkan keturunan/anak, sehingga ibu mendapatkan seperenam (1/6)", "16")

                ElseIf siblingCount > 1 AndAlso Not CGeneral.Rational.IsZero(siblingShare) Then

                    ' Two or more siblings reduce her to 1/6 only if their summed value is
                    ' non-zero. For example, two brothers whose stored values are both zero fall
                    ' through to the next test.
                    shares = _sixth
                    ResultAddRow(EResultType.Detail, "Pewaris meninggalkan lebih dari satu saudara, sehingga ibu mendapatkan seperenam (1/6)", "16")

                ElseIf (_arrayHeirs(_husband) + _arrayHeirs(_wife)) > 0 AndAlso _arrayHeirs(_father) > 0 Then

                    ' This branch assigns nothing to shares, so the mother keeps the value
                    ' GetShares returned for her at the start. In this same combination the
                    ' father's case writes a third of _remain there.
                    ResultAddRow(EResultType.Detail, "Pewaris meninggalkan seorang istri (atau suami), seorang ayah dan seorang ibu, sehingga ibu berbagi sisa dengan ayah dengan perbandingan 1:2 (Keputusan Khalifah Umar bin Khattab)", "16")

                Else

                    ' Otherwise the mother takes a fixed third.
                    shares = _third
                    ResultAddRow(EResultType.Detail, "Pewaris tidak meninggalkan keturunan/anak, sehingga ibu mendapatkan seperenam (1/3)", "16")

                End If

            Case _gfatherF

                'Jika ada kakek dari ayah, gugurkan semua kakek buyut dari ayah

                Deprive(_olderGFatherF, "adanya kakek dari ayah")

                ' Under "Hanafi" the grandfather blocks the whole span from _brother. Under any
                ' other value the range starts at _siblingM, so the indices between _brother and
                ' _siblingM are not passed to this call.
                If _strMazhab = "Hanafi" Then
                    DepriveRange(_brother, _treasury, "adanya kakek dari ayah (Menurut Mazhab Hanafi)")
                Else
                    DepriveRange(_siblingM, _treasury, "adanya kakek dari ayah")
                End If

                ' Tentukan jumlah semua saudara setelah kakek dari ayah
                Dim siblingCount As Integer = 0
                ' Head counts only; siblings blocked just above under Hanafi still add to this
                ' count here.
                siblingCount = siblingCount + _arrayHeirs(_brother)
                siblingCount = siblingCount + _arrayHeirs(_sister)
                siblingCount = siblingCount + _arrayHeirs(_siblingM)
                siblingCount = siblingCount + _arrayHeirs(_brotherF)
                siblingCount = siblingCount + _arrayHeirs(_sisterF)

                ResultAddRow(EResultType.Process, "..... Jumlah semua saudara = " & siblingCount, "")

                ' Records that siblings were counted next to the grandfather; the flag is only
                ' set, never cleared, in this method.
                If siblingCount > 0 Then _flagGFatherBrother = True
                ' Same fraction rules as the father: 1/6 with any descendant, otherwise the
                ' residue. There is no spouse-and-mother split here.
                If _flagMaleDescendant Then
                    shares = _sixth
                    ResultAddRow(EResultType.Detail, "Pewaris meninggalkan keturunan laki-laki. Sehingga kakek dari ayah mendapatkan seperenam (1/6)", "18")
                ElseIf _flagFemaleDescendant Then
                    shares = _sixth
                    ResultAddRow(EResultType.Detail, "Pewaris meninggalkan keturunan perempuan. Sehingga kakek dari ayah mendapatkan seperenam (1/6). Ia mungkin mendapatkan lebih dengan jalan Ashobah", "18")
                Else
                    shares = _toShare
                    ResultAddRow(EResultType.Detail, "Pewaris tidak meninggalkan keturunan", "18")
                End If

            Case _olderGFatherF

                ' The older paternal grandfather applies the same madhhab-dependent blocking and
                ' fractions as the paternal grandfather.
                If _strMazhab = "Hanafi" Then
                    DepriveRange(_brother, _treasury, "adanya kakek buyut dari kakek dari ayah atau yang diatasnya (Menurut Mazhab Hanafi)")
                Else
                    DepriveRange(_siblingM, _treasury, "adanya kakek buyut dari kakek dari ayah atau yang diatasnya")
                End If

                'Tentukan jumlah semua saudara setelah kakek buyut dari kakek dari ayah
                Dim siblingCount As Integer = 0
                siblingCount = siblingCount + _arrayHeirs(_brother)
                siblingCount = siblingCount + _arrayHeirs(_sister)
                siblingCount = siblingCount + _arrayHeirs(_siblingM)
                siblingCount = siblingCount + _arrayHeirs(_brotherF)
                siblingCount = siblingCount + _arrayHeirs(_sisterF)

                ResultAddRow(EResultType.Process, "..... Jumlah semua saudara = " & siblingCount, "")

                ' Sets the same grandfather-with-siblings flag as the nearer grandfather.
                If siblingCount > 0 Then _flagGFatherBrother = True
                If _flagMaleDescendant Then
                    shares = _sixth
                    ResultAddRow(EResultType.Detail, "Pewaris meninggalkan keturunan laki-laki. Sehingga kakek buyut dari kakek dari ayah atau yang diatasnya mendapatkan seperenam (1/6)", "18")
                ElseIf _flagFemaleDescendant Then
                    shares = _sixth
                    ResultAddRow(EResultType.Detail, "Pewaris meninggalkan keturunan perempuan. Sehingga kakek buyut dari kakek dari ayah atau yang diatasnya mendapatkan seperenam (1/6). Kakek mungkin mendapatkan lebih dengan jalan Ashobah", "18")
                Else
                    shares = _toShare
                    ResultAddRow(EResultType.Detail, "Pewaris tidak meninggalkan keturunan", "18")
                End If

            Case _gmotherF

                ' Jika ada nenek dari ayah, gugurkan semua nenek buyut dari ayah
                Deprive(_olderGMotherF, "adanya nenek dari ayah")

                ' The generation comparison runs only when a madhhab other than "Tanpa Mazhab" is
                ' selected and neither maternal grandmother index is void. Otherwise the simpler
                ' Abu Bakar/Umar rule below applies.
                If _strMazhab <> "Tanpa Mazhab" AndAlso Not IsVoid(_gmotherM) AndAlso Not IsVoid(_olderGMotherM) Then

                    ' Tentukan generasi terdekat (jarak nenek Ayah dengan Pewaris)
                    Dim distance As Integer = GetGrandMotherGeneration()

                    'Jika nenek Ayah jaraknya lebih dekat dengan pewaris dibanding dengan nenek Ibu, nenek Ibu terhijab
                    If distance = 1 AndAlso (_strMazhab = "Hanafi" OrElse _strMazhab = "Hambali") Then
                        ' A distance of 1 blocks the maternal grandmothers, but only under Hanafi
                        ' or Hambali. Under Maliki or Syafii a distance of 1 falls to the 1/12
                        ' split.
                        Deprive(_gmotherM, "nenek dari ayah lebih muda generasinya daripada nenek dari ibu (Mazhab Hanafi dan Hambali)")
                        Deprive(_olderGMotherM, "nenek dari ayah lebih muda generasinya daripada nenek dari ibu (Mazhab Hanafi dan Hambali)")

                        shares = _sixth
                        ResultAddRow(EResultType.Detail, "Nenek dari ayah mendapatkan seperenam (1/6) karena nenek dari ibu dihijab", "20")
                        'Jika nenek Ayah jaraknya lebih jauh dengan pewaris dibanding dengan nenek Ibu, nenek Ayah terhijab
                    ElseIf distance = 2 Then
                        ' A distance of 2 blocks this category itself. shares becomes _none and no
                        ' fraction row is written, so SetShares stores zero for it.
                        Deprive(_gmotherF, "nenek dari ibu lebih muda generasinya dari nenek dari ayah")
                        Deprive(_olderGMotherF, "nenek dari ibu lebih muda generasinya dari nenek dari ayah")

                        shares = _none
                    Else

                        ' Nenek Ayah dan nenek Ibu sama-sama dekat
                        shares = New CGeneral.Rational(1, 12)
                        ' Equal generations, or a distance of 1 outside Hanafi/Hambali: each side
                        ' takes 1/12, so together the grandmothers hold 1/6.
                        ResultAddRow(EResultType.Detail, "Nenek dari ayah berbagi dengan nenek dari ibu, masing-masing mendapatkan 1/12", "20")
                    End If

                Else
                    ' 1. Abu Bakar: Jika tidak ada nenek dari ibu atau ia tidak mendapatkan warisan, maka nenek dari ayah mendapatkan seperenam (bagiannya bisa sebagai penggenap seperenam setelah ibu, ahli waris dzul faraaidh lainnya)
                    If IsVoid(_gmotherM) AndAlso IsVoid(_olderGMotherM) Then

                        ' Only when both maternal grandmother levels are void does the paternal
                        ' grandmother take the whole 1/6. If either level is present, she takes
                        ' 1/12.
                        shares = _sixth
                        ResultAddRow(EResultType.Detail, "Tidak ada nenek dari ibu atau nenek dari ibu tidak mendapatkan apa-apa, sehingga nenek dari ayah mendapatkan seperenam (1/6) (Keputusan Khalifah Abu Bakar As Sidiq)", "20")

                    Else
                        ' 2. Umar: Setiap nenek mendapatkan 1/12
                        shares = New CGeneral.Rational(1, 12)
                        ResultAddRow(EResultType.Detail, "Nenek dari ayah berbagi dengan nenek dari ibu, masing-masing mendapatkan 1/12", "20")
                    End If

                End If

            Case _olderGMotherF

                ' Same decision tree as the paternal grandmother, applied to the older paternal
                ' level.
                If _strMazhab <> "Tanpa Mazhab" AndAlso Not IsVoid(_gmotherM) AndAlso Not IsVoid(_olderGMotherM) Then

                    'Tentukan generasi terdekat (jarak nenek Ayah dengan Pewaris)
                    Dim distance As Integer = GetGrandMotherGeneration()

                    '1. Jika nenek Ayah jaraknya lebih dekat dengan pewaris dibanding dengan nenek Ibu, nenek Ibu terhijab
                    If distance = 1 AndAlso (_strMazhab = "Hanafi" OrElse _strMazhab = "Hambali") Then
                        Deprive(_gmotherM, "nenek dari ayah lebih muda generasinya daripada nenek dari ibu (Mazhab Hanafi dan Hambali)")
                        Deprive(_olderGMotherM, "nenek dari ayah lebih muda generasinya daripada nenek dari ibu (Mazhab Hanafi dan Hambali)")

                        shares = _sixth
                        ' Under Hanafi/Hambali with distance 1, the older paternal grandmother
                        ' takes the full 1/6 and the maternal side is blocked.
                        ResultAddRow(EResultType.Detail, "Nenek buyut dari nenek dari ayah mendapatkan seperenam (1/6) karena nenek dari ibu dan diatasnya dihijab", "20")
                        '2. Jika nenek Ayah jaraknya lebih jauh dengan pewaris dibanding dengan nenek Ibu, nenek Ayah terhijab
                    ElseIf distance = 2 Then
                        Deprive(_gmotherF, "nenek dari ibu lebih muda generasinya dari nenek dari ayah")
                        Deprive(_olderGMotherF, "nenek dari ibu lebih muda generasinya dari nenek dari ayah")

                        ' Distance 2 blocks the paternal side, including this category, so it
                        ' stores zero.
                        shares = _none
                    Else

                        ' Nenek Ayah dan nenek Ibu sama-sama dekat
                        shares = New CGeneral.Rational(1, 12)
                        ResultAddRow(EResultType.Detail, "Nenek dari ayah atau yang diatasnya berbagi dengan nenek dari ibu atau yang diatasnya, masing-masing mendapatkan 1/12", "20")
                    End If

                Else

                    ' 1. Abu Bakar: Jika tidak ada nenek dari ibu atau yang diatasnya atau ia tidak mendapatkan warisan, maka nenek dari ayah atau yang diatasnya mendapatkan seperenam (bagiannya bisa sebagai penggenap seperenam setelah ibu, ahli waris dzul faraaidh lainnya)
                    If IsVoid(_gmotherM) AndAlso IsVoid(_olderGMotherM) Then

                        shares = _sixth
                        ResultAddRow(EResultType.Detail, "Tidak ada nenek dari ibu atau yang diatasnya atau nenek dari ibu atau yang diatasnya tidak mendapatkan apa-apa, sehingga nenek buyut dari nenek dari ayah mendapatkan seperenam (1/6) (Keputusan Khalifah Abu Bakar As Sidiq)", "20")

                    Else
                        ' 2. Umar: Setiap nenek mendapatkan 1/12
                        shares = New CGeneral.Rational(1, 12)
                        ResultAddRow(EResultType.Detail, "Nenek dari ayah atau yang diatasnya berbagi dengan nenek dari ibu atau yang diatasnya, masing-masing mendapatkan 1/12", "20")
                    End If

                End If

            Case _gmotherM

                'Jika ada nenek dari ibu, gugurkan nenek buyut dari ibu

                Deprive(_olderGMotherM, "adanya nenek dari ibu")

                ' Mirror of the paternal test: the generation comparison needs both paternal
                ' grandmother indices to be non-void.
                If _strMazhab <> "Tanpa Mazhab" AndAlso Not IsVoid(_gmotherF) AndAlso Not IsVoid(_olderGMotherF) Then

                    Dim distance As Integer = GetGrandMotherGeneration()

                    'Jika nenek Ayah jaraknya lebih dekat dengan pewaris dibanding dengan nenek Ibu, nenek Ibu terhijab
                    If distance = 1 AndAlso (_strMazhab = "Hanafi" OrElse _strMazhab = "Hambali") Then
                        ' Distance 1 under Hanafi/Hambali means the paternal side is nearer, so
                        ' this maternal category blocks itself and ends with _none.
                        Deprive(_gmotherM, "nenek dari ayah lebih muda generasinya daripada nenek dari ibu (Mazhab Hanafi dan Hambali)")
                        Deprive(_olderGMotherM, "nenek dari ayah lebih muda generasinya daripada nenek dari ibu (Mazhab Hanafi dan Hambali)")

                        ' No fraction row is written on this path; only the Deprive reason is
                        ' recorded.
                        shares = _none
                        'Jika nenek Ayah jaraknya lebih jauh dengan pewaris dibanding dengan nenek Ibu, nenek Ayah terhijab
                    ElseIf distance = 2 Then
                        ' Distance 2 means the maternal side is nearer, so the paternal
                        ' grandmothers are blocked and this one takes 1/6.
                        Deprive(_gmotherF, "nenek dari ibu lebih muda generasinya daripada nenek dari ayah")
                        Deprive(_olderGMotherF, "nenek dari ibu lebih muda generasinya daripada nenek dari ayah")

                        shares = _sixth
                        ResultAddRow(EResultType.Detail, "Nenek dari ayah mendapatkan seperenam (1/6) karena nenek dari ibu dihijab", "20")
                    Else

                        ' Nenek Ayah dan nenek Ibu sama-sama dekat
                        shares = New CGeneral.Rational(1, 12)
                        ' Any other distance, or a distance of 1 under Maliki or Syafii, splits
                        ' 1/12 each.
                        ResultAddRow(EResultType.Detail, "Nenek dari ayah berbagi dengan nenek dari ibu, masing-masing mendapatkan 1/12", "20")
                    End If

                Else
                    ' 1. Abu Bakar: Jika tidak ada nenek dari ayah atau ia tidak mendapatkan warisan, maka nenek dari ibu mendapatkan seperenam (bagiannya bisa sebagai penggenap seperenam setelah ibu, ahli waris dzul faraaidh lainnya)
                    If IsVoid(_gmotherF) AndAlso IsVoid(_olderGMotherF) Then

                        ' The maternal grandmother takes the full 1/6 only when both paternal
                        ' levels are void.
                        shares = _sixth
                        ResultAddRow(EResultType.Detail, "Tidak ada nenek dari ayah atau nenek dari ayah tidak mendapatkan apa-apa, sehingga nenek dari ibu mendapatkan seperenam (1/6) (Keputusan Khalifah Abu Bakar As Sidiq)", "20")

                    Else
                        ' 2. Umar: Setiap nenek mendapatkan 1/12
                        shares = New CGeneral.Rational(1, 12)
                        ResultAddRow(EResultType.Detail, "Nenek dari ayah berbagi dengan nenek dari ibu, masing-masing mendapatkan seperduabelas (1/12)", "20")
                    End If

                End If

            Case _olderGMotherM

                ' The older maternal level repeats the maternal grandmother's tree: blocked at
                ' distance 1 under Hanafi/Hambali, 1/6 at distance 2, 1/12 otherwise.
                If _strMazhab <> "Tanpa Mazhab" AndAlso Not IsVoid(_gmotherF) AndAlso Not IsVoid(_olderGMotherF) Then

                    'Tentukan generasi terdekat (jarak nenek Ayah dengan Pewaris)
                    Dim distance As Integer = GetGrandMotherGeneration()

                    ' 1. Jika nenek Ayah jaraknya lebih dekat dengan pewaris dibanding dengan nenek Ibu, nenek Ibu terhijab
                    If distance = 1 AndAlso (_strMazhab = "Hanafi" OrElse _strMazhab = "Hambali") Then
                        Deprive(_gmotherM, "nenek dari ayah lebih muda generasinya daripada nenek dari ibu (Mazhab Hanafi dan Hambali)")
                        Deprive(_olderGMotherM, "nenek dari ayah lebih muda generasinya daripada nenek dari ibu (Mazhab Hanafi dan Hambali)")

                        ' Blocks itself on this path, so the stored value is zero.
                        shares = _none
                        ' 2. Jika nenek Ayah jaraknya lebih jauh dengan pewaris dibanding dengan nenek Ibu, nenek Ayah terhijab
                    ElseIf distance = 2 Then
                        Deprive(_gmotherF, "nenek dari ibu lebih muda generasinya daripada nenek dari ayah")
                        Deprive(_olderGMotherF, "nenek dari ibu lebih muda generasinya daripada nenek dari ayah")

                        shares = _sixth
                        ResultAddRow(EResultType.Detail, "Nenek buyut dari nenek dari ayah mendapatkan seperenam (1/6) karena nenek dari ibu dan yang diatasnya dihijab", "20")
                        'Jika nenek Ayah dan nenek Ibu sama-sama dekat
                    Else

                        shares = New CGeneral.Rational(1, 12)
                        ResultAddRow(EResultType.Detail, "Nenek dari ayah atau yang diatasnya berbagi dengan nenek dari ibu atau yang diatasnya, masing-masing mendapatkan 1/12", "20")
                    End If

                Else

                    ' 1. Abu Bakar: Jika tidak ada nenek dari ayah atau yang diatasnya atau ia tidak mendapatkan warisan, maka nenek buyut dari nenek dari ibu mendapatkan seperenam (bagiannya bisa sebagai penggenap seperenam setelah ibu, ahli waris dzul faraaidh lainnya)
                    If IsVoid(_gmotherF) AndAlso IsVoid(_olderGMotherF) Then

                        ' Without a paternal grandmother at either level, the older maternal
                        ' grandmother takes 1/6.
                        shares = _sixth
                        ResultAddRow(EResultType.Detail, "Tidak ada nenek dari ayah atau yang diatasnya atau nenek dari ayah atau yang diatasnya tidak mendapatkan apa-apa, sehingga nenek buyut dari nenek dari ibu mendapatkan seperenam (1/6) (Keputusan Khalifah Abu Bakar As Sidiq)", "20")

                    Else

                        ' 2. Umar: Setiap nenek mendapatkan 1/12
                        shares = New CGeneral.Rational(1, 12)
                        ResultAddRow(EResultType.Detail, "Nenek dari ayah atau yang diatasnya berbagi dengan nenek dari ibu atau yang diatasnya, masing-masing mendapatkan seperduabelas (1/12)", "20")
                    End If

                End If

            Case _brother

                ' A full brother blocks the paternal half-siblings of both sexes and everything
                ' from _nephew to _treasury.
                Deprive(_brotherF, "adanya saudara laki-laki")

                Deprive(_sisterF, "adanya saudara laki-laki")

                DepriveRange(_nephew, _treasury, "adanya saudara laki-laki")

                shares = _toShare
                ' Full brothers take the residue.
                ResultAddRow(EResultType.Detail, "Saudara laki-laki mungkin mendapatkan bagian melalui jalan Ashobah", "12")

            Case _sister

                ' Jika tidak ada saudara laki-laki, hapuskan semua saudara perempuan seayah

                If heirCount > 1 AndAlso _arrayHeirs(_brotherF) = 0 AndAlso Not _flagFemaleDescendant Then
                    ' Two or more full sisters with no paternal half-brother and no female
                    ' descendant would take the whole 2/3, so paternal half-sisters are blocked.
                    Deprive(_sisterF, "adanya satu atau lebih saudara perempuan seayah seibu dan tidak ada saudara laki-laki seayah (tidak bisa berAshobah)")
                End If

                'Jika hanya terdapat satu anak perempuan di posisi anak perempuan dan adanya keturunan perempuan (akan berAshobah)
                If heirCount = 1 AndAlso _flagFemaleDescendant Then
                    ' One full sister with a female descendant becomes residuary, which also
                    ' blocks the paternal half-sisters.
                    Deprive(_sisterF, "adanya satu saudara perempuan kandung seayah seibu dan satu atau lebih keturunan perempuan")
                End If

                ' A full brother comes first: each sister's value is half his stored value (1:2),
                ' and the female-descendant rule is not reached.
                If _arrayHeirs(_brother) > 0 Then
                    shares = CGeneral.Rational.Multiply(GetShares(_brother), _half)
                    ResultAddRow(EResultType.Detail, "Saudara perempuan seayah-seibu akan berbagai dengan saudara laki-laki seayah-seibu dengan perbandingan 1:2", "21")

                ElseIf _flagFemaleDescendant Then
                    ' With daughters or granddaughters and no full brother, the sister becomes
                    ' residuary. She then blocks the same heirs a full brother would.
                    Deprive(_brotherF, "adanya Ashobah perempuan")
                    Deprive(_sisterF, "adanya Ashobah perempuan")
                    DepriveRange(_nephew, _treasury, "adanya Ashobah perempuan")

                    shares = _toShare
                    ResultAddRow(EResultType.Detail, "Saudara perempuan seayah seibu akan mendapatkan bagian melalui jalan Ashobah", "21")
                    ' Marks that female agnates were created through descendants; this method only
                    ' sets the flag.
                    _flagFemaleAgnates = True
                Else
                    ' No brother and no female descendant: one sister takes 1/2, two or more take
                    ' 2/3.
                    If heirCount = 1 Then
                        shares = _half
                        ResultAddRow(EResultType.Detail, "Terdapat satu saudara kandung perempuan seayah seibu dan tidak ada saudara laki-laki seayah seibu, ia akan mendapatkan setengah (1/2)", "21")

                    Else
                        shares = _twothirds
                        ResultAddRow(EResultType.Detail, "Terdapat lebih dari satu saudara kandung perempuan seayah seibu dan tidak ada saudara laki-laki seayah seibu, mereka akan mendapatkan bagian dua pertiga (2/3)", "21")

                    End If

                End If

            Case _brotherF

                'Jika ada saudara laki-laki seayah, hapuskan sepupu
                'Berbagi bagian bersama mereka
                'Ashobah mereka

                DepriveRange(_nephew, _treasury, "adanya saudara laki-laki seayah")
                shares = _toShare
                ResultAddRow(EResultType.Detail, "Saudara laki-laki seayah akan mendapatkan bagian dengan jalan Ashobah", "12")

            Case _sisterF
                ' Jika terdapat saudara laki-laki seayah, saudara perempuan seayah berbagi dengan saudara laki-laki seayah, dengan porsi 2:1

                If _arrayHeirs(_brotherF) > 0 Then
                    ' A paternal half-brother comes first: each paternal half-sister takes half
                    ' his stored value.
                    shares = CGeneral.Rational.Multiply(GetShares(_brotherF), _half)
                    ResultAddRow(EResultType.Detail, "Saudara perempuan seayah berbagi dengan saudara laki-laki seayah dengan perbandingan 1:2", "21")

                ElseIf _arrayHeirs(_sister) = 1 AndAlso Not _flagFemaleDescendant Then
                    ' One full sister and no female descendant: the paternal half-sister tops up
                    ' to 2/3 with 1/6, since 1/2 + 1/6 = 2/3.
                    shares = _sixth
                    ResultAddRow(EResultType.Detail, "Satu orang saudara perempuan seayah seibu dan tidak ada saudara laki-laki seayah dan tidak adak keturunan perempuan, sehingga saudara perempuan seayah mendapatkan seperenam (1/6) untuk menggenapi dua pertiga (2/3)", "21")

                ElseIf _flagFemaleDescendant Then

                    ' With a female descendant she becomes residuary and blocks from _nephew
                    ' onward, as the full sister does in the same situation.
                    DepriveRange(_nephew, _treasury, "adanya Ashobah perempuan")
                    shares = _toShare
                    ResultAddRow(EResultType.Detail, "Saudara perempuan seayah akan mendapatkan bagian melalui jalan Ashobah", "21")
                    _flagFemaleAgnates = True
                Else
                    ' Only reached with no half-brother, no female descendant and a full-sister
                    ' count other than 1: one takes 1/2, more take 2/3.
                    If heirCount = 1 Then
                        shares = _half
                        ResultAddRow(EResultType.Detail, "adanya satu saudara perempuan seayah dan tidak ada saudara laki-laki seyah, ia mendapatkan setengah (1/2)", "21")

                    Else
                        shares = _twothirds
                        ResultAddRow(EResultType.Detail, "Terdapat lebih dari satu orang saudara perempuan seayah dan tidak ada saudara laki-laki seayah, mereka berbagai dua pertiga (2/3)", "21")

                    End If

                End If

            Case _siblingM
                ' One maternal sibling takes 1/6; two or more normally share 1/3.
                If heirCount = 1 Then
                    shares = _sixth
                    ResultAddRow(EResultType.Detail, "Satu saudara dari ibu, ia mendapatkan seperenam (1/6)", "22")

                Else
                    ' The shared (Mushtarika) case applies only under "Maliki" or "Syafii" with a
                    ' husband and a mother present, a full-brother index that is not void and a
                    ' full-sister index that is void.
                    If (_strMazhab = "Maliki" OrElse _strMazhab = "Syafii") AndAlso _arrayHeirs(_husband) > 0 AndAlso _arrayHeirs(_mother) > 0 AndAlso Not IsVoid(_brother) AndAlso IsVoid(_sister) Then
                        shares = _toShare
                        ResultAddRow(EResultType.Detail, "Kasus Mushtarika : Saudara dari ibu berbagai dengan saudara laki-laki (Maliki/Syafi'i)", "22")
                        ' Records the shared case; this method only ever sets _isMushtarika to
                        ' True.
                        _isMushtarika = True
                    Else
                        ' Two or more maternal siblings outside the shared case split a fixed
                        ' third.
                        shares = _third
                        ResultAddRow(EResultType.Detail, "Terdapat lebih dari satu saudara dari ibu, mereka berbagi sepertiga (1/3)", "22")

                    End If

                End If

            Case _relativeM

                ' Under "Maliki" or "Syafii" this category blocks itself and stores zero. Under
                ' any other value it takes the residue.
                If _strMazhab = "Maliki" OrElse _strMazhab = "Syafii" Then
                    ' 1. Jika menganut Mazhab Maliki/Syafii-i, saudara laki/perempuan seibu tidak berhak mendapatkan bagian
                    Deprive(_relativeM, "saudara laki/perempuan seibu tidak mendapat bagian waris (Menurut Mazhab Maliki/Syafi'i)")
                    shares = _none
                Else
                    ' 2. Jika dengan Mazhab Hanafi..., saudara laki/perempuan seibu mendapatkan bagian melalui jalan Ashobah
                    shares = _toShare
                    ResultAddRow(EResultType.Detail, "Saudara laki/perempuan seibu akan mendapatkan bagian dengan jalan Ashobah", "2")
                End If

            Case _treasury
                'Baitul Mal mendapatkan semuanya
                shares = _whole
                ' The treasury is set to _whole unconditionally. What remains of that value after
                ' the other heirs depends on how the rest of the run uses it.
                ResultAddRow(EResultType.Detail, "Baitul Maal mendapatkan semuanya", "")

            Case Else

                ' Any index without its own case blocks every later index, passing h + 1 as start
                ' and _treasury as end. This relies on heir indices being ordered from nearest to
                ' most remote, with _treasury as the end of the range.
                DepriveRange(h + 1, _treasury, "adanya " & _htHeirsName(h))

                ' Every heir handled by this default branch is residuary.
                shares = _toShare
                ResultAddRow(EResultType.Detail, _htHeirsName(h) & " akan mendapatkan bagian dengan jalan Ashobah", "")

        End Select

        ' The chosen value is stored even when it is _none, so a category that blocked itself
        ' above ends with zero.
        SetShares(h, shares)

        ResultAddRow(EResultType.Detail, ".....", "")
        ' Always True; callers cannot tell from this value whether a share was assigned.
        Return True

    End Function

#End Region

End Class
