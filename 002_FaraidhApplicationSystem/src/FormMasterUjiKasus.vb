' Maintains test-case data in the database tables [Case], SubCase and SubCaseDetail through
' CCommand. It does this with one form that holds a case list, a sub-case combo box and a
' UCBaganKeturunan control, whose NumericUpDown values hold one amount per HeirsID. Load fills the
' case list, then the sub-cases of the selected case, then the Mazhab combo, then the selected
' sub-case's Mazhab and rudd flags, and only then sets isFormAlreadyLoad so that the selection and
' check handlers start acting. After that, picking a case refills the sub-cases, picking a
' sub-case reloads its settings and amounts, and changing the Mazhab or either rudd box writes
' straight to the SubCase row. Save writes the rudd flags and reconciles each amount with
' SubCaseDetail, then calls the caller's AcceptSub. The caller form stays disabled from
' construction until this form closes.
Imports Faraidh_Application_System.CGeneral

Public Class FormMasterUjiKasus

#Region "variable"

    Inherits System.Windows.Forms.Form
#Region "Private Declaration"
    Private _currentChildForm As Form
    ''' <summary>
    ''' Stays False until Load finishes; the selection, check and Mazhab handlers return early while
    ''' it is False, so the data binding done during Load reads settings but writes nothing back.
    ''' </summary>
    Private isFormAlreadyLoad As Boolean = False
    ''' <summary>
    ''' Created with the form and placed into pnControl at the end of Load; SSAVE reads its
    ''' NumericUpDown values and rbSuami, and SetNudValue fills them for a SubCaseID.
    ''' </summary>
    Private UC As UCBaganKeturunan = New UCBaganKeturunan
    ''' <summary>
    ''' Callback type the caller passes in; SSAVE invokes it with this form once every write has
    ''' succeeded.
    ''' </summary>
    Public Delegate Sub AcceptSub(ByVal CallerFormx As Form)
    Private Acceptor As AcceptSub
    Private CallerForm As Form

#End Region
#End Region

#Region "Constructor"

    ''' <summary>
    ''' Keeps the callback and the caller, then disables the caller while this form is open;
    ''' FormClosed undoes that.
    ''' </summary>
    Public Sub New(ByVal CallerFormx As Form, ByVal Acceptorx As AcceptSub)

        ' Call InitializeComponent
        InitializeComponent()

        Acceptor = Acceptorx
        CallerForm = CallerFormx

        'disable the caller form
        CallerForm.Enabled = False

    End Sub

#End Region

#Region "Event Handler"

    ''' <summary>
    ''' Whenever this form is activated, an open child form, when one is set, is activated and kept
    ''' above it.
    ''' </summary>
    Private Sub FormMasterUjiKasus_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If Not _currentChildForm Is Nothing Then
            _currentChildForm.Activate()
            _currentChildForm.BringToFront()
        End If

    End Sub

    ''' <summary>
    ''' Re-enables and raises the caller that the constructor disabled; the Nothing check covers a
    ''' form built with no caller.
    ''' </summary>
    Private Sub FormMasterUjiKasus_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Not CallerForm Is Nothing Then
            ' Enable the caller form
            CallerForm.Enabled = True
            ' Bring to front the caller form
            CallerForm.BringToFront()
        End If

    End Sub

    Private Sub FormMasterUjiKasus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Order matters: the sub-case list depends on lbCase.SelectedValue, and Load_OtherSetting
        ' can only select a Mazhab after Fill_cbbMazhab has bound the combo.
        FILL_lbCase()

        If lbCase.Items.Count > 0 Then
            FILL_cbbSubCase(lbCase.SelectedValue)
        Else
            cbbSubCase.Items.Clear()
        End If

        Fill_cbbMazhab()

        ' An empty sub-case combo gives Nothing here, which reaches the Integer parameter as 0.
        Load_OtherSetting(cbbSubCase.SelectedValue)

        ' Setting Parent adds UC to pnControl.Controls; its amounts are filled later, in Shown.
        UC.Parent = pnControl
        ' Set last so that the change events raised by the filling above do not write to the
        ' database.
        isFormAlreadyLoad = True

    End Sub
    ''' <summary>
    ''' Asks for confirmation, then saves the flags and amounts of the selected sub-case.
    ''' </summary>
    Private Sub btSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSave.Click
        Dim sMessage As MsgBoxResult = MsgBox("Anda yakin akan menyimpannya?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)

        If sMessage = MsgBoxResult.Yes Then
            SSAVE(cbbSubCase.SelectedValue)
        End If

    End Sub
    Private Sub FormMasterUjiKasus_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Fills the amount controls for the selected sub-case once the form is visible.
        UC.SetNudValue(cbbSubCase.SelectedValue)

    End Sub
    Private Sub btSaveAllDataToZero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSaveAllDataToZero.Click

        Dim sMessage As MsgBoxResult = MsgBox("Anda yakin akan menyimpan semua data uji kasus menjadi kosong?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)

        If sMessage = MsgBoxResult.Yes Then
            ' Runs an UPDATE with no WHERE, so Amount becomes 0 in every SubCaseDetail row of
            ' every sub-case, not only the selected one; the rows themselves remain.
            SSaveAllDataToZero()
            ' The form is disabled while UC reloads the zeroed amounts of the selected sub-case,
            ' then enabled again.
            Me.Enabled = False
            UC.SetNudValue(cbbSubCase.SelectedValue)
            Me.Enabled = True

        End If


    End Sub
    Private Sub lbCase_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbCase.SelectedIndexChanged
        ' Data binding in FILL_lbCase raises this event before Load ends; the flag skips those
        ' calls, and Load fills the sub-cases itself.
        If isFormAlreadyLoad = False Then
            Exit Sub
        End If
        If lbCase.Items.Count > 0 Then
            FILL_cbbSubCase(lbCase.SelectedValue)
        Else
            ' Unbinding empties the combo, so no sub-cases of a previous case remain listed.
            cbbSubCase.DataSource = Nothing
        End If
    End Sub

    Private Sub cbbSubCase_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbSubCase.SelectedIndexChanged

        If isFormAlreadyLoad = False Then
            Exit Sub
        End If

        ' Panel2 is disabled while the settings and amounts are reloaded, and enabled again
        ' afterwards.
        SplitContainer1.Panel2.Enabled = False
        Load_OtherSetting(cbbSubCase.SelectedValue)
        SetNudValues()
        SplitContainer1.Panel2.Enabled = True


    End Sub
    Private Sub SetNudValues()
        UC.SetNudValue(cbbSubCase.SelectedValue)

    End Sub


    ''' <summary>
    ''' Reads MazhabID and the two flags of one SubCase row with three single-value queries, passing
    ''' "1" and "False" as the last argument. When a value differs from the control's current one,
    ''' setting it raises cbbMazhab_SelectedIndexChanged or a CheckedChanged handler. After Load,
    ''' those handlers then write the value back to the same row through UpdateMazhab and
    ''' UpdateRuddChecked.
    ''' </summary>
    Private Sub Load_OtherSetting(ByVal SubCaseID As Integer)
        'Mazhab
        Dim mazhabID As Integer = CCommand.ExecScalar(0, "SELECT MazhabID FROM SubCase WHERE SubCaseID=" & SubCaseID, "1")
        ' Works only because Fill_cbbMazhab has already bound the table with MazhabID as
        ' ValueMember.
        cbbMazhab.SelectedValue = mazhabID
        Dim bAllow As Boolean = CCommand.ExecScalar(0, "SELECT IsAllowRudd FROM SubCase WHERE SubCaseID=" & SubCaseID, "False")
        If bAllow = True Then
            cbAllowRudd.Checked = True
        Else
            cbAllowRudd.Checked = False
        End If

        Dim bAllowRuddToSpouses As Boolean = CCommand.ExecScalar(0, "SELECT IsAllowRuddToSpouse FROM SubCase WHERE SubCaseID=" & SubCaseID, "False")
        If bAllowRuddToSpouses = True Then 'Pengembalian Ke Suami isteri
            cbAllowRuddToSpouses.Checked = True
        Else
            cbAllowRuddToSpouses.Checked = False
        End If

    End Sub

    Private Sub btAddSubCase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddSubCase.Click
        ' The new sub-case goes under the case selected in lbCase.
        AddSubCase(lbCase.SelectedValue)
    End Sub

    Private Sub btEditSubCase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEditSubCase.Click
        EditSubCase(lbCase.SelectedValue)
    End Sub

    Private Sub btAddCase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddCase.Click
        AddCase()
    End Sub

    Private Sub btEditCase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btEditCase.Click
        EditCase()
    End Sub

    Private Sub btDeleteSubCase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDeleteSubCase.Click
        DeleteSubCase(lbCase.SelectedValue)
    End Sub

    Private Sub btDeleteCase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDeleteCase.Click
        DeleteCase()
    End Sub
    Private Sub btExcelCase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcelCase.Click
        ' Exports the DataTable bound by FILL_lbCase, with its CaseID and CaseName columns.
        CExcel.DataTableToExcel(lbCase.DataSource, "Case", "Case List", 0, "")
    End Sub

    Private Sub pnControl_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnControl.Paint

    End Sub

    Private Sub cbAllowRudd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAllowRudd.CheckedChanged
        ' Either box saves both flags, since UpdateRuddChecked writes the two columns in one
        ' statement.
        UpdateRuddChecked()
    End Sub
    Private Sub cbAllowRuddToSpouses_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAllowRuddToSpouses.CheckedChanged
        UpdateRuddChecked()
    End Sub
    Private Sub UpdateRuddChecked()
        ' Writes only when a sub-case is selected, its value is not -1, and Load has finished.
        If cbbSubCase.SelectedValue IsNot Nothing AndAlso cbbSubCase.SelectedValue <> -1 Then
            If isFormAlreadyLoad = True Then
                ' Concatenating a Boolean puts the text True or False into the SQL, for example
                ' IsAllowRudd=True, whereas SSAVE stores the same columns as 1 and 0.
                Dim Sql As String = "UPDATE SubCase SET IsAllowRudd=" & cbAllowRudd.Checked & ",IsAllowRuddToSpouse=" & cbAllowRuddToSpouses.Checked & " WHERE SubCaseID=" & cbbSubCase.SelectedValue
                If CCommand.ExecNonQuery(0, Sql) = False Then
                    Exit Sub
                End If
            End If
        End If
    End Sub
    Private Sub UpdateMazhab()
        If cbbSubCase.SelectedValue IsNot Nothing AndAlso cbbSubCase.SelectedValue <> -1 Then
            If isFormAlreadyLoad = True Then
                ' Stores the chosen MazhabID for the selected sub-case; because of the same
                ' guards, the SelectedIndex = 0 set by Fill_cbbMazhab during Load writes nothing.
                Dim Sql As String = "UPDATE SubCase SET MazhabID=" & cbbMazhab.SelectedValue & " WHERE SubCaseID=" & cbbSubCase.SelectedValue
                If CCommand.ExecNonQuery(0, Sql) = False Then
                    Exit Sub
                End If
            End If
        End If
    End Sub
    Private Sub cbbMazhab_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbMazhab.SelectedIndexChanged
        UpdateMazhab()
    End Sub
#End Region

#Region "Function & Sub"

    ''' <summary>
    ''' Binds every Mazhab row; must run before Load_OtherSetting selects by MazhabID.
    ''' </summary>
    Private Sub Fill_cbbMazhab()

        Dim dtx As DataTable = CCommand.ExecDataAdapter(0, "SELECT MazhabID,MazhabName FROM Mazhab")

        cbbMazhab.DataSource = dtx
        cbbMazhab.ValueMember = "MazhabID"
        cbbMazhab.DisplayMember = "MazhabName"

        ' Selecting index 0 needs at least one Mazhab row; with an empty table this assignment
        ' throws.
        cbbMazhab.SelectedIndex = 0


    End Sub

    Private Sub FILL_lbCase()
        Dim dtx As DataTable = CCommand.ExecDataAdapter(0, "SELECT CaseID,CaseName FROM [Case]")

        lbCase.DataSource = dtx
        lbCase.ValueMember = "CaseID"
        lbCase.DisplayMember = "CaseName"

        ' Edit and Delete act on the selected case, so they are enabled only when at least one
        ' case exists.
        If dtx.Rows.Count > 0 Then
            btEditCase.Enabled = True
            btDeleteCase.Enabled = True
        Else
            btEditCase.Enabled = False
            btDeleteCase.Enabled = False
        End If

    End Sub

    Private Sub FILL_cbbSubCase(ByVal CaseID As Integer)
        ' Lists only the SubCase rows whose CaseID matches the given case.
        Dim dtx As DataTable = CCommand.ExecDataAdapter(0, "SELECT SubCaseID,SubCaseName FROM SubCase WHERE CaseID=" & CaseID)

        cbbSubCase.DataSource = dtx
        cbbSubCase.ValueMember = "SubCaseID"
        cbbSubCase.DisplayMember = "SubCaseName"
        cbbSubCase.Refresh()
        ' With no sub-cases the combo is hidden and Edit and Delete are disabled, since both use
        ' cbbSubCase.SelectedValue; Add stays available.
        If dtx.Rows.Count > 0 Then
            cbbSubCase.Visible = True
            btEditSubCase.Enabled = True
            btDeleteSubCase.Enabled = True
        Else
            btEditSubCase.Enabled = False
            btDeleteSubCase.Enabled = False

            SplitContainer1.Panel2.Enabled = False
            cbbSubCase.Visible = False
            SplitContainer1.Panel2.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Saves one sub-case in two steps: first the rudd flags as 1 or 0 on its SubCase row, then one
    ''' SubCaseDetail row per heir amount in UC. The existing rows are first read into ht, keyed by
    ''' HeirsID with Amount as the value. For each control, no row and a nonzero amount inserts; a
    ''' row and a different nonzero amount updates; a row and zero deletes; no row and zero does
    ''' nothing. For example, with ht = {3: 2}, a Tag-3 control at 5 updates that row and a Tag-4
    ''' control at 0 is skipped.
    ''' </summary>
    Private Sub SSAVE(ByVal SubCaseID As Integer)
        'Get it from database for cmdmode is update   

        Dim col As New TwoArraylist
        Dim gb As GroupBox
        Dim ht As Hashtable = CCommand.ExecDataReaderHT(0, "SELECT HeirsID,Amount FROM SubCaseDetail WHERE SubCaseID = " & SubCaseID)
        Dim nud As NumericUpDown
        Dim SQL As String
        Dim Co As Control
        Dim Co2 As Control

        Dim Arr As New TwoArraylist
        Arr.Add("SubCaseID", SubCaseID)

        If cbAllowRudd.Checked = True Then
            Arr.Add("IsAllowRudd", 1)
        Else
            Arr.Add("IsAllowRudd", 0)
        End If
        If cbAllowRuddToSpouses.Checked = True Then
            Arr.Add("IsAllowRuddToSpouse", 1)
        Else
            Arr.Add("IsAllowRuddToSpouse", 0)
        End If

        ' A failed write stops the save at once, before later rows, the callback and the message;
        ' rows written before it stay written.
        If CCommand.ExecInsertOrUpdate(0, "SubCase", Arr, CCommand.InsertOrUpdate.Update, " WHERE SubCaseID=" & SubCaseID) = False Then
            Exit Sub
        End If
        ' Looks only at the direct children of UC and, inside each GroupBox, at the first
        ' NumericUpDown.
        For Each Co In UC.Controls

            If TypeOf Co Is NumericUpDown OrElse TypeOf Co Is GroupBox Then 'This is the custom controls
                If TypeOf Co Is GroupBox Then 'If upper level is gorupbox
                    gb = DirectCast(Co, GroupBox)
                    For Each Co2 In gb.Controls
                        If TypeOf Co2 Is NumericUpDown Then 'nud is always in gb

                            ' From here on Co is the inner NumericUpDown, so the code below treats
                            ' both layouts alike.
                            Co = Co2

                            Exit For

                        End If
                    Next
                End If


                ' A GroupBox that holds no NumericUpDown, such as the one around Pewaris, saves nothing.
                If Not TypeOf Co Is NumericUpDown Then Continue For
                nud = DirectCast(Co, NumericUpDown)

                ' col is reused for every control, so it is cleared and rebuilt in the order
                ' SubCaseID, HeirsID, Amount; Item2(1) below depends on that order.
                col.Clear()
                col.Add("SubCaseID", SubCaseID)
                ' The Tag-6 control stands for either spouse: UC.rbSuami picks HeirsID 6 or 7 for
                ' the stored row, and the existing-amount lookup and the WHERE clause below use
                ' that HeirsID too.
                If nud.Tag = 6 Then 'if is 'pengganti' = Suami/isteri
                    If UC.rbSuami.Checked = True Then
                        col.Add("HeirsID", 6)
                    Else
                        col.Add("HeirsID", 7)
                    End If

                Else
                    col.Add("HeirsID", nud.Tag)
                End If

                col.Add("Amount", nud.Value)


                ' Item2(1) is the HeirsID added above, for example " WHERE SubCaseID = 12 AND
                ' HeirsID = 7" for the Tag-6 control with rbSuami unchecked.
                SQL = " WHERE SubCaseID = " & SubCaseID & " AND HeirsID = " & col.Item2(1)

                If ht(CInt(col.Item2(1))) Is Nothing Then
                    If nud.Value <> 0 Then
                        If CCommand.ExecInsertOrUpdate(0, "SubCaseDetail", col, CCommand.InsertOrUpdate.Insert, "") = False Then
                            Exit Sub
                        End If
                    End If
                Else

                    If nud.Value <> 0 Then 'if not 0 edit the numerick up down value, else delete
                        ' Equal amounts are left alone, so unchanged rows get no UPDATE.
                        If ht(CInt(col.Item2(1))) <> nud.Value Then 'update if is different
                            If CCommand.ExecInsertOrUpdate(0, "SubCaseDetail", col, CCommand.InsertOrUpdate.Update, SQL) = False Then
                                Exit Sub
                            End If
                        End If

                    Else
                        If CCommand.ExecNonQuery(0, "DELETE FROM SubCaseDetail" & SQL) = False Then
                            Exit Sub
                        End If
                    End If

                End If

            End If
        Next
        ' The caller is notified only after every row write has succeeded.
        If Not Acceptor Is Nothing Then
            Acceptor.Invoke(Me)
        End If

        MsgBox("Data telah disimpan", MsgBoxStyle.Information)


    End Sub

    ''' <summary>
    ''' Visits only the direct children of pnControl and sets each NumericUpDown among them to 0;
    ''' the database is not touched.
    ''' </summary>
    Private Sub SetAllNudValuesToZero()
        Dim nud As System.Windows.Forms.NumericUpDown = Nothing
        Dim ctx As Control

        For Each ctx In pnControl.Controls
            If TypeOf ctx Is NumericUpDown Then
                nud = DirectCast(ctx, NumericUpDown)
                nud.Value = 0

            End If
        Next

    End Sub

    Private Sub SSaveAllDataToZero()
        If CCommand.ExecNonQuery(0, "UPDATE SubCaseDetail SET Amount = 0") Then
            MsgBox("Data uji kasus telah kosong", MsgBoxStyle.Information)
        End If

    End Sub

    Private Sub AddCase()
        Dim CaseName As String = ""

        CaseName = InputBox("Masukkan nama kasus baru disini", "Tambah Kasus Baru", "Case 1")

        ' Cancel in InputBox returns an empty string, which this check treats like a blank name,
        ' so nothing is inserted.
        If CaseName.Trim.Length <> 0 Then

            Dim col As New CGeneral.TwoArraylist
            ' The new key is one above the current maximum, so if the largest CaseID is 4 the new
            ' case gets 5. The first case gets 1, since 0 is "Uji Kasus Sendiri".
            col.Add("CaseID", CCommand.ExecScalar(0, "SELECT MAX(CaseID) + 1 From [Case]", 1))
            col.Add("CaseName", CaseName)

            If CCommand.ExecInsertOrUpdate(0, "[Case]", col, CCommand.InsertOrUpdate.Insert, "") = True Then
                FILL_lbCase()
            End If

        End If


    End Sub

    Private Sub AddSubCase(ByVal CaseID As Integer)
        Dim SubCaseName As String = ""

        SubCaseName = InputBox("Masukkan nama Sub Kasus baru disini", "Tambah sub kasus", "Sub Case 1")

        If SubCaseName.Trim.Length <> 0 Then

            Dim col As New CGeneral.TwoArraylist
            ' Uses the same MAX + 1 rule as AddCase, taken over all sub-cases rather than only
            ' those of CaseID: with SubCaseIDs 1 to 9 across all cases, the new one gets 10.
            col.Add("SubCaseID", CCommand.ExecScalar(0, "SELECT MAX(SubCaseID) + 1 From SubCase", 1))
            col.Add("SubCaseName", SubCaseName)
            col.Add("CaseID", CaseID)

            If CCommand.ExecInsertOrUpdate(0, "SubCase", col, CCommand.InsertOrUpdate.Insert, "") = True Then
                FILL_cbbSubCase(CaseID)
            End If

        End If


    End Sub

    ''' <summary>
    ''' CaseID is used only to reload the list; the row changed is the one selected in cbbSubCase,
    ''' and its current name is offered as the default.
    ''' </summary>
    Private Sub EditSubCase(ByVal CaseID As Integer)
        Dim NewSubCaseName As String = ""

        NewSubCaseName = InputBox("Edit nama sub kasus disini", "Edit Sub Kasus", cbbSubCase.Text)

        If NewSubCaseName.Trim.Length <> 0 Then

            Dim col As New CGeneral.TwoArraylist
            col.Add("SubCaseName", NewSubCaseName)

            If CCommand.ExecInsertOrUpdate(0, "SubCase", col, CCommand.InsertOrUpdate.Update, " WHERE SubCaseID=" & cbbSubCase.SelectedValue) = True Then
                FILL_cbbSubCase(CaseID)
            End If

        End If

    End Sub

    Private Sub EditCase()
        Dim NewCaseName As String = ""

        NewCaseName = InputBox("Edit nama kasus disini", "Edit Kasus", lbCase.Text)

        If NewCaseName.Trim.Length <> 0 Then

            Dim col As New CGeneral.TwoArraylist
            col.Add("CaseName", NewCaseName)

            ' Renames the case selected in lbCase, then rebinds the list.
            If CCommand.ExecInsertOrUpdate(0, "[Case]", col, CCommand.InsertOrUpdate.Update, " WHERE CaseID=" & lbCase.SelectedValue) = True Then
                FILL_lbCase()
            End If

        End If

    End Sub

    Private Sub DeleteCase()
        Dim sMessage As MsgBoxResult = MsgBox("Anda yakin akan menghapus kasus yang telah dipilih?", MsgBoxStyle.YesNo + MsgBoxStyle.Information)

        If sMessage = MsgBoxResult.Yes Then
            ' The statement names only [Case]; this code does not remove the SubCase rows carrying
            ' this CaseID.
            If CCommand.ExecNonQuery(0, "DELETE FROM [Case] WHERE CaseID = " & lbCase.SelectedValue) Then
                FILL_lbCase()
            End If
        End If

    End Sub

    Private Sub DeleteSubCase(ByVal CaseID As Integer)
        Dim sMessage As MsgBoxResult = MsgBox("Anda yakin akan menghapus sub kasus yang telah dipilih?", MsgBoxStyle.YesNo + MsgBoxStyle.Information)

        If sMessage = MsgBoxResult.Yes Then

            ' Deletes the SubCase row of the selected sub-case; this statement does not touch its
            ' SubCaseDetail rows.
            If CCommand.ExecNonQuery(0, "DELETE FROM SubCase WHERE SubCaseID = " & cbbSubCase.SelectedValue) Then
                FILL_cbbSubCase(CaseID)
            End If
        End If

    End Sub

#End Region

End Class
