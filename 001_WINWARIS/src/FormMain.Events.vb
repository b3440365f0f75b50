' Handles the main form's user events and builds the result grid. The process button and the three
' batch links all run the same sequence: validate input, clear the result tables, reset the
' per-case state, collect input, then call Process. The batch links step through test cases by
' setting combo-box selections. They rely on the selection handlers to refill sub-cases and to
' load each sub-case's mazhab, Radd flags and heir counts. ShowResultTable turns the shared share
' and heir arrays into rows of _dtResultTabel and binds them to a grid on FormResult. Help and
' menu items open child forms, each recorded in _currentChildForm.
Partial Public Class FormMain
    Inherits Form


#Region "Result Form"
    ''' <summary>
    ''' Appends one block of rows to _dtResultTabel for the current case: a blank row, a case
    ''' heading, one row per heir index from 1 upward, and a bequest row. Columns 2 to 7 hold total
    ''' share, share each, total percent, percent each, total amount and amount each. Rows are
    ''' appended, not replaced, so earlier cases stay in the table until a caller clears it. The
    ''' blank and heading rows separate the successive cases that the batch links produce.
    ''' </summary>
    Private Sub ShowResultTable()
        ' Clearing the panel first means the grid created at the end is the only control in it,
        ' even after repeated calls.
        FormResult.pnResultTable.Controls.Clear()

        'Add Blank 2 Row
        Dim R As DataRow = _dtResultTabel.NewRow
        ' Only the first two columns are set on the separator rows; the other columns stay empty.
        R(0) = ""
        R(1) = ""
        _dtResultTabel.Rows.Add(R)

        R = _dtResultTabel.NewRow
        R(0) = "UJI KASUS : " & cbbCase.Text
        ' The sub-case label is written only when a sub-case is shown; otherwise column 1 of the
        ' heading stays empty.
        If cbbSubCase.Text <> "" Then
            R(1) = "SUB UJI KASUS : " & cbbSubCase.Text
        End If
        _dtResultTabel.Rows.Add(R)

        ' Index 0 of the heir and share arrays is skipped, so the arrays are read as 1-based.
        For I As Integer = 1 To _arrayShares.Length - 1
            R = _dtResultTabel.NewRow

            R(0) = _htHeirsName(I) ' heirName
            R(1) = _arrayHeirs(I)  ' heirCount

            Dim HeirShareTotal, HeirShareEach, HeirShareTotalPercent, HeirShareEachPercent As String

            ' A zero heir count fails this test before any 1/count fraction is built, so no
            ' Rational with a zero denominator is made for absent heirs.
            If R(1) > 0 AndAlso _arrayShares(I).Numerator <> 0 Then
                ' A 1/1 share means this heir group takes the whole net estate. With no bequest
                ' amount the text is the literal "Semuanya". With a bequest amount, the net is
                ' re-expressed as a fraction of the gross (net plus bequest), so 900 net and 100
                ' bequest shows net over gross and 90%.
                If _arrayShares(I).Numerator = 1 AndAlso _arrayShares(I).Denominator = 1 Then
                    HeirShareTotal = ""
                    HeirShareEach = ""

                    If _bequestShareAmount = 0 Then
                        HeirShareTotal = "Semuanya"
                    Else
                        HeirShareTotal = ToStrings(Simplify(_shareAmountNetto, _shareAmountNetto + _bequestShareAmount))
                    End If

                    R(2) = HeirShareTotal

                    HeirShareTotalPercent = ""
                    HeirShareEachPercent = ""

                    If _bequestShareAmount = 0 Then
                        HeirShareTotalPercent = "100%"
                    Else
                        ' Percent is net over gross times 100, rounded to 2 places; 600 net and
                        ' 300 bequest gives 66.67%.
                        HeirShareTotalPercent = Math.Round(((_shareAmountNetto / (_shareAmountNetto + _bequestShareAmount)) * 100), 2) & "%"
                    End If

                    ' For a single heir the total and the per-heir values are identical, so the
                    ' amounts are just the net estate.
                    If R(1) = 1 Then
                        R(3) = HeirShareTotal
                        R(4) = HeirShareTotalPercent
                        R(5) = HeirShareTotalPercent
                        R(6) = _shareAmountNetto
                        R(7) = _shareAmountNetto
                    Else
                        ' Per-heir share is the group share times 1/count; with a 1/1 share and 4
                        ' heirs each gets 1/4.
                        Dim HeirShareEachR As New Rational(1, _arrayHeirs(I))

                        HeirShareEachR = Multiply(HeirShareEachR, _arrayShares(I))


                        ' The two modes differ in the base. Without a bequest amount, fractions
                        ' and percents are of the estate as a whole. With one, each heir's amount
                        ' of the net is divided by the gross, so percents include the bequest.
                        If _bequestShareAmount = 0 Then
                            HeirShareEach = HeirShareEachR.Numerator & "/" & HeirShareEachR.Denominator
                            ' This overwrites the 100% set above; for a 1/1 share it should give
                            ' the same value through Multiply.
                            HeirShareTotalPercent = Multiply(_arrayShares(I), 100, True) & "%"
                            HeirShareEachPercent = Multiply(HeirShareEachR, 100, True) & "%"
                        Else
                            HeirShareEach = ToStrings(Simplify(Multiply(HeirShareEachR, _shareAmountNetto, True), _shareAmountNetto + _bequestShareAmount))
                            HeirShareEachPercent = Math.Round((Multiply(HeirShareEachR, _shareAmountNetto, True) / (_shareAmountNetto + _bequestShareAmount)) * 100, 2) & "%"
                        End If

                        R(3) = HeirShareEach
                        R(4) = HeirShareTotalPercent
                        R(5) = HeirShareEachPercent
                        ' The amount columns are always computed against the net estate, whichever
                        ' mode the text columns use.
                        R(6) = Multiply(_arrayShares(I), _shareAmountNetto, True)
                        R(7) = Multiply(HeirShareEachR, _shareAmountNetto, True)
                    End If
                Else
                    ' Ordinary fractional share, such as 2/3 split between 2 heirs, giving 1/3
                    ' each.
                    Dim HeirShareEachR As New Rational(1, _arrayHeirs(I))
                    HeirShareEachR = Multiply(HeirShareEachR, _arrayShares(I))
                    HeirShareTotal = ""
                    HeirShareEach = ""

                    ' Without a bequest amount, the fraction is printed as stored, numerator and
                    ' denominator unsimplified here. With one, the heir's net amount is turned
                    ' into a fraction of the gross.
                    If _bequestShareAmount = 0 Then
                        HeirShareTotal = _arrayShares(I).Numerator & "/" & _arrayShares(I).Denominator
                        HeirShareEach = HeirShareEachR.Numerator & "/" & HeirShareEachR.Denominator
                    Else
                        HeirShareTotal = ToStrings(Simplify(Multiply(_arrayShares(I), _shareAmountNetto, True), _shareAmountNetto + _bequestShareAmount))
                        HeirShareEach = ToStrings(Simplify(Multiply(HeirShareEachR, _shareAmountNetto, True), _shareAmountNetto + _bequestShareAmount))
                    End If

                    R(2) = HeirShareTotal

                    HeirShareTotalPercent = ""
                    HeirShareEachPercent = ""

                    If _bequestShareAmount = 0 Then
                        HeirShareTotalPercent = Multiply(_arrayShares(I), 100, True) & "%"
                        HeirShareEachPercent = Multiply(HeirShareEachR, 100, True) & "%"
                    Else
                        ' Same rounding as above: an amount of 100 against 600 net and 300 bequest
                        ' gives 11.11%.
                        HeirShareTotalPercent = Math.Round((Multiply(_arrayShares(I), _shareAmountNetto, True) / (_shareAmountNetto + _bequestShareAmount)) * 100, 2) & "%"
                        HeirShareEachPercent = Math.Round((Multiply(HeirShareEachR, _shareAmountNetto, True) / (_shareAmountNetto + _bequestShareAmount)) * 100, 2) & "%"
                    End If


                    ' For one heir, column 3 repeats the total text, while column 5 still uses the
                    ' per-heir percent computed from share times 1/1.
                    If R(1) = 1 Then
                        R(3) = HeirShareTotal
                        R(4) = HeirShareTotalPercent
                        R(5) = HeirShareEachPercent
                        R(6) = Multiply(_arrayShares(I), _shareAmountNetto, True)
                        R(7) = Multiply(_arrayShares(I), _shareAmountNetto, True)
                    Else
                        R(3) = HeirShareEach
                        R(4) = HeirShareTotalPercent
                        R(5) = HeirShareEachPercent
                        R(6) = Multiply(_arrayShares(I), _shareAmountNetto, True)
                        R(7) = Multiply(HeirShareEachR, _shareAmountNetto, True)
                    End If
                End If
            Else
                ' Heirs with no count or a zero share still get a row, filled with "Tidak Ada" and
                ' zero values so the table lists every index.
                R(2) = "Tidak Ada"
                R(3) = "Tidak Ada"
                R(4) = "0%"
                R(5) = "0%"
                R(6) = "0"
                R(7) = "0"
            End If


            _dtResultTabel.Rows.Add(R)
        Next

        ' The bequest row comes from one of two inputs: a fraction (_bequestShare) when no bequest
        ' amount is set, or an absolute amount otherwise.
        R = _dtResultTabel.NewRow

        If _bequestShareAmount = 0 Then
            ' A zero fraction shows "Tidak Ada" with a count of 0. The percent columns below are
            ' still filled from the zero fraction.
            If IsZero(_bequestShare) = True Then
                R(0) = "Wasiat ke bukan ahli waris"
                R(1) = 0
                R(2) = "Tidak Ada"
                R(3) = "Tidak Ada"
                R(6) = 0
                R(7) = 0
            Else
                R(0) = "Wasiat ke bukan ahli waris"
                R(1) = 1
                R(2) = ToStrings(_bequestShare)
                R(3) = ToStrings(_bequestShare)
                ' The fraction mode values the bequest as the fraction times the net estate.
                R(6) = Multiply(_bequestShare, _shareAmountNetto, True)
                R(7) = Multiply(_bequestShare, _shareAmountNetto, True)
            End If
            R(4) = Multiply(_bequestShare, 100, True) & "%"
            R(5) = Multiply(_bequestShare, 100, True) & "%"
        Else
            ' In amount mode the bequest fraction is amount over gross.
            Dim _bequestShareR As Rational = Simplify(_bequestShareAmount, _shareAmountNetto + _bequestShareAmount)
            Dim HeirShareTotal As String = ""

            ' Only the share text is capped at "1/3". The percent and amount columns use the raw
            ' amount, so 400 against 600 net shows "1/3" but 40%.
            If IsGreater(_bequestShareR, New Rational(1, 3)) Then
                HeirShareTotal = "1/3"
            Else
                HeirShareTotal = ToStrings(_bequestShareR)
            End If

            Dim HeirShareTotalPercent As String = Math.Round(((_bequestShareAmount) / (_shareAmountNetto + _bequestShareAmount)) * 100, 2) & "%"

            R(0) = "Wasiat ke bukan ahli waris"
            R(1) = 1
            R(2) = HeirShareTotal
            R(3) = HeirShareTotal
            R(4) = HeirShareTotalPercent
            R(5) = HeirShareTotalPercent
            R(6) = _bequestShareAmount
            R(7) = _bequestShareAmount
        End If

        _dtResultTabel.Rows.Add(R)

        ' A fresh read-only grid is created on each call and parented to the just-cleared panel.
        ' It fills the panel and sizes columns to their contents.
        Dim DGV1 As New DataGridView
        With DGV1
            .Parent = FormResult.pnResultTable
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .ReadOnly = True
            .Dock = DockStyle.Fill
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllHeaders

            ' Binding to the shared table means the grid shows every row accumulated so far, not
            ' only this call's block.
            .DataSource = _dtResultTabel
            .Refresh()
        End With
    End Sub

#End Region

#Region "Utility"

    ''' <summary>
    ''' Resets the state that Process accumulates: the running sum starts at _none and the remainder
    ''' at _whole. The descendant and agnate flags are cleared and the share constants are rebuilt.
    ''' Every processing entry point calls this before CollectingInput, so one case's flags and
    ''' totals never leak into the next.
    ''' </summary>
    Private Sub ReinitializeVariable()
        Me._runningSum = _none
        Me._remain = _whole

        Me._flagMaleDescendant = False
        Me._flagFemaleDescendant = False
        Me._flagFemaleAgnates = False
        Me._flagGFatherBrother = False

        InitializeShareConstant()
    End Sub

#End Region

#Region "Form Control Event"

    ''' <summary>
    ''' Each help button opens a non-modal FormToolTip, owned by this form, showing a fixed
    ''' explanation. The last one opened is kept in _currentChildForm.
    ''' </summary>
    Private Sub btToolTip1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btToolTip1.Click
        Dim FT As New FormToolTip(Me)
        FT.SET_DATA("Pilih hasil tampilan sesuai dengan yang diinginkan")
        FT.Show()

        _currentChildForm = FT
    End Sub

    Private Sub btToolTip2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btToolTip2.Click
        Dim FT As New FormToolTip(Me)
        FT.SET_DATA("Masing-masing madzhab yang mahsyur memiliki pendapat yang berbeda tentang bagaimana membagi estate. Program ini tidak menggunakan pendapat salah satu madzhab, namun menggunakan rekomendasi yang terdapat pada buku 'Fiqhus Sunnah'. Jika Anda ingin menggunakan pendapat madzab tertentu, klik pilihan yang sesuai di bawah ini")
        FT.Show()

        _currentChildForm = FT
    End Sub

    Private Sub btToolTip3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btToolTip3.Click
        Dim FT As New FormToolTip(Me)
        FT.SET_DATA("Ketika harta warisan yang dibagi ke tiap-tiap keturunan yang berhak masih tersisa, umumnya tiap-tiap madzab membagi sisa harta warisan tersebut kepada masing-masing keturunan dengan rasio sesuai dengan bagian mereka. Pembagian sisa harta warisan ini disebut dengan nama Ar-Radd")
        FT.Show()

        _currentChildForm = FT
    End Sub

    Private Sub btToolTip4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btToolTip4.Click
        Dim FT As New FormToolTip(Me)
        FT.SET_DATA("Pendapat yang umum tidak mengikutkan Suami/Istri dalam proses pengembalian sisa harta warisan, karena mereka tidak memiliki hubungan darah. Sayyidina Utsman mengikutsertakan Suami/Istri karena mereka dianggap keturunan. Hukum Mesir mengikutsertakan Suami/Istri sebagai bagian dari proses pengembalian jika mereka bukan keturunan tunggal. Memilih pilihan ini berarti Anda mengijinkan pengembalian harta warisan ke Suami/Istri")
        FT.Show()

        _currentChildForm = FT
    End Sub

    Private Sub btToolTip5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btToolTip5.Click
        Dim FT As New FormToolTip(Me)
        FT.SET_DATA("Masukkan besar wasiat untuk yang bukan ahli waris. Sebagai contoh 1/6. 1/5 atau 1/4, dan tidak boleh lebih dari 1/3 atau biarkan kosong")
        FT.Show()

        _currentChildForm = FT
    End Sub

    Private Sub btTooltipJumlahHartaWaris_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btTooltipJumlahHartaWaris.Click
        Dim FT As New FormToolTip(Me)
        FT.SET_DATA("Masukkan jumlah harta waris bruto. Atau biarkan kosong jika ingin melihat hasil dalam bentuk pecahan (Contoh : 1/2,1/3,dst)")
        FT.Show()

        _currentChildForm = FT
    End Sub

    Private Sub btToolTipHutangDanBiayaLain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btToolTipHutangDanBiayaLain.Click
        Dim FT As New FormToolTip(Me)
        FT.SET_DATA("Masukkan jumlah hutang dan biaya lain (Biaya pengurusan jenazah hingga pemakamannya. Misalnya meliputi pembelian kain kafan, upah memandikan, upah penggalian tanah, bahkan perawatan selama dia sakit)")
        FT.Show()

        _currentChildForm = FT
    End Sub

    ''' <summary>
    ''' Ends the whole application, not just this form.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Application.Exit()
    End Sub

    Private Sub UjiKasusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UjiKasusToolStripMenuItem.Click
        ' The test-case editor gets a delegate to SetCurrentChildForm as well as the owner.
        Dim frmM As New FormMasterUjiKasus(Me, AddressOf SetCurrentChildForm)
        frmM.Show()

        _currentChildForm = frmM
    End Sub

    Private Sub SetNudValues()
        ' The selected sub-case id is handed to the user control, which sets the heir counts from
        ' it.
        _UCBaganKeturunan.SetNudValue(CInt(cbbSubCase.SelectedValue))
    End Sub

    Private Sub rbWasiatWaris1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbWasiatWaris1.CheckedChanged
        ' The fraction inputs and the amount box are mutually exclusive. These handlers set state
        ' without checking Checked, so they run both when their button is checked and when it is
        ' unchecked.
        nudWasiatWaris1.Enabled = True
        nudWasiatWaris2.Enabled = True
        nudJumlahWasiatWaris.ReadOnly = True
    End Sub

    Private Sub rbWasiatWaris2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbWasiatWaris2.CheckedChanged
        nudWasiatWaris1.Enabled = False
        nudWasiatWaris2.Enabled = False
        nudJumlahWasiatWaris.ReadOnly = False
    End Sub

    Private Sub UjiKasusToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frmM As New FormMasterUjiKasus(Me, AddressOf SetCurrentChildForm)
        frmM.Show()

        _currentChildForm = frmM
    End Sub

    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Application.Exit()
    End Sub

    Private Sub cbRudd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbRudd.CheckedChanged
        ' Mirrors the checkbox into the flag that the calculation reads. Programmatic changes,
        ' from the mazhab handler or Load_OtherSetting, reach the flag through this handler too.
        If cbRudd.Checked = True Then
            _isAllowRudd = True
        Else
            _isAllowRudd = False
        End If
    End Sub

    Private Sub cbRuddToSpouse_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbRuddToSpouse.CheckedChanged
        If cbRuddToSpouse.Checked = True Then
            _isAllowRuddToSpouses = True
        Else
            _isAllowRuddToSpouses = False
        End If
    End Sub

    Private Sub btToolTipUjiKasus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btToolTipUjiKasus.Click
        Dim FT As New FormToolTip(Me)
        FT.SET_DATA("Uji kasus ini telah dipilih dari beberapa kasus sistem waris islam. Pilih uji kasus yang dinginkan")
        FT.Show()

        _currentChildForm = FT
    End Sub

    ''' <summary>
    ''' The spouse box sits in its group box, not directly in _UCBaganKeturunan, so it is reset on
    ''' its own.
    ''' </summary>
    Private Sub SetAllNudValuesToZero()
        ' The assignment of a Control to a NumericUpDown relies on implicit narrowing, which works
        ' only because the type check guards it.
        Dim nud As NumericUpDown = Nothing

        For Each C As Control In _UCBaganKeturunan.Controls
            If TypeOf (C) Is NumericUpDown Then
                nud = C
                nud.Value = 0
            End If
        Next
        _UCBaganKeturunan.nudSuamiAtauIstri.Value = 0
    End Sub

    Private Sub Load_OtherSetting(ByVal SubCaseID As Integer)
        ' Three separate scalar queries fetch the sub-case's mazhab and Radd flags, with the id
        ' concatenated into each query.
        Dim MazhabID As Integer = CCommand.ExecScalar(0, "SELECT MazhabID FROM SubCase WHERE SubCaseID=" & SubCaseID, "")
        ' Changing the mazhab fires cbbMazhab_SelectedIndexChanged, which applies that mazhab's
        ' default Radd checkboxes. The stored flags are set afterward, so they win; reordering
        ' these steps would let the defaults overwrite the sub-case settings.
        cbbMazhab.SelectedValue = MazhabID

        ' The scalar result is converted to Boolean implicitly.
        Dim BFlag As Boolean = CCommand.ExecScalar(0, "SELECT IsAllowRudd FROM SubCase WHERE SubCaseID=" & SubCaseID, "")
        If BFlag = True Then
            cbRudd.Checked = True
        Else
            cbRudd.Checked = False
        End If

        BFlag = CCommand.ExecScalar(0, "SELECT IsAllowRuddToSpouse FROM SubCase WHERE SubCaseID=" & SubCaseID, "")
        If BFlag Then
            cbRuddToSpouse.Checked = True
        Else
            cbRuddToSpouse.Checked = False
        End If
    End Sub

    Private Sub cbbCase_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbCase.SelectedIndexChanged
        ' Selection changes raised while the form is still loading and binding its lists are
        ' ignored.
        If _isFormAlreadyLoad = False Then
            Exit Sub
        End If

        If cbbCase.Items.Count > 0 Then
            ' Index 0 is the entry with no test case: sub-cases are emptied and hidden, inputs are
            ' zeroed and Radd goes back to its default (on, not to spouses).
            If cbbCase.SelectedIndex <> 0 Then
                ' Both branches refill the sub-case list for the selected case; only index 0 also
                ' resets the inputs.
                Fill_cbbSubCase(CInt(cbbCase.SelectedValue))
            Else
                Fill_cbbSubCase(CInt(cbbCase.SelectedValue))
                SetAllNudValuesToZero()
                cbRudd.Checked = True
                cbRuddToSpouse.Checked = False
            End If
        Else
            ' With no cases, the sub-case list is unbound so it shows nothing stale.
            cbbSubCase.DataSource = Nothing
        End If
    End Sub

    Private Sub cbbSubCase_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbSubCase.SelectedIndexChanged
        If _isFormAlreadyLoad = True Then
            ' The stored settings load before the heir counts; both depend on a valid
            ' SelectedValue in the sub-case list.
            Load_OtherSetting(CInt(cbbSubCase.SelectedValue))
            SetNudValues()
        End If
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frm As New FormAboutMe(Me)
        frm.Show()

        _currentChildForm = frm
    End Sub


    Private Sub HowDoIToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The document path is built from the current working directory and opened through its
        ' shell association.
        Diagnostics.Process.Start(IO.Directory.GetCurrentDirectory() & "\Tentang Faraidh.doc")
    End Sub

    Private Sub TentangAplikasiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Diagnostics.Process.Start(IO.Directory.GetCurrentDirectory() & "\Tentang Aplikasi FAS.doc")
    End Sub

    Private Sub btExcelText_Click()
        Dim res() As String
        ' The result text becomes a one-column table with one row per CRLF-separated line,
        ' including any empty last line.
        res = Split(_ResultText, vbCrLf)
        Dim dt As New DataTable
        dt.Columns.Add("")
        Dim R As DataRow = Nothing

        For I As Integer = 0 To res.Length - 1
            R = dt.NewRow
            R(0) = res(I)

            dt.Rows.Add(R)
        Next


        ' The same export call is used for the text table here and for _dtResultTabel below.
        CExcel.DataTableToExcel(dt, "$Sheet1", "", 0, "")
    End Sub

    Private Sub btExcelTable_Click()
        CExcel.DataTableToExcel(_dtResultTabel, "$Sheet1", "", 0, "")
    End Sub



    Private Sub btProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btProcess.Click
        ' Invalid input stops processing before any table is cleared, so the previous results stay
        ' visible.
        If ValidateInput() = False Then
            Exit Sub
        End If

        _dtResultText.Rows.Clear()
        _dtResultTabel.Rows.Clear()
        _dtResultGraphic.Rows.Clear()

        ' The reset must come before CollectingInput, which fills the state for this run.
        ReinitializeVariable()

        CollectingInput()
        Process()
    End Sub

    Private Sub LLProcess1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LLProcess1.LinkClicked
        If ValidateInput() = False Then
            Exit Sub
        End If

        _dtResultText.Rows.Clear()
        _dtResultTabel.Rows.Clear()
        _dtResultGraphic.Rows.Clear()

        ' Starts at 1 to skip the no-case entry at index 0. The tables are cleared once before the
        ' loop, so every case's results accumulate. ValidateInput runs only once, on the inputs
        ' shown before the loop.
        For I As Integer = 1 To cbbCase.Items.Count - 1
            ' Setting the index fires cbbCase_SelectedIndexChanged, which refills the sub-cases;
            ' the sub-case handler then loads that case's settings and heir counts before
            ' CollectingInput reads them.
            cbbCase.SelectedIndex = I

            ReinitializeVariable()

            CollectingInput()
            Process()
        Next

    End Sub

    Private Sub LLProcess2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LLProcess2.LinkClicked
        If ValidateInput() = False Then
            Exit Sub
        End If

        _dtResultText.Rows.Clear()
        _dtResultTabel.Rows.Clear()
        _dtResultGraphic.Rows.Clear()

        Dim R As New Random()

        For I As Integer = 1 To cbbCase.Items.Count - 1
            cbbCase.SelectedIndex = I
            ' A random sub-case is picked only when the sub-case list is visible. Next's upper
            ' bound is exclusive, so the index stays within the list.
            If cbbSubCase.Visible = True Then
                cbbSubCase.SelectedIndex = R.Next(0, cbbSubCase.Items.Count)
            End If

            ReinitializeVariable()

            CollectingInput()
            Process()
        Next
    End Sub

    Private Sub LLProcess3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LLProcess3.LinkClicked
        If ValidateInput() = False Then
            Exit Sub
        End If

        _dtResultText.Rows.Clear()
        _dtResultTabel.Rows.Clear()
        _dtResultGraphic.Rows.Clear()

        Dim R As New Random()

        For I As Integer = 1 To cbbCase.Items.Count - 1
            cbbCase.SelectedIndex = I
            ' Covers every sub-case of every case. Each selection fires
            ' cbbSubCase_SelectedIndexChanged to load its settings before the state is reset and
            ' processed.
            For J As Integer = 0 To cbbSubCase.Items.Count - 1
                cbbSubCase.SelectedIndex = J

                ReinitializeVariable()

                CollectingInput()
                Process()
            Next
        Next
    End Sub
#End Region

#Region "Mazhab List Selection Event"
    Private Sub cbbMazhab_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbMazhab.SelectedIndexChanged
        ' The mazhab name text drives the default Radd choices; names not listed leave both
        ' checkboxes unchanged.
        Me._strMazhab = cbbMazhab.Text

        Select Case _strMazhab
            Case "Tanpa Mazhab"
                cbRudd.Checked = True
                cbRuddToSpouse.Checked = False

            Case "Hanafi"
                cbRudd.Checked = True
                cbRuddToSpouse.Checked = False

            Case "Maliki"
                cbRudd.Checked = False
                cbRuddToSpouse.Checked = False

            ' For this entry only the spouse option is cleared; cbRudd keeps its current state.
            Case "Syafii"
                cbRuddToSpouse.Checked = False

            Case "Hambali"
                cbRudd.Checked = True
                cbRuddToSpouse.Checked = False

            Case "Hukum Mesir"
                cbRudd.Checked = True
                cbRuddToSpouse.Checked = False

        End Select
    End Sub
#End Region

#Region "Set Parameter Event"

#Region "Jumlah Harta Waris"
    Private Sub nudJumlahHartaWaris_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudJumlahHartaWaris.Enter
        ' The thousands separator is hidden while the box has focus and restored when focus
        ' leaves; the same pattern is used for the debt and bequest boxes.
        nudJumlahHartaWaris.ThousandsSeparator = False
    End Sub

    Private Sub nudJumlahHartaWaris_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudJumlahHartaWaris.Leave
        nudJumlahHartaWaris.ThousandsSeparator = True
    End Sub

    Private Sub nudJumlahHartaWaris_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudJumlahHartaWaris.ValueChanged
        Me.label0.Text = "Jumlah harta waris bersih = "
        ' Net estate is gross minus debts, recomputed when either box changes so the label follows
        ' both. The difference is not clamped, so debts larger than the gross show a negative
        ' value.
        Me.lbJumlahHartaWarisBersih.Text = FormatNoPrefix(nudJumlahHartaWaris.Value - nudJumlahHutangPewaris.Value)
    End Sub
#End Region

#Region "Hutang dan Biaya Lain"
    Private Sub nudJumlahHutangPewaris_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudJumlahHutangPewaris.Enter
        nudJumlahHutangPewaris.ThousandsSeparator = False
    End Sub

    Private Sub nudJumlahHutangPewaris_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudJumlahHutangPewaris.Leave
        nudJumlahHutangPewaris.ThousandsSeparator = True
    End Sub

    Private Sub nudJumlahHutangPewaris_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudJumlahHutangPewaris.ValueChanged
        Me.label0.Text = "Jumlah harta waris bersih = "
        Me.lbJumlahHartaWarisBersih.Text = FormatNoPrefix(nudJumlahHartaWaris.Value - nudJumlahHutangPewaris.Value)
    End Sub
#End Region

#End Region

    Private Sub tsbMasterUjiKasus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbMasterUjiKasus.Click
        Dim frmM As New FormMasterUjiKasus(Me, AddressOf SetCurrentChildForm)
        frmM.Show()

        _currentChildForm = frmM
    End Sub

    Private Sub TentangFaraidhToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TentangFaraidhToolStripMenuItem.Click
        Try
            ' The help file name is relative, so it resolves against the current working
            ' directory. Any failure to start it shows the reinstall message instead of an
            ' exception.
            Diagnostics.Process.Start("Tentang Sistem Waris Islam (Faraidh).chm")
        Catch ex As Exception
            MsgBox("File rusak atau hilang!. Install kembali aplikasi ini", MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub TentangAplikasiFASToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TentangAplikasiFASToolStripMenuItem.Click
        Try
            Diagnostics.Process.Start("Faraidh Application System (FAS) Help.chm")
        Catch ex As Exception
            MsgBox("File rusak atau hilang!. Install kembali aplikasi ini", MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub TentangPembuatToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TentangPembuatToolStripMenuItem.Click
        Dim frm As New FormAboutMe(Me)
        frm.Show()

        _currentChildForm = frm
    End Sub

    Private Sub nudJumlahWasiatWaris_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudJumlahWasiatWaris.Enter
        nudJumlahWasiatWaris.ThousandsSeparator = False
    End Sub

    Private Sub nudJumlahWasiatWaris_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudJumlahWasiatWaris.Leave
        nudJumlahWasiatWaris.ThousandsSeparator = True
    End Sub

    Private Sub UcapanTerimaKasihToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UcapanTerimaKasihToolStripMenuItem.Click
        ' Unlike the other child forms, this one is created without an owner.
        Dim frm As New FormAboutThanks
        frm.Show()

        _currentChildForm = frm
    End Sub

    Private Sub btToolTip1_MouseHover(ByVal sender As System.Object, ByVal e As EventArgs) Handles btToolTip1.MouseHover
        ' The same hint text is attached to whichever help button the pointer hovers over, each
        ' time it hovers.
        ToolTip1.SetToolTip(DirectCast(sender, Control), "Klik tombol ini untuk melihat bantuan keterangan mengenai hal disampingnya")
    End Sub

    Private Sub btToolTip2_MouseHover(ByVal sender As System.Object, ByVal e As EventArgs) Handles btToolTip2.MouseHover
        ToolTip1.SetToolTip(DirectCast(sender, Control), "Klik tombol ini untuk melihat bantuan keterangan mengenai hal disampingnya")
    End Sub

    Private Sub btToolTipUjiKasus_MouseHover(ByVal sender As System.Object, ByVal e As EventArgs) Handles btToolTipUjiKasus.MouseHover
        ToolTip1.SetToolTip(DirectCast(sender, Control), "Klik tombol ini untuk melihat bantuan keterangan mengenai hal disampingnya")
    End Sub

    Private Sub btToolTip3_MouseHover(ByVal sender As System.Object, ByVal e As EventArgs) Handles btToolTip3.MouseHover
        ToolTip1.SetToolTip(DirectCast(sender, Control), "Klik tombol ini untuk melihat bantuan keterangan mengenai hal disampingnya")
    End Sub

    Private Sub btToolTip4_MouseHover(ByVal sender As System.Object, ByVal e As EventArgs) Handles btToolTip4.MouseHover
        ToolTip1.SetToolTip(DirectCast(sender, Control), "Klik tombol ini untuk melihat bantuan keterangan mengenai hal disampingnya")
    End Sub

End Class
