' Event handlers for the main calculation form. Choosing a case refills the sub-case list.
' Choosing a sub-case reads its mazhab and Ar-Rad flags from the SubCase table and then sets the
' heir counts. Every process action runs the same steps: ValidateInput, clear the three result
' tables, then ReinitializeVariable, CollectingInput and Process, in that order. The link-label
' variants repeat those steps over every case, and sometimes over sub-cases, adding to the same
' tables. _isFormAlreadyLoad gates the combo handlers, and each opened child form is remembered in
' _currentChildForm.
Imports System.IO
Partial Public Class FormMain
    Inherits Form

#Region "OtherSetting Load"
    ''' <summary>
    ''' Runs three separate scalar queries against SubCase, each built by joining SubCaseID into the
    ''' SQL text. Setting cbbMazhab.SelectedValue can raise cbbMazhab_SelectedIndexChanged, which
    ''' resets both rudd checkboxes to that mazhab's defaults. That is why the stored flags are read
    ''' and applied afterwards: swapping the order would let the defaults overwrite the saved
    ''' sub-case values.
    ''' </summary>
    Private Sub Load_OtherSetting(ByVal SubCaseID As Integer)
        'Load current OtherSetting

        Dim mazhabID As Integer = CCommand.ExecScalar(0, "SELECT MazhabID FROM SubCase WHERE SubCaseID=" & SubCaseID, "")
        cbbMazhab.SelectedValue = mazhabID

        ' Finds the radio button whose Tag equals the mazhab ID and checks it, stopping at the
        ' first match. If no Tag matches, whichever radio was checked before stays checked.
        Dim rbMazhab As RadioButton = Nothing
        For Each ctrl As Control In gbMazhab.Controls
            If TypeOf ctrl Is RadioButton Then
                rbMazhab = CType(ctrl, RadioButton)
                If rbMazhab.Tag = mazhabID Then
                    rbMazhab.Checked = True
                    Exit For
                End If
            End If
        Next

        ' The stored flag is converted to Boolean and copied to the checkbox; for example, a
        ' stored True checks cbRudd and a stored False clears it.
        If CType(CCommand.ExecScalar(0, "SELECT IsAllowRudd FROM SubCase WHERE SubCaseID=" & SubCaseID, ""), Boolean) = True Then
            cbRudd.Checked = True
        Else
            cbRudd.Checked = False
        End If


        If CType(CCommand.ExecScalar(0, "SELECT IsAllowRuddToSpouse FROM SubCase WHERE SubCaseID=" & SubCaseID, ""), Boolean) = True Then
            cbRuddToSpouse.Checked = True
        Else
            cbRuddToSpouse.Checked = False
        End If


    End Sub
#End Region

    ''' <summary>
    ''' Does nothing until _isFormAlreadyLoad is set, so binding the combo during form load does not
    ''' refill the sub-cases. Both branches call Fill_cbbSubCase; only index 0 also resets the
    ''' inputs.
    ''' </summary>
    Private Sub cbbCase_SelectedIndexChanged(ByVal sender As Object, _
                                             ByVal e As EventArgs) Handles cbbCase.SelectedIndexChanged
        If Not _isFormAlreadyLoad Then
            Return
        End If

        If cbbCase.Items.Count > 0 Then
            ' Index 0 means no case is chosen. The sub-case list is emptied and hidden, every count
            ' is reset to zero and Ar-Rad returns to its defaults: rudd on, rudd to spouse off.
            If cbbCase.SelectedIndex <> 0 Then
                Fill_cbbSubCase(CType(cbbCase.SelectedValue, Integer))
            Else
                Fill_cbbSubCase(CType(cbbCase.SelectedValue, Integer))

                ' Panel2 is disabled only for the length of the reset and is enabled again
                ' straight after.
                SplitContainer1.Panel2.Enabled = False
                SetAllNudValuesToZero()
                SplitContainer1.Panel2.Enabled = True


                cbRudd.Checked = True
                cbRuddToSpouse.Checked = False

            End If


        Else
            ' With no cases loaded, the sub-case combo loses its binding entirely.
            cbbSubCase.DataSource = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Like the case handler, this is ignored until the form has loaded. The saved settings are
    ''' loaded before SetNudValues, and Panel2 stays disabled while both steps run.
    ''' </summary>
    Private Sub cbbSubCase_SelectedIndexChanged(ByVal sender As Object, _
                                                ByVal e As EventArgs) Handles cbbSubCase.SelectedIndexChanged
        If _isFormAlreadyLoad Then


            SplitContainer1.Panel2.Enabled = False

            Load_OtherSetting(CType(cbbSubCase.SelectedValue, Integer))

            SetNudValues()
            SplitContainer1.Panel2.Enabled = True
        End If
    End Sub


#Region "About and Help"
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As Object, _
                                             ByVal e As EventArgs)
        ' The About form opens modelessly and becomes the current child form; the same three lines
        ' appear in the other About handlers.
        Dim child As New FormAboutMe(Me)

        child.Show()
        _currentChildForm = child
    End Sub

    Private Sub HowDoIToolStripMenuItem_Click(ByVal sender As Object, _
                                              ByVal e As EventArgs)
        ' The document path is built from the process's current directory at click time, not
        ' necessarily the folder the program was started from. Process.Start opens it with
        ' whatever application is associated with .doc files.
        System.Diagnostics.Process.Start(IO.Directory.GetCurrentDirectory() _
             & "\Tentang Faraidh.doc")
    End Sub

    Private Sub TentangAplikasiToolStripMenuItem_Click(ByVal sender As Object, _
                                                       ByVal e As EventArgs)
        System.Diagnostics.Process.Start(IO.Directory.GetCurrentDirectory() _
            & "\Tentang Aplikasi FAS.doc")
    End Sub
#End Region


#Region "Uji Kasus"
    Private Sub btExcelText_Click(ByVal sender As Object, _
                                  ByVal e As EventArgs) Handles btExcelText.Click
        ' Splits the result text on CrLf into a one-column table with one row per line. For
        ' example, "A" & CrLf & "B" gives two rows, and a trailing CrLf adds a final empty row.
        Dim strArray() As String = Split(_ResultText, ControlChars.CrLf)
        Dim dt As New DataTable
        dt.Columns.Add("")

        Dim dr As DataRow = Nothing
        For i As Integer = 0 To strArray.Length - 1
            dr = dt.NewRow

            dr.Item(0) = strArray(i)

            dt.Rows.Add(dr)
        Next


        CExcel.DataTableToExcel(dt, "$Sheet1", "", 0, "")
    End Sub

    ''' <summary>
    ''' Exports the result table exactly as the last run left it, so it holds whatever rows the most
    ''' recent process action accumulated.
    ''' </summary>
    Private Sub btExcelTable_Click(ByVal sender As Object, _
                                   ByVal e As EventArgs) Handles btExcelTable.Click
        CExcel.DataTableToExcel(_dtResultTabel, "$Sheet1", _
                         "", 0, "")

    End Sub

    ''' <summary>
    ''' Validation is the only gate; if it fails, the previous results stay untouched. The three
    ''' tables are cleared here, before the three steps run, so this run's rows are not mixed with
    ''' earlier ones. Unlike the batch handlers below, this one does not clear pnResultGrafik.
    ''' </summary>
    Private Sub btProcess_Click(ByVal sender As Object, _
                                ByVal e As EventArgs) Handles btProcess.Click


        If ValidateInput() = False Then Return

        _dtResultText.Rows.Clear()
        _dtResultTabel.Rows.Clear()
        _dtResultGraphic.Rows.Clear()


#Region "Reinilize Variable"

        'Reinilialisasi Variable
        ReinitializeVariable()

#End Region


#Region "Input Processing"

        'Mengumpulkan input
        CollectingInput()
#End Region


#Region "Proses"
        'Melakukan Proses input
        Process()

#End Region


    End Sub

    ''' <summary>
    ''' Runs every case from index 1 onward, skipping the "no case" entry at index 0. Setting
    ''' SelectedIndex raises cbbCase_SelectedIndexChanged, which refills the sub-case list before
    ''' the inputs are collected. The tables are cleared once before the loop, so every case's
    ''' results pile up together. With only one item in cbbCase, the loop body never runs.
    ''' </summary>
    Private Sub LLProcess1_LinkClicked(ByVal sender As Object, _
                                       ByVal e As LinkLabelLinkClickedEventArgs) Handles LLProcess1.LinkClicked


        If ValidateInput() = False Then Return


        pnResultGrafik.Controls.Clear()


        _dtResultText.Rows.Clear()
        _dtResultTabel.Rows.Clear()
        _dtResultGraphic.Rows.Clear()

        For i As Integer = 1 To cbbCase.Items.Count - 1
            cbbCase.SelectedIndex = i

#Region "Reinilize Variable"

            'Reinilialisasi Variable
            ReinitializeVariable()

#End Region


#Region "Input Processing"

            'Mengumpulkan input
            CollectingInput()
#End Region


#Region "Proses"
            'Melakukan Proses input
            Process()

#End Region

        Next
    End Sub

    ''' <summary>
    ''' Same as the previous batch, but when the sub-case combo is visible a sub-case is picked at
    ''' random for each case. random.Next(n) returns 0 to n-1, so with three sub-cases the index is
    ''' 0, 1 or 2. The single Random instance is created before the loop, so successive picks come
    ''' from one sequence.
    ''' </summary>
    Private Sub LLProcess2_LinkClicked(ByVal sender As Object, _
                                       ByVal e As LinkLabelLinkClickedEventArgs) Handles LLProcess2.LinkClicked

        If ValidateInput() = False Then Return

        pnResultGrafik.Controls.Clear()


        _dtResultText.Rows.Clear()
        _dtResultTabel.Rows.Clear()
        _dtResultGraphic.Rows.Clear()

        Dim random As New Random

        For i As Integer = 1 To cbbCase.Items.Count - 1
            cbbCase.SelectedIndex = i

            If cbbSubCase.Visible = True Then
                cbbSubCase.SelectedIndex = random.Next(cbbSubCase.Items.Count)
            End If

#Region "Reinilize Variable"

            'Reinilialisasi Variable
            ReinitializeVariable()

#End Region


#Region "Input Processing"

            'Mengumpulkan input
            CollectingInput()
#End Region


#Region "Proses"
            'Melakukan Proses input
            Process()

#End Region

        Next
    End Sub

    ''' <summary>
    ''' Runs every sub-case of every case, so the number of runs is the sum of the sub-case counts.
    ''' A case whose sub-case list is empty contributes no run at all.
    ''' </summary>
    Private Sub LLProcess3_LinkClicked(ByVal sender As Object, _
                                       ByVal e As LinkLabelLinkClickedEventArgs) Handles LLProcess3.LinkClicked
        If ValidateInput() = False Then Return

        pnResultGrafik.Controls.Clear()


        _dtResultText.Rows.Clear()
        _dtResultTabel.Rows.Clear()
        _dtResultGraphic.Rows.Clear()

        Dim random As New Random

        For i As Integer = 1 To cbbCase.Items.Count - 1
            cbbCase.SelectedIndex = i

            For ii As Integer = 0 To cbbSubCase.Items.Count - 1
                cbbSubCase.SelectedIndex = ii

#Region "Reinilize Variable"

                'Reinilialisasi Variable
                ReinitializeVariable()

#End Region


#Region "Input Processing"

                'Mengumpulkan input
                CollectingInput()
#End Region


#Region "Proses"
                'Melakukan Proses input
                Process()

#End Region
            Next
        Next
    End Sub

#End Region

#Region "Control Mazhab"
    ''' <summary>
    ''' The selected mazhab's display text is cached in _strMazhab and matched exactly against the
    ''' names below. All six branches clear rudd to spouse. Maliki is the only one that clears rudd,
    ''' and Syafii leaves rudd as it was. Any text that matches none of the names changes neither
    ''' checkbox.
    ''' </summary>
    Private Sub cbbMazhab_SelectedIndexChanged(ByVal sender As Object, _
                                               ByVal e As EventArgs) Handles cbbMazhab.SelectedIndexChanged
        _strMazhab = cbbMazhab.Text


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

#Region "Process Control"


#Region "HartaWaris Control"
    ''' <summary>
    ''' The thousands separator is off while the box has focus and back on when it loses focus.
    ''' Digits therefore show ungrouped while being edited and grouped otherwise. The same pattern
    ''' is used for the debt and bequest boxes.
    ''' </summary>
    Private Sub nudJumlahHartaWaris_Enter(ByVal sender As Object, _
                                          ByVal e As EventArgs) Handles nudJumlahHartaWaris.Enter
        nudJumlahHartaWaris.ThousandsSeparator = False
    End Sub

    Private Sub nudJumlahHartaWaris_Leave(ByVal sender As Object, _
                                          ByVal e As EventArgs) Handles nudJumlahHartaWaris.Leave
        nudJumlahHartaWaris.ThousandsSeparator = True
    End Sub


    ''' <summary>
    ''' Net estate is estate minus debt, recomputed whenever either value changes; for example,
    ''' 10000000 - 2500000 gives 7500000, which is passed as a string to CGeneral.FormatNoPrefix.
    ''' Nothing here stops the result going negative when debt exceeds the estate.
    ''' </summary>
    Private Sub nudJumlahHartaWaris_ValueChanged(ByVal sender As Object, _
                                                 ByVal e As EventArgs) Handles nudJumlahHartaWaris.ValueChanged

        label0.Text = "Jumlah harta waris bersih = "
        lbJumlahHartaWarisBersih.Text = CGeneral.FormatNoPrefix _
        (CStr(nudJumlahHartaWaris.Value - nudJumlahHutangPewaris.Value))

    End Sub

#End Region

#Region "HutangPewaris Control"

    Private Sub nudJumlahHutangPewaris_Enter(ByVal sender As Object, _
                                             ByVal e As EventArgs) Handles nudJumlahHutangPewaris.Enter
        nudJumlahHutangPewaris.ThousandsSeparator = False
    End Sub

    Private Sub nudJumlahHutangPewaris_Leave(ByVal sender As Object, _
                                             ByVal e As EventArgs) Handles nudJumlahHutangPewaris.Leave
        nudJumlahHutangPewaris.ThousandsSeparator = True
    End Sub


    ''' <summary>
    ''' Uses exactly the same formula as the estate handler, so the label shows the same value
    ''' whichever box was edited last.
    ''' </summary>
    Private Sub nudJumlahHutangPewaris_ValueChanged(ByVal sender As Object, _
                                                    ByVal e As EventArgs) Handles nudJumlahHutangPewaris.ValueChanged

        label0.Text = "Jumlah harta waris bersih = "
        lbJumlahHartaWarisBersih.Text = CGeneral.FormatNoPrefix _
        (CStr(nudJumlahHartaWaris.Value - nudJumlahHutangPewaris.Value))

    End Sub
#End Region

#Region "MasterUjiKasus Control"

    Private Sub tsbMasterUjiKasus_Click(ByVal sender As Object, _
                                        ByVal e As EventArgs) Handles tsbMasterUjiKasus.Click

        ' SetCurrentChildForm is handed to the child form as a callback.
        Dim child As New FormMasterUjiKasus(Me, AddressOf Me.SetCurrentChildForm)
        ' Shown modelessly, so the main form stays usable while the master test-case form is open.
        child.Show()
        _currentChildForm = child
    End Sub

#End Region

    Private Sub TentangFaraidhToolStripMenuItem_Click(ByVal sender As Object, _
                                                      ByVal e As EventArgs) Handles TentangFaraidhToolStripMenuItem.Click
        ' The .chm name is relative and is resolved against the current directory. Any exception
        ' from starting it, such as a missing file, shows the reinstall message instead.
        Try
            System.Diagnostics.Process.Start("Tentang Sistem Waris Islam (Faraidh).chm")
        Catch ex As Exception
            MsgBox("File rusak atau hilang!. Install kembali aplikasi ini", MsgBoxStyle.Critical)
        End Try

    End Sub

    Private Sub TentangAplikasiFASToolStripMenuItem_Click(ByVal sender As Object, _
                                                          ByVal e As EventArgs) Handles TentangAplikasiFASToolStripMenuItem.Click
        ' Handled the same way as the other help file: the path is relative, and any exception
        ' leads to the same reinstall message.
        Try
            System.Diagnostics.Process.Start("Faraidh Application System (FAS) Help.chm")
        Catch ex As Exception
            MsgBox("File rusak atau hilang!. Install kembali aplikasi ini", MsgBoxStyle.Critical)
        End Try


    End Sub

    Private Sub TentangPembuatToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TentangPembuatToolStripMenuItem.Click
        Dim child As New FormAboutMe(Me)

        child.Show()
        _currentChildForm = child
    End Sub

#End Region

#Region "OtherSetting Control"


#Region "WasiatWaris Control"

    Private Sub nudJumlahWasiatWaris_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles nudJumlahWasiatWaris.Enter
        nudJumlahWasiatWaris.ThousandsSeparator = False

    End Sub

    Private Sub nudJumlahWasiatWaris_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles nudJumlahWasiatWaris.Leave
        nudJumlahWasiatWaris.ThousandsSeparator = True

    End Sub


    Private Sub nudJumlahWasiatWaris_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudJumlahWasiatWaris.ValueChanged

    End Sub
#End Region

    ''' <summary>
    ''' The toggle decides its direction by comparing the button caption, including the &amp;
    ''' mnemonic, so changing either caption text would break the comparison. When expanding, the
    ''' splitter goes to gbArRad.Height + gbHasilTampilan.Height + 17; for example, 120 + 80 + 17 =
    ''' 217. When collapsing, both splitters go to gbHasilTampilan.Height + 5, for example 85.
    ''' </summary>
    Private Sub btTampilkanSettingLainnya_Click(ByVal sender As Object, _
                                                ByVal e As EventArgs) Handles btTampilkanSettingLainnya.Click
        If btTampilkanSettingLainnya.Text = "Tampilkan Setting &Lainnya" Then
            SplitContainer2.Panel2Collapsed = False
            SplitContainer1.SplitterDistance = gbArRad.Height + gbHasilTampilan.Height + 17
            SplitContainer2.SplitterDistance = gbHasilTampilan.Height + 5
            btTampilkanSettingLainnya.Text = "Sembunyi&kan setting lainnya"
        Else
            ' Panel2 is collapsed before the distances are set, so the new distances apply to the
            ' collapsed layout.
            SplitContainer2.Panel2Collapsed = True
            SplitContainer2.SplitterDistance = gbHasilTampilan.Height + 5
            SplitContainer1.SplitterDistance = gbHasilTampilan.Height + 5
            btTampilkanSettingLainnya.Text = "Tampilkan Setting &Lainnya"
        End If
    End Sub
#End Region

#Region "Special Thanks"
    Private Sub UcapanTerimaKasihToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UcapanTerimaKasihToolStripMenuItem.Click
        Dim child As New FormAboutThanks

        child.Show()
        _currentChildForm = child

    End Sub
#End Region

#Region "Control Tooltip"
    ''' <summary>
    ''' Each tooltip handler attaches its text to whichever control raised the hover, via sender.
    ''' The help buttons below all use the same text.
    ''' </summary>
    Private Sub btToolTip1_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btToolTip1.MouseHover
        ToolTip1.SetToolTip( _
            CType(sender, Control), "Klik tombol ini untuk melihat bantuan keterangan mengenai hal disampingnya")
    End Sub

    Private Sub btToolTip2_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btToolTip2.MouseHover
        ToolTip1.SetToolTip( _
             CType(sender, Control), "Klik tombol ini untuk melihat bantuan keterangan mengenai hal disampingnya")
    End Sub


    Private Sub btToolTipUjiKasus_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btToolTipUjiKasus.MouseHover
        ToolTip1.SetToolTip( _
             CType(sender, Control), "Klik tombol ini untuk melihat bantuan keterangan mengenai hal disampingnya")
    End Sub

    Private Sub btToolTip3_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btToolTip3.MouseHover
        ToolTip1.SetToolTip( _
             CType(sender, Control), "Klik tombol ini untuk melihat bantuan keterangan mengenai hal disampingnya")
    End Sub
    Private Sub btToolTip4_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btToolTip4.MouseHover
        ToolTip1.SetToolTip( _
             CType(sender, Control), "Klik tombol ini untuk melihat bantuan keterangan mengenai hal disampingnya")
    End Sub
    Private Sub btTooltipJumlahHartaWaris_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btTooltipJumlahHartaWaris.MouseHover
        ToolTip1.SetToolTip( _
             CType(sender, Control), "Klik tombol ini untuk melihat bantuan keterangan mengenai hal disampingnya")
    End Sub
    Private Sub btToolTipHutangDanBiayaLain_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btToolTipHutangDanBiayaLain.MouseHover
        ToolTip1.SetToolTip( _
             CType(sender, Control), "Klik tombol ini untuk melihat bantuan keterangan mengenai hal disampingnya")
    End Sub
    Private Sub btToolTip5_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btToolTip5.MouseHover
        ToolTip1.SetToolTip( _
             CType(sender, Control), "Klik tombol ini untuk melihat bantuan keterangan mengenai hal disampingnya")
    End Sub
    Private Sub btTampilkanSettingLainnya_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btTampilkanSettingLainnya.MouseHover
        ToolTip1.SetToolTip( _
             CType(sender, Control), "Klik tombol ini jika ingin merubah setting Ar-Rad, memasukkan jumlah harta waris, atau memasukkan jumlah wasiat waris")
    End Sub

    Private Sub btProcess_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btProcess.MouseHover
        ToolTip1.SetToolTip( _
             CType(sender, Control), "Klik tombol ini melakukan proses perhitungan bagian waris")
    End Sub

#End Region

#Region "Dolar CustomButton"
    Private Sub btHidePanelInput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHidePanelInput.Click
        ' Hide and show are exact inverses. Between them they keep exactly one of the input panel
        ' and cpPanelInputLeft visible.
        SCInputJumlahAhliWaris.Panel1Collapsed = True
        cpPanelInputLeft.Visible = True
    End Sub

    Private Sub btShowPanelInput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btShowPanelInput.Click
        SCInputJumlahAhliWaris.Panel1Collapsed = False
        cpPanelInputLeft.Visible = False
    End Sub
#End Region

    Private Sub tspHelp_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tspHelp.ButtonClick
        ' Clicking the main part of the split button opens its drop-down, the same as clicking its
        ' arrow.
        tspHelp.ShowDropDown()
    End Sub

    ''' <summary>
    ''' This handler is wired to llbDEFA and opens the About form in the same way as the menu
    ''' handlers.
    ''' </summary>
    Private Sub llbZALRENEX_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbDEFA.LinkClicked
        Dim child As New FormAboutMe(Me)

        child.Show()
        _currentChildForm = child
    End Sub

    ''' <summary>
    ''' Each member has an explicit value from 0 to 3, so converting a member to Integer gives
    ''' exactly that number.
    ''' </summary>
    Private Enum EResultType As Integer
        Main = 0
        Sederhana = 1
        Detail = 2
        Process = 3
    End Enum
End Class
