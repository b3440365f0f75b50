' Builds and shows the result of an inheritance case after a calculation. Process switches to the
' second tab, runs CalculateShare, and then adds summary rows to _dtResultText through
' ResultAddRow. In "Detail" or "Proses" mode it also merges those rows into _ResultText, and
' ShowResultText turns that text into a UCResultText view. ShowResultTable and ShowResultGraphic
' then build a grid and a chart from the same share state: _arrayShares, _arrayHeirs,
' _htHeirsName, _shareAmountNetto, _bequestShareAmount and _bequestShare. Tooltip buttons, menu
' items and the result controls keep whatever child form is open in _currentChildForm, either
' directly or through the SetCurrentChildForm callback.
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole result pipeline. CalculateShare must come before any ResultAddRow call,
    ''' because the totals below read _runningSum, _remain and the bequest fields that it leaves
    ''' behind. The text, table and graphic views are then built in that order.
    ''' </summary>
    Private Sub Process()

        ' pindah tab
        TabControl1.SelectedTab = TabControl1.TabPages(1)

        ' main calculation
        Me.CalculateShare()

        '***** show result in TAB RESULT *****
        Me.ResultAddRow(EResultType.Main, "UJI KASUS : < " & Me.cbbCase.Text & " >", "")
        ' The case and sub-case labels come straight from the combo box text, so an empty sub-case
        ' still gives a row with empty angle brackets.
        Me.ResultAddRow(EResultType.Main, "SUB UJI KASUS : < " & Me.cbbSubCase.Text & " >", "")

        Me.ResultAddRow(EResultType.Main, "***** AHLI WARIS YANG ADA *****", "")
        Me.ResultAddRow(EResultType.Main, Me.GetHeirList() & vbCrLf, "")

        ' The title is kept in a variable because the search loop further down finds the insertion
        ' row by comparing against this exact string, trailing line break included.
        Dim stTitleBagianWaris As String = "***** BAGIAN HARTA WARIS *****" & vbCrLf
        Me.ResultAddRow(EResultType.Main, stTitleBagianWaris, "")
        ' This blank row ends up just below the heirs' share block, because that block is inserted
        ' directly after the title row.
        Me.ResultAddRow(EResultType.Main, vbCrLf, "")

        ' There are three ways to report the totals. With no bequest of either kind, the raw
        ' running sum and remainder are shown. With a bequest given as an amount, both totals
        ' become fractions of the gross estate. With a bequest given only as a fraction, that
        ' fraction is folded into the totals.
        If Me._bequestShareAmount = 0 And CGeneral.Rational.IsZero(Me._bequestShare) Then
            Me.ResultAddRow(EResultType.Main, "..... Jumlah semua bagian waris : " + _
                CGeneral.Rational.ToStrings(Me._runningSum), "")
            Me.ResultAddRow(EResultType.Main, "..... Jumlah sisa : " + _
                CGeneral.Rational.ToStrings(Me._remain), "")

        ElseIf Me._bequestShareAmount <> 0 Then
            ' The heirs' part of the netto amount plus the bequest amount goes over the gross,
            ' netto plus bequest. For example, a running sum of 1/2 with netto 900 and bequest 100
            ' gives numerator 450 + 100 = 550 and denominator 1000, which are then passed to
            ' Simplify.
            Me.ResultAddRow(EResultType.Main, "..... Jumlah semua bagian waris : " + _
                CGeneral.Rational.ToStrings(CGeneral.Rational.Simplify( _
                CGeneral.Rational.Multiply(Me._runningSum, Me._shareAmountNetto, True) + Me._bequestShareAmount, _
                Me._shareAmountNetto + Me._bequestShareAmount)), "")
            ' The remainder is scaled the same way, but without adding the bequest. With _remain
            ' 1/2, netto 900 and bequest 100, this gives 450 over 1000.
            Me.ResultAddRow(EResultType.Main, "..... Jumlah sisa : " + _
                CGeneral.Rational.ToStrings(CGeneral.Rational.Simplify( _
                CGeneral.Rational.Multiply(Me._remain, Me._shareAmountNetto, True), _
                Me._shareAmountNetto + Me._bequestShareAmount)), "")

        Else
            ' The fractional bequest is added only while the heirs' shares total less than one.
            ' For example, a running sum of 1/2 with a bequest of 1/6 reports a total of 2/3 and a
            ' remainder of 1 - 2/3 = 1/3. At one or more, the bequest is ignored in these two
            ' lines.
            If CGeneral.Rational.IsLessThanOne(Me._runningSum) Then
                Me.ResultAddRow(EResultType.Main, "..... Jumlah semua bagian waris : " + _
                    CGeneral.Rational.ToStrings(CGeneral.Rational.Add(Me._runningSum, Me._bequestShare)), "")
                Me.ResultAddRow(EResultType.Main, "..... Jumlah sisa : " + _
                    CGeneral.Rational.ToStrings(CGeneral.Rational.Subtract(CGeneral.Rational.One, CGeneral.Rational.Add(Me._runningSum, Me._bequestShare))), "")
            Else
                Me.ResultAddRow(EResultType.Main, "..... Jumlah semua bagian waris : " + _
                    CGeneral.Rational.ToStrings(Me._runningSum), "")
                Me.ResultAddRow(EResultType.Main, "..... Jumlah sisa : " + _
                    CGeneral.Rational.ToStrings(Me._remain), "")
            End If
        End If

        Me.ResultAddRow(EResultType.Main, vbCrLf, "")
        Me.ResultAddRow(EResultType.Main, "***** SETTING *****", "")
        Me.ResultAddRow(EResultType.Main, "> Mazhab yang dipakai : " & Me._strMazhab, "")
        ' The settings echo the checkbox states. The cbRudd and cbRuddToSpouse handlers below keep
        ' _isAllowRudd and _isAllowRuddToSpouses equal to these states.
        If Me.cbRudd.Checked Then
            Me.ResultAddRow(EResultType.Main, "> Memperbolehkan pengembalian (rodd) ke tiap - tiap keturunan", "")
        Else
            Me.ResultAddRow(EResultType.Main, "> Tidak memperbolehkan pengembalian (rodd) ke tiap - tiap keturunan", "")
        End If

        If Me.cbRuddToSpouse.Checked Then
            Me.ResultAddRow(EResultType.Main, "> Memperbolehkan pengembalian (rodd) ke suami/istri", "")
        Else
            Me.ResultAddRow(EResultType.Main, "> Tidak memperbolehkan pengembalian (rodd) ke suami/istri", "")
        End If
        Me.ResultAddRow(EResultType.Main, vbCrLf, "")

        ' Together with the previous row, this leaves two empty lines at the end of the Main block
        ' before the share lines are merged in.
        Me.ResultAddRow(EResultType.Main, vbCrLf, "")

        ' Clear _ResultText
        Me._ResultText = ""

        ' Menambah semua text dan detail yang sesuai
        Dim intCurrentRow As Integer
        ' The text view is rebuilt only in the "Detail" and "Proses" modes. In any other mode
        ' _ResultText stays empty, ShowResultText is not called, and the text panel is left as it
        ' was.
        If Me.cbbHasilTampilan.Text = "Detail" OrElse Me.cbbHasilTampilan.Text = "Proses" Then

            Dim strBuilder As New System.Text.StringBuilder

            ' Mencari baris mulainya waris dalam _dtResultText
            Dim nStart As Integer = 0
            ' The scan runs backwards, so the last row carrying the title wins. If no row matches,
            ' nStart stays 0 and the share block is inserted at index 1.
            For i As Integer = Me._dtResultText.Rows.Count - 1 To 0 Step -1
                If Me._dtResultText.Rows(i).Item(1) = stTitleBagianWaris Then
                    nStart = i
                    Exit For
                End If
            Next

            Dim drNewRow As DataRow = Nothing
            drNewRow = Me._dtResultText.NewRow
            drNewRow("ResultType") = EResultType.Main
            ' The heirs' and non-heirs' share texts go into a single Main row, separated by one
            ' line break.
            drNewRow("ResultText") = Me.GetSharesHeirs() & vbCrLf & Me.GetSharesNonHeirs()
            ' Inserting at nStart + 1 places the share block directly under the title row and
            ' ahead of the totals rows added earlier.
            Me._dtResultText.Rows.InsertAt(drNewRow, nStart + 1)

            ' looping result text yang type nya = Main
            For intCurrentRow = 0 To Me._dtResultText.Rows.Count - 1
                ' Rows are picked by comparing the text of the ResultType column, so the Main
                ' block keeps its table order and always comes before any detail lines.
                If Me._dtResultText.Rows(intCurrentRow).Item(0) = "Main" Then
                    strBuilder.Append(Me._dtResultText.Rows(intCurrentRow).Item(1) & vbCrLf)
                End If
            Next

            ' looping result text yang type nya = Detail
            If Me.cbbHasilTampilan.Text = "Detail" Then
                ' "Detail" mode appends only the Detail rows under a DETAIL heading.
                strBuilder.Append(vbCrLf & vbCrLf & "***** DETAIL *****" & vbCrLf)
                For intCurrentRow = 0 To Me._dtResultText.Rows.Count - 1
                    If Me._dtResultText.Rows(intCurrentRow).Item(0) = "Detail" Then
                        strBuilder.Append(Me._dtResultText.Rows(intCurrentRow).Item(1) & vbCrLf)
                    End If
                Next
            Else
                ' "Proses" mode uses the same heading but interleaves Detail and Process rows in
                ' table order, marking each Process row with a [PROCESS] prefix.
                strBuilder.Append(vbCrLf & vbCrLf & "***** DETAIL *****" & vbCrLf)
                For intCurrentRow = 0 To Me._dtResultText.Rows.Count - 1
                    If Me._dtResultText.Rows(intCurrentRow).Item(0) = "Detail" Then
                        strBuilder.Append(Me._dtResultText.Rows(intCurrentRow).Item(1) & vbCrLf)
                    ElseIf Me._dtResultText.Rows(intCurrentRow).Item(0) = "Process" Then
                        strBuilder.Append("[PROCESS]  " & Me._dtResultText.Rows(intCurrentRow).Item(1) & vbCrLf)
                    End If
                Next
            End If

            ' Finalize upper text
            Me._ResultText = strBuilder.ToString

            ' Replace tags and Store dalil's mapping
            Me.ShowResultText()
        End If

        'clear form for display tabel result 
        Me.ShowResultTable()

        ' The chart is rebuilt in every display mode, whatever branch the text view took.
        Me.ShowResultGraphic()

    End Sub


    ''' <summary>
    ''' Rewrites _ResultText line by line, takes the dalil number out of every line that carries
    ''' _strMarkedDalil, and then places a new UCResultText in pnResultText.
    ''' </summary>
    Private Sub ShowResultText()

        '----------Menyiapkan Dalil---------

        ' reinialize object
        Me._htDalilMapNumber.Clear()

        ' The map is cleared first, so keys from an earlier run cannot collide with this run's
        ' line indexes. Each line is split on CRLF so that its index can serve as the key.
        Dim strbListDalil() As String = Split(Me._ResultText, vbCrLf)
        Dim strBuilder As New System.Text.StringBuilder
        Dim intDalilNumber As Integer
        Dim strDalilNumber As String
        intDalilNumber = 0

        For intCurrentRow As Integer = 0 To strbListDalil.Length - 1

            ' JIKA dalil ditemukan
            If strbListDalil(intCurrentRow).Contains(Me._strMarkedDalil) Then
                ' Everything after the first marker is taken as the number, so the marker must end
                ' the line. For example, a line ending in the marker followed by 12 stores key =
                ' that line's index and value "12".
                strDalilNumber = Split(strbListDalil(intCurrentRow), Me._strMarkedDalil)(1)
                ' A marker with nothing after it is left in the text and not mapped.
                If strDalilNumber <> "" Then
                    ' The key is the line's position. This stays valid because every line, changed
                    ' or not, is written back in the same order at the same index.
                    Me._htDalilMapNumber.Add(intCurrentRow, strDalilNumber) ' pointer ke number
                    strbListDalil(intCurrentRow) = _
                        strbListDalil(intCurrentRow).Replace(Me._strMarkedDalil & strDalilNumber, "")
                End If
            End If

            ' Each line, including the empty last piece left by the final CRLF, is re-joined with
            ' CRLF, so the line positions match the map keys.
            strBuilder.Append(strbListDalil(intCurrentRow) & vbCrLf)
        Next

        ' assign to result text
        Me._ResultText = strBuilder.ToString

        '----------------------------

        'Tampilkan Result TEXT
        'membuat class UCResultText
        Dim objUCResultText As UCResultText
        ' The control receives the dalil title and text tables, the line-to-number map, and
        ' SetCurrentChildForm, which it uses to report any form it opens.
        objUCResultText = New UCResultText(Me._htDalilTitle, Me._htDalilText, _
                Me._htDalilMapNumber, New UCResultText.ChildForm(AddressOf SetCurrentChildForm))

        ' The table panel is cleared here as well. ShowResultTable repopulates it right after
        ' Process calls this method.
        Me.pnResultText.Controls.Clear()
        Me.pnResultTable.Controls.Clear()
        objUCResultText.Parent = Me.pnResultText
        objUCResultText.Dock = DockStyle.Fill

        'Assign teks hasil
        objUCResultText.txtResult.Text = Me._ResultText
        ' Moves focus into the result text box once the text is in place.
        objUCResultText.txtResult.Select()
    End Sub


    ''' <summary>
    ''' Callback handed to UCResultText, UC_PilihanGrafik and FormMasterUjiKasus so that they can
    ''' record the form they open in _currentChildForm.
    ''' </summary>
    Private Sub SetCurrentChildForm(ByVal ReceivedForm As Form)
        Me._currentChildForm = ReceivedForm
    End Sub


    ''' <summary>
    ''' Appends rows to _dtResultTabel and binds it to a fresh DataGridView. By the way they are
    ''' filled, the columns hold: name, count, initial share, final per-person share, initial %,
    ''' final %, initial nominal and final nominal. Nothing here removes rows from earlier runs.
    ''' </summary>
    Private Sub ShowResultTable()

        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        'showing Result Bagian Waris Ahli
        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        'Tampilkan Result Table
        Me.pnResultTable.Controls.Clear()
        '------------------------

        Dim UCResultTable As DataGridView
        Dim drNewRow As DataRow

        ' A blank row, then the case row, separate this result from whatever the table already
        ' holds.
        drNewRow = Me._dtResultTabel.NewRow
        drNewRow(0) = ""
        drNewRow(1) = ""
        Me._dtResultTabel.Rows.Add(drNewRow)

        drNewRow = Me._dtResultTabel.NewRow
        drNewRow(0) = "UJI KASUS : " & Me.cbbCase.Text
        ' With no sub-case selected, column 1 of the case row is left unset.
        If Me.cbbSubCase.Text <> "" Then
            drNewRow(1) = "SUB UJI KASUS : " & Me.cbbSubCase.Text
        End If
        Me._dtResultTabel.Rows.Add(drNewRow)

        ' tampilkan data UNTUK AHLI WARIS
        Dim intIdxHeirs As Integer
        Dim strBagianAwalWarisNetto As String = ""
        Dim strBagianAkhirWarisNetto As String = ""
        Dim shareAkhir As CGeneral.Rational

        Dim strPercentAwal As String = ""
        Dim strPercentAkhir As String = ""

        ' The heir loop starts at index 1, so index 0 of the arrays gets no table row. The graphic
        ' loop, by contrast, starts at 0.
        For intIdxHeirs = 1 To (Me._arrayShares.Length - 1)
            drNewRow = Me._dtResultTabel.NewRow
            drNewRow(0) = Me._htHeirsName(intIdxHeirs)   'Nama Jenis Waris
            drNewRow(1) = Me._arrayHeirs(intIdxHeirs) ' Nama jumlah waris

            ' A row gets values only when at least one such heir is present and its share
            ' numerator is nonzero. Every other row falls through to the "Tidak Ada" branch.
            If drNewRow(1) > 0 AndAlso Me._arrayShares(intIdxHeirs).Numerator <> 0 Then
                ' A share of exactly 1/1 means this heir group takes everything. Without a bequest
                ' amount it is labelled "Semuanya". With one, it is shown as netto over gross.
                If Me._arrayShares(intIdxHeirs).Numerator = 1 AndAlso Me._arrayShares(intIdxHeirs).Denominator = 1 Then

                    'reinialize object
                    strBagianAwalWarisNetto = ""
                    strBagianAkhirWarisNetto = ""

                    'Menampilkan bagian waris Awal Netto
                    If Me._bequestShareAmount = 0 Then
                        strBagianAwalWarisNetto = "Semuanya"
                    Else
                        strBagianAwalWarisNetto = CGeneral.Rational.ToStrings(CGeneral.Rational.Simplify( _
                            Me._shareAmountNetto, _
                            Me._shareAmountNetto + Me._bequestShareAmount))
                    End If

                    drNewRow(2) = strBagianAwalWarisNetto 'Bagian waris netto yang diterima
                    strPercentAwal = ""
                    strPercentAkhir = ""
                    'Menampilkan persentase
                    If Me._bequestShareAmount = 0 Then
                        strPercentAwal = "100%"
                    Else
                        ' For example, netto 900 with bequest 100 gives 900 / 1000 * 100 = 90.00%,
                        ' rounded to two decimals.
                        strPercentAwal = Decimal.Round((Me._shareAmountNetto / (Me._shareAmountNetto + Me._bequestShareAmount)) * 100, 2) & "%"
                    End If

                    'Memunculkan Persentase
                    If drNewRow(1) = 1 Then
                        'Untuk jumlah ahli waris = 1
                        drNewRow(3) = strBagianAwalWarisNetto
                        ' A single heir has the same initial and final values, and the nominal is
                        ' the whole netto amount.
                        drNewRow(4) = strPercentAwal
                        drNewRow(5) = strPercentAwal
                        drNewRow(6) = Me._shareAmountNetto
                        drNewRow(7) = Me._shareAmountNetto

                    Else
                        'Untuk jumlah ahli waris lebih dari  1
                        shareAkhir = New CGeneral.Rational(1, Me._arrayHeirs(intIdxHeirs))
                        ' The per-person share is the group share divided by the head count. For
                        ' example, 1/1 among 3 heirs gives 1/3 each.
                        shareAkhir = CGeneral.Rational.Multiply(shareAkhir, Me._arrayShares(intIdxHeirs))

                        'Menampilkan bagian waris akhir
                        If Me._bequestShareAmount = 0 Then
                            ' Without a bequest amount, the fraction is formatted directly as
                            ' numerator/denominator rather than through ToStrings.
                            strBagianAkhirWarisNetto = shareAkhir.Numerator & "/" & shareAkhir.Denominator
                            strPercentAwal = CGeneral.Rational.Multiply(Me._arrayShares(intIdxHeirs), 100, True) & "%"
                            strPercentAkhir = CGeneral.Rational.Multiply(shareAkhir, 100, True) & "%"
                        Else
                            strBagianAkhirWarisNetto = CGeneral.Rational.ToStrings(CGeneral.Rational.Simplify( _
                           CGeneral.Rational.Multiply(shareAkhir, Me._shareAmountNetto, True), _
                           Me._shareAmountNetto + Me._bequestShareAmount))
                            ' The per-person percent is measured against the gross. For example,
                            ' 1/3 of netto 900 is 300, and 300 / 1000 gives 30.00%.
                            strPercentAkhir = Decimal.Round((CGeneral.Rational.Multiply(shareAkhir, Me._shareAmountNetto, True) / (Me._shareAmountNetto + Me._bequestShareAmount)) * 100, 2) & "%"
                        End If

                        'Menampilkan bagian waris Akhir Netto dan percent
                        drNewRow(3) = strBagianAkhirWarisNetto
                        ' In the bequest-amount case, strPercentAwal still holds the group
                        ' percentage worked out earlier from netto over gross.
                        drNewRow(4) = strPercentAwal
                        drNewRow(5) = strPercentAkhir

                        'Menampilkan nominal
                        drNewRow(6) = CGeneral.Rational.Multiply(Me._arrayShares(intIdxHeirs), Me._shareAmountNetto, True)
                        drNewRow(7) = CGeneral.Rational.Multiply(shareAkhir, Me._shareAmountNetto, True)
                    End If
                Else
                    'reinialize object
                    strBagianAwalWarisNetto = ""
                    strBagianAkhirWarisNetto = ""

                    ' For a general fraction, each person gets the group share divided by the head
                    ' count. For example, 2/3 shared by 2 heirs gives 1/3 each.
                    shareAkhir = New CGeneral.Rational(1, Me._arrayHeirs(intIdxHeirs))
                    shareAkhir = CGeneral.Rational.Multiply(shareAkhir, Me._arrayShares(intIdxHeirs))

                    'Menampilkan bagian waris Awal Netto
                    If Me._bequestShareAmount = 0 Then
                        strBagianAwalWarisNetto = Me._arrayShares(intIdxHeirs).Numerator & "/" & Me._arrayShares(intIdxHeirs).Denominator
                        strBagianAkhirWarisNetto = shareAkhir.Numerator & "/" & shareAkhir.Denominator
                    Else
                        ' With a bequest amount, both shares are restated against the gross. For
                        ' example, 1/2 of netto 900 becomes 450 over 1000.
                        strBagianAwalWarisNetto = CGeneral.Rational.ToStrings(CGeneral.Rational.Simplify( _
                            CGeneral.Rational.Multiply(Me._arrayShares(intIdxHeirs), Me._shareAmountNetto, True), _
                            Me._shareAmountNetto + Me._bequestShareAmount))
                        strBagianAkhirWarisNetto = CGeneral.Rational.ToStrings(CGeneral.Rational.Simplify( _
                            CGeneral.Rational.Multiply(shareAkhir, Me._shareAmountNetto, True), _
                            Me._shareAmountNetto + Me._bequestShareAmount))
                    End If

                    drNewRow(2) = strBagianAwalWarisNetto 'Bagian waris netto yang diterima

                    strPercentAwal = ""
                    strPercentAkhir = ""
                    'Menampilkan persentase

                    If Me._bequestShareAmount = 0 Then
                        strPercentAwal = CGeneral.Rational.Multiply(Me._arrayShares(intIdxHeirs), 100, True) & "%"
                        strPercentAkhir = CGeneral.Rational.Multiply(shareAkhir, 100, True) & "%"
                    Else
                        ' Percentages use the same netto-to-gross scaling. For example, 1/2 of
                        ' netto 900 with bequest 100 gives 450 / 1000 * 100 = 45.00%.
                        strPercentAwal = Decimal.Round(CGeneral.Rational.Multiply(Me._arrayShares(intIdxHeirs), Me._shareAmountNetto, True) / (Me._shareAmountNetto + Me._bequestShareAmount) * 100, 2) & "%"
                        strPercentAkhir = Decimal.Round(CGeneral.Rational.Multiply(shareAkhir, Me._shareAmountNetto, True) / (Me._shareAmountNetto + Me._bequestShareAmount) * 100, 2) & "%"
                    End If

                    'Memunculkan Persentase
                    If drNewRow(1) = 1 Then
                        'Untuk jumlah ahli waris = 1
                        drNewRow(3) = strBagianAwalWarisNetto
                        drNewRow(4) = strPercentAwal
                        drNewRow(5) = strPercentAkhir
                        drNewRow(6) = CGeneral.Rational.Multiply(Me._arrayShares(intIdxHeirs), Me._shareAmountNetto, True)
                        ' For a single heir, both nominal columns show the full group share of the
                        ' netto amount.
                        drNewRow(7) = CGeneral.Rational.Multiply(Me._arrayShares(intIdxHeirs), Me._shareAmountNetto, True)
                    Else
                        'Untuk jumlah ahli waris lebih dari 1
                        drNewRow(3) = strBagianAkhirWarisNetto
                        drNewRow(4) = strPercentAwal
                        drNewRow(5) = strPercentAkhir
                        'Menampilkan nominal
                        drNewRow(6) = CGeneral.Rational.Multiply(Me._arrayShares(intIdxHeirs), Me._shareAmountNetto, True)
                        drNewRow(7) = CGeneral.Rational.Multiply(shareAkhir, Me._shareAmountNetto, True)
                    End If
                End If

            Else
                'Ketika Ahli Waris tidak mendapatkan bagian
                drNewRow(2) = "Tidak Ada"
                drNewRow(3) = "Tidak Ada"
                drNewRow(4) = "0%"
                drNewRow(5) = "0%"
                drNewRow(6) = "0"
                drNewRow(7) = "0"
            End If
            Me._dtResultTabel.Rows.Add(drNewRow)
        Next

        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        'showing Result Bagian Waris Wasiat
        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        drNewRow = Me._dtResultTabel.NewRow
        Dim stBagianWasiat As CGeneral.Rational
        Dim strBagianWasiat As String
        Dim strPercentTabelWasiat As String

        If Me._bequestShareAmount = 0 Then
            ' With neither kind of bequest, the row shows "Tidak Ada" and a count of 0.
            If CGeneral.Rational.IsZero(Me._bequestShare) Then
                drNewRow(0) = "Wasiat ke bukan ahli waris"
                drNewRow(1) = 0
                drNewRow(2) = "Tidak Ada"
                drNewRow(3) = "Tidak Ada"
                drNewRow(6) = 0
                drNewRow(7) = 0
            Else
                drNewRow(0) = "Wasiat ke bukan ahli waris"
                drNewRow(1) = 1
                drNewRow(2) = CGeneral.Rational.ToStrings(Me._bequestShare)
                drNewRow(3) = CGeneral.Rational.ToStrings(Me._bequestShare)
                drNewRow(6) = CGeneral.Rational.Multiply(Me._bequestShare, Me._shareAmountNetto, True)
                drNewRow(7) = CGeneral.Rational.Multiply(Me._bequestShare, Me._shareAmountNetto, True)
            End If
            ' The percent columns are filled from _bequestShare in both sub-branches, including
            ' when it is zero.
            drNewRow(4) = CGeneral.Rational.Multiply(Me._bequestShare, 100, True) & "%"
            drNewRow(5) = CGeneral.Rational.Multiply(Me._bequestShare, 100, True) & "%"

        Else
            ' An amount bequest is expressed as its share of the gross, that is, the bequest
            ' amount over netto plus bequest amount.
            stBagianWasiat = CGeneral.Rational.Simplify( _
                Me._bequestShareAmount, _
                Me._shareAmountNetto + Me._bequestShareAmount)
            strBagianWasiat = ""
            ' The displayed fraction is limited to 1/3, but the amount and percent columns keep
            ' the real value. For example, bequest 500 with netto 900 gives 5/14, which is shown
            ' as "1/3" next to 35.71% and 500.
            If CGeneral.Rational.IsGreater(stBagianWasiat, New CGeneral.Rational(1, 3)) Then
                strBagianWasiat = "1/3"
            Else
                strBagianWasiat = CGeneral.Rational.ToStrings(stBagianWasiat)
            End If

            strPercentTabelWasiat = Decimal.Round((Me._bequestShareAmount / (Me._shareAmountNetto + Me._bequestShareAmount)) * 100, 2) & "%"

            drNewRow(0) = "Wasiat ke bukan ahli waris"
            drNewRow(1) = 1
            drNewRow(2) = strBagianWasiat
            drNewRow(3) = strBagianWasiat
            drNewRow(4) = strPercentTabelWasiat
            drNewRow(5) = strPercentTabelWasiat
            drNewRow(6) = Me._bequestShareAmount
            drNewRow(7) = Me._bequestShareAmount
        End If

        Me._dtResultTabel.Rows.Add(drNewRow)

        ' A new grid is created on every call and bound to the accumulated _dtResultTabel. It is
        ' read-only and does not allow adding or deleting rows.
        UCResultTable = New DataGridView
        UCResultTable.Parent = Me.pnResultTable
        UCResultTable.AllowUserToAddRows = False
        UCResultTable.AllowUserToDeleteRows = False
        UCResultTable.ReadOnly = True
        UCResultTable.Dock = DockStyle.Fill
        UCResultTable.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        UCResultTable.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        UCResultTable.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllHeaders
        UCResultTable.DataSource = Me._dtResultTabel
        UCResultTable.Refresh()

    End Sub


    ''' <summary>
    ''' Rebuilds _dtResultGraphic from scratch and hands it to a new UC_PilihanGrafik placed in
    ''' pnResultGrafik.
    ''' </summary>
    Private Sub ShowResultGraphic()

        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        'showing Result Bagian Waris Ahli
        '--------------------------------------------------------------------------------------
        '--------------------------------------------------------------------------------------
        Me._dtResultGraphic = New DataTable
        Me._dtResultGraphic.Columns.Add("Ahli Waris")
        Me._dtResultGraphic.Columns.Add("Percent Bagian Waris")

        Dim idx As Integer
        Dim UCGraph As UC_PilihanGrafik
        Dim drNewRow As DataRow

        'Set Result data untuk ahli waris in Datatable
        For idx = 0 To (Me._arrayShares.Length - 1)
            drNewRow = Me._dtResultGraphic.NewRow
            ' The label combines the heir name with the head count, and it is built even for
            ' entries that IsVoid later skips.
            drNewRow(0) = Me._htHeirsName(idx) & " (" & Me._arrayHeirs(idx) & " orang)"
            ' Only entries that IsVoid does not reject become chart rows, so the chart can list
            ' fewer heirs than the table.
            If Not Me.IsVoid(idx) Then
                ' The percent comes from the raw share fraction, with no bequest scaling. The "/"
                ' operator yields a Double, so 1/3 gives 33.33 rather than a truncated 33.
                drNewRow(1) = Decimal.Round(CDec((Me._arrayShares(idx).Numerator * 100) / Me._arrayShares(idx).Denominator), 2)
                Me._dtResultGraphic.Rows.Add(drNewRow)
            End If
        Next

        'Panel Result Grafik clearing
        Me.pnResultGrafik.Controls.Clear()

        'Tampilkan Result Grafik
        'membuat class UC_PilihanGrafik
        UCGraph = New UC_PilihanGrafik(Me, New UC_PilihanGrafik.AcceptedSub(AddressOf SetCurrentChildForm))

        ' method DATAKIRIMAN digunakan untuk
        ' memberikan nilai yang harus dikirim pada class UC_PilihanGrafik
        UCGraph.DATAKIRIMAN(Me._dtResultGraphic, "Bagian waris", "Ahli waris", "Percent bagian")

        ' menampilkan class UC_PilihanGrafik
        ' pada panel
        UCGraph.Parent = Me.pnResultGrafik
        UCGraph.Dock = DockStyle.Fill
    End Sub

    ''' <summary>
    ''' Resets _runningSum to _none, _remain to _whole and the four descendant flags to False, then
    ''' re-runs InitializeShareConstant.
    ''' </summary>
    Private Sub ReinitializeVariable()
        Me._runningSum = Me._none
        Me._remain = Me._whole

        Me._flagMaleDescendant = False
        Me._flagFemaleDescendant = False
        Me._flagFemaleAgnates = False
        Me._flagGFatherBrother = False

        InitializeShareConstant()
    End Sub


    ''' <summary>
    ''' Every tooltip handler follows the same steps: it builds a FormToolTip owned by this form,
    ''' sets its text, shows it without blocking, and stores it as _currentChildForm.
    ''' </summary>
    Private Sub btToolTip1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btToolTip1.Click

        Dim strTooltip As String
        strTooltip = "Pilih hasil tampilan sesuai dengan yang diinginkan"
        Dim objFormTooltip As FormToolTip = New FormToolTip(Me)

        objFormTooltip.SET_DATA(strTooltip)
        objFormTooltip.Show()
        Me._currentChildForm = objFormTooltip
    End Sub

    Private Sub btToolTip2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btToolTip2.Click

        Dim strTooltip As String
        strTooltip = "Masing-masing madzhab yang mahsyur memiliki pendapat yang berbeda tentang bagaimana membagi estate. Program ini tidak menggunakan pendapat salah satu madzhab, namun menggunakan rekomendasi yang terdapat pada buku 'Fiqhus Sunnah'. Jika Anda ingin menggunakan pendapat madzab tertentu, klik pilihan yang sesuai di bawah ini"
        Dim objFormTooltip As FormToolTip = New FormToolTip(Me)

        objFormTooltip.SET_DATA(strTooltip)
        objFormTooltip.Show()
        Me._currentChildForm = objFormTooltip

    End Sub

    Private Sub btToolTip3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btToolTip3.Click

        Dim strTooltip As String
        strTooltip = "Ketika harta warisan yang dibagi ke tiap-tiap keturunan yang berhak masih tersisa, umumnya tiap-tiap madzab membagi sisa harta warisan tersebut kepada masing-masing keturunan dengan rasio sesuai dengan bagian mereka. Pembagian sisa harta warisan ini disebut dengan nama Ar-Radd"
        Dim objFormTooltip As FormToolTip = New FormToolTip(Me)

        objFormTooltip.SET_DATA(strTooltip)
        objFormTooltip.Show()
        Me._currentChildForm = objFormTooltip
    End Sub

    Private Sub btToolTip4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btToolTip4.Click

        Dim strTooltip As String
        strTooltip = "Pendapat yang umum tidak mengikutkan Suami/Istri dalam proses pengembalian sisa harta warisan, karena mereka tidak memiliki hubungan darah. Sayyidina Utsman mengikutsertakan Suami/Istri karena mereka dianggap keturunan. Hukum Mesir mengikutsertakan Suami/Istri sebagai bagian dari proses pengembalian jika mereka bukan keturunan tunggal. Memilih pilihan ini berarti Anda mengijinkan pengembalian harta warisan ke Suami/Istri"
        Dim objFormTooltip As FormToolTip = New FormToolTip(Me)

        objFormTooltip.SET_DATA(strTooltip)
        objFormTooltip.Show()
        Me._currentChildForm = objFormTooltip
    End Sub

    Private Sub btToolTip5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btToolTip5.Click

        Dim strTooltip As String
        strTooltip = "Masukkan besar wasiat untuk yang bukan ahli waris. Sebagai contoh 1/6. 1/5 atau 1/4, dan tidak boleh lebih dari 1/3 atau biarkan kosong"
        Dim objFormTooltip As FormToolTip = New FormToolTip(Me)

        objFormTooltip.SET_DATA(strTooltip)
        objFormTooltip.Show()
        Me._currentChildForm = objFormTooltip
    End Sub

    Private Sub btTooltipJumlahHartaWaris_Click(ByVal sender As System.Object, _
                    ByVal e As System.EventArgs) Handles btTooltipJumlahHartaWaris.Click
        Dim strTooltip As String
        strTooltip = "Masukkan jumlah harta waris bruto. Atau biarkan kosong jika ingin melihat hasil dalam bentuk pecahan (Contoh : 1/2,1/3,dst)"
        Dim objFormTooltip As FormToolTip = New FormToolTip(Me)

        objFormTooltip.SET_DATA(strTooltip)
        objFormTooltip.Show()
        Me._currentChildForm = objFormTooltip
    End Sub

    Private Sub btToolTipHutangDanBiayaLain_Click(ByVal sender As System.Object, _
                    ByVal e As System.EventArgs) Handles btToolTipHutangDanBiayaLain.Click

        Dim strTooltip As String
        strTooltip = "Masukkan jumlah hutang dan biaya lain (Biaya pengurusan jenazah hingga pemakamannya. Misalnya meliputi pembelian kain kafan, upah memandikan, upah penggalian tanah, bahkan perawatan selama dia sakit)"
        Dim objFormTooltip As FormToolTip = New FormToolTip(Me)

        objFormTooltip.SET_DATA(strTooltip)
        objFormTooltip.Show()
        Me._currentChildForm = objFormTooltip
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Opens the case master form, which reports its own child forms back through
    ''' SetCurrentChildForm.
    ''' </summary>
    Private Sub UjiKasusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UjiKasusToolStripMenuItem.Click
        Dim objFormMasterUjiKasus As FormMasterUjiKasus = New FormMasterUjiKasus(Me, New FormMasterUjiKasus.AcceptSub(AddressOf SetCurrentChildForm))
        objFormMasterUjiKasus.Show()
        Me._currentChildForm = objFormMasterUjiKasus
    End Sub

    Private Sub SetNudValues()
        ' CInt turns an unset SelectedValue (Nothing) into 0 before it is passed on to
        ' _UCBaganKeturunan.
        Me._UCBaganKeturunan.SetNudValue(CInt(Me.cbbSubCase.SelectedValue))
    End Sub

    ''' <summary>
    ''' The first option enables the two fraction boxes and locks the amount box. The second option
    ''' below does the reverse. Neither handler checks the Checked state.
    ''' </summary>
    Private Sub rbWasiatWaris1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbWasiatWaris1.CheckedChanged
        Me.nudWasiatWaris1.Enabled = True
        Me.nudWasiatWaris2.Enabled = True
        Me.nudJumlahWasiatWaris.ReadOnly = True
    End Sub

    Private Sub rbWasiatWaris2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbWasiatWaris2.CheckedChanged
        Me.nudWasiatWaris1.Enabled = False
        Me.nudWasiatWaris2.Enabled = False
        Me.nudJumlahWasiatWaris.ReadOnly = False
    End Sub

    Private Sub UjiKasusToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim objFormMasterUjiKasus As FormMasterUjiKasus = New FormMasterUjiKasus(Me, New FormMasterUjiKasus.AcceptSub(AddressOf SetCurrentChildForm))
        objFormMasterUjiKasus.Show()

        Me._currentChildForm = objFormMasterUjiKasus
    End Sub

    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Copies the checkbox state into _isAllowRudd, so the flag follows every change of the box.
    ''' </summary>
    Private Sub cbRudd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbRudd.CheckedChanged
        If Me.cbRudd.Checked = True Then
            Me._isAllowRudd = True
        Else
            Me._isAllowRudd = False
        End If
    End Sub


    ''' <summary>
    ''' Copies the checkbox state into _isAllowRuddToSpouses in the same way.
    ''' </summary>
    Private Sub cbRuddToSpouse_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbRuddToSpouse.CheckedChanged
        If Me.cbRuddToSpouse.Checked = True Then
            Me._isAllowRuddToSpouses = True
        Else
            Me._isAllowRuddToSpouses = False
        End If
    End Sub

    Private Sub btToolTipUjiKasus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btToolTipUjiKasus.Click

        Dim strTooltip As String
        strTooltip = "Uji kasus ini telah dipilih dari beberapa kasus sistem waris islam. Pilih uji kasus yang dinginkan"
        Dim objFormTooltip As FormToolTip = New FormToolTip(Me)

        objFormTooltip.SET_DATA(strTooltip)
        objFormTooltip.Show()
        Me._currentChildForm = objFormTooltip
    End Sub

    Private Sub SetAllNudValuesToZero()
        Dim objNud As NumericUpDown = Nothing

        ' The spouse box sits in its group box, not directly in _UCBaganKeturunan, so it is reset
        ' on its own. Setting 0 throws ArgumentOutOfRangeException if a control's Minimum is
        ' above 0.
        For Each objControl As Control In Me._UCBaganKeturunan.Controls
            ' Only direct children of _UCBaganKeturunan are visited. Each box whose value changes
            ' raises its ValueChanged event.
            If TypeOf objControl Is NumericUpDown Then
                objNud = CType(objControl, NumericUpDown)
                objNud.Value = 0
            End If
        Next
        Me._UCBaganKeturunan.nudSuamiAtauIstri.Value = 0

    End Sub

End Class
