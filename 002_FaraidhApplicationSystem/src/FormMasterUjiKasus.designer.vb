<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMasterUjiKasus
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing And components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMasterUjiKasus))
        Me.btSaveAllDataToZero = New System.Windows.Forms.Button
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.lbCase = New System.Windows.Forms.ListBox
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.btExcelCase = New System.Windows.Forms.Button
        Me.btDeleteCase = New System.Windows.Forms.Button
        Me.btEditCase = New System.Windows.Forms.Button
        Me.btAddCase = New System.Windows.Forms.Button
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.pnControl = New System.Windows.Forms.Panel
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btDeleteSubCase = New System.Windows.Forms.Button
        Me.btSave = New System.Windows.Forms.Button
        Me.cbAllowRuddToSpouses = New System.Windows.Forms.CheckBox
        Me.btEditSubCase = New System.Windows.Forms.Button
        Me.cbbSubCase = New System.Windows.Forms.ComboBox
        Me.btAddSubCase = New System.Windows.Forms.Button
        Me.cbAllowRudd = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cbbMazhab = New System.Windows.Forms.ComboBox
        Me.CustomPanel1 = New LibCustomControl.UICustomPanel.CustomPanel
        Me.CustomPanel2 = New LibCustomControl.UICustomPanel.CustomPanel
        Me.CustomPanel3 = New LibCustomControl.UICustomPanel.CustomPanel
        Me.CustomPanel4 = New LibCustomControl.UICustomPanel.CustomPanel
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btSaveAllDataToZero
        '
        Me.btSaveAllDataToZero.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btSaveAllDataToZero.Location = New System.Drawing.Point(10, 60)
        Me.btSaveAllDataToZero.Name = "btSaveAllDataToZero"
        Me.btSaveAllDataToZero.Size = New System.Drawing.Size(133, 23)
        Me.btSaveAllDataToZero.TabIndex = 1
        Me.btSaveAllDataToZero.Text = "Kosongkan semua data"
        Me.btSaveAllDataToZero.UseVisualStyleBackColor = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(10, 19)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer1.Panel1.Controls.Add(Me.lbCase)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel8)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel7)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel6)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel5)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer1.Panel2.Controls.Add(Me.pnControl)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel12)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel11)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel10)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel9)
        Me.SplitContainer1.Size = New System.Drawing.Size(972, 479)
        Me.SplitContainer1.SplitterDistance = 151
        Me.SplitContainer1.TabIndex = 4
        '
        'lbCase
        '
        Me.lbCase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbCase.FormattingEnabled = True
        Me.lbCase.Location = New System.Drawing.Point(10, 10)
        Me.lbCase.Name = "lbCase"
        Me.lbCase.Size = New System.Drawing.Size(131, 368)
        Me.lbCase.TabIndex = 5
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel8.Location = New System.Drawing.Point(141, 10)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(10, 375)
        Me.Panel8.TabIndex = 4
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel7.Location = New System.Drawing.Point(0, 10)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(10, 375)
        Me.Panel7.TabIndex = 3
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel6.Controls.Add(Me.btExcelCase)
        Me.Panel6.Controls.Add(Me.btDeleteCase)
        Me.Panel6.Controls.Add(Me.btEditCase)
        Me.Panel6.Controls.Add(Me.btAddCase)
        Me.Panel6.Controls.Add(Me.btSaveAllDataToZero)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 385)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(151, 94)
        Me.Panel6.TabIndex = 2
        '
        'btExcelCase
        '
        Me.btExcelCase.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btExcelCase.Location = New System.Drawing.Point(78, 33)
        Me.btExcelCase.Name = "btExcelCase"
        Me.btExcelCase.Size = New System.Drawing.Size(65, 21)
        Me.btExcelCase.TabIndex = 86
        Me.btExcelCase.Text = "E&xcel"
        Me.btExcelCase.UseVisualStyleBackColor = False
        '
        'btDeleteCase
        '
        Me.btDeleteCase.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btDeleteCase.Location = New System.Drawing.Point(10, 33)
        Me.btDeleteCase.Name = "btDeleteCase"
        Me.btDeleteCase.Size = New System.Drawing.Size(65, 21)
        Me.btDeleteCase.TabIndex = 85
        Me.btDeleteCase.Text = "&Hapus"
        Me.btDeleteCase.UseVisualStyleBackColor = False
        '
        'btEditCase
        '
        Me.btEditCase.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btEditCase.Location = New System.Drawing.Point(78, 6)
        Me.btEditCase.Name = "btEditCase"
        Me.btEditCase.Size = New System.Drawing.Size(65, 21)
        Me.btEditCase.TabIndex = 84
        Me.btEditCase.Text = "&Edit"
        Me.btEditCase.UseVisualStyleBackColor = False
        '
        'btAddCase
        '
        Me.btAddCase.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btAddCase.Location = New System.Drawing.Point(10, 6)
        Me.btAddCase.Name = "btAddCase"
        Me.btAddCase.Size = New System.Drawing.Size(65, 21)
        Me.btAddCase.TabIndex = 83
        Me.btAddCase.Text = "&Tambah"
        Me.btAddCase.UseVisualStyleBackColor = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(151, 10)
        Me.Panel5.TabIndex = 1
        '
        'pnControl
        '
        Me.pnControl.AutoScroll = True
        Me.pnControl.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pnControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnControl.Location = New System.Drawing.Point(10, 91)
        Me.pnControl.Name = "pnControl"
        Me.pnControl.Size = New System.Drawing.Size(797, 378)
        Me.pnControl.TabIndex = 4
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel12.Location = New System.Drawing.Point(807, 91)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(10, 378)
        Me.Panel12.TabIndex = 3
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel11.Location = New System.Drawing.Point(0, 91)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(10, 378)
        Me.Panel11.TabIndex = 2
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel10.Location = New System.Drawing.Point(0, 469)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(817, 10)
        Me.Panel10.TabIndex = 1
        '
        'Panel9
        '
        Me.Panel9.AutoScroll = True
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel9.Controls.Add(Me.GroupBox1)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(817, 91)
        Me.Panel9.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btDeleteSubCase)
        Me.GroupBox1.Controls.Add(Me.btSave)
        Me.GroupBox1.Controls.Add(Me.cbAllowRuddToSpouses)
        Me.GroupBox1.Controls.Add(Me.btEditSubCase)
        Me.GroupBox1.Controls.Add(Me.cbbSubCase)
        Me.GroupBox1.Controls.Add(Me.btAddSubCase)
        Me.GroupBox1.Controls.Add(Me.cbAllowRudd)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cbbMazhab)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(786, 81)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'btDeleteSubCase
        '
        Me.btDeleteSubCase.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btDeleteSubCase.ForeColor = System.Drawing.Color.Black
        Me.btDeleteSubCase.Location = New System.Drawing.Point(570, 16)
        Me.btDeleteSubCase.Name = "btDeleteSubCase"
        Me.btDeleteSubCase.Size = New System.Drawing.Size(102, 26)
        Me.btDeleteSubCase.TabIndex = 84
        Me.btDeleteSubCase.Text = "Hapus Su&b Kasus"
        Me.btDeleteSubCase.UseVisualStyleBackColor = False
        '
        'btSave
        '
        Me.btSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btSave.Location = New System.Drawing.Point(677, 16)
        Me.btSave.Name = "btSave"
        Me.btSave.Size = New System.Drawing.Size(102, 26)
        Me.btSave.TabIndex = 85
        Me.btSave.Text = "&Simpan"
        Me.btSave.UseVisualStyleBackColor = False
        '
        'cbAllowRuddToSpouses
        '
        Me.cbAllowRuddToSpouses.AutoSize = True
        Me.cbAllowRuddToSpouses.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cbAllowRuddToSpouses.Location = New System.Drawing.Point(526, 48)
        Me.cbAllowRuddToSpouses.Name = "cbAllowRuddToSpouses"
        Me.cbAllowRuddToSpouses.Size = New System.Drawing.Size(247, 17)
        Me.cbAllowRuddToSpouses.TabIndex = 88
        Me.cbAllowRuddToSpouses.Text = "Memperbolehkan Pengembalian Ke Suami/Istri"
        Me.cbAllowRuddToSpouses.UseVisualStyleBackColor = True
        '
        'btEditSubCase
        '
        Me.btEditSubCase.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btEditSubCase.Location = New System.Drawing.Point(463, 16)
        Me.btEditSubCase.Name = "btEditSubCase"
        Me.btEditSubCase.Size = New System.Drawing.Size(102, 26)
        Me.btEditSubCase.TabIndex = 83
        Me.btEditSubCase.Text = "Edi&t Sub Kasus"
        Me.btEditSubCase.UseVisualStyleBackColor = False
        '
        'cbbSubCase
        '
        Me.cbbSubCase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbSubCase.FormattingEnabled = True
        Me.cbbSubCase.Location = New System.Drawing.Point(88, 19)
        Me.cbbSubCase.Name = "cbbSubCase"
        Me.cbbSubCase.Size = New System.Drawing.Size(248, 21)
        Me.cbbSubCase.TabIndex = 80
        '
        'btAddSubCase
        '
        Me.btAddSubCase.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btAddSubCase.Location = New System.Drawing.Point(342, 16)
        Me.btAddSubCase.Name = "btAddSubCase"
        Me.btAddSubCase.Size = New System.Drawing.Size(114, 26)
        Me.btAddSubCase.TabIndex = 82
        Me.btAddSubCase.Text = "Tambah S&ub Kasus"
        Me.btAddSubCase.UseVisualStyleBackColor = False
        '
        'cbAllowRudd
        '
        Me.cbAllowRudd.AutoSize = True
        Me.cbAllowRudd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cbAllowRudd.Location = New System.Drawing.Point(342, 48)
        Me.cbAllowRudd.Name = "cbAllowRudd"
        Me.cbAllowRudd.Size = New System.Drawing.Size(178, 17)
        Me.cbAllowRudd.TabIndex = 87
        Me.cbAllowRudd.Text = "Memperbolehkan Pengembalian"
        Me.cbAllowRudd.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(9, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 13)
        Me.Label1.TabIndex = 81
        Me.Label1.Text = "Sub Uji Kasus"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(37, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 86
        Me.Label2.Text = "Mazhab"
        '
        'cbbMazhab
        '
        Me.cbbMazhab.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbMazhab.FormattingEnabled = True
        Me.cbbMazhab.Location = New System.Drawing.Point(88, 46)
        Me.cbbMazhab.Name = "cbbMazhab"
        Me.cbbMazhab.Size = New System.Drawing.Size(248, 21)
        Me.cbbMazhab.TabIndex = 85
        '
        'CustomPanel1
        '
        Me.CustomPanel1.BackColor = System.Drawing.SystemColors.Control
        Me.CustomPanel1.BackgroundColor1 = System.Drawing.Color.Green
        Me.CustomPanel1.BackgroundColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CustomPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CustomPanel1.GradientMode = LibCustomControl.UICustomPanel.CustomPanel.EnumGradientMode.Vertical
        Me.CustomPanel1.Location = New System.Drawing.Point(0, 0)
        Me.CustomPanel1.Name = "CustomPanel1"
        Me.CustomPanel1.Size = New System.Drawing.Size(992, 19)
        Me.CustomPanel1.TabIndex = 6
        '
        'CustomPanel2
        '
        Me.CustomPanel2.BackColor = System.Drawing.SystemColors.Control
        Me.CustomPanel2.BackgroundColor1 = System.Drawing.Color.Green
        Me.CustomPanel2.BackgroundColor2 = System.Drawing.Color.Black
        Me.CustomPanel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CustomPanel2.GradientMode = LibCustomControl.UICustomPanel.CustomPanel.EnumGradientMode.Vertical
        Me.CustomPanel2.Location = New System.Drawing.Point(0, 498)
        Me.CustomPanel2.Name = "CustomPanel2"
        Me.CustomPanel2.Size = New System.Drawing.Size(992, 36)
        Me.CustomPanel2.TabIndex = 7
        '
        'CustomPanel3
        '
        Me.CustomPanel3.BackColor = System.Drawing.SystemColors.Control
        Me.CustomPanel3.BackgroundColor1 = System.Drawing.Color.Green
        Me.CustomPanel3.BackgroundColor2 = System.Drawing.Color.Black
        Me.CustomPanel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.CustomPanel3.GradientMode = LibCustomControl.UICustomPanel.CustomPanel.EnumGradientMode.Horizontal
        Me.CustomPanel3.Location = New System.Drawing.Point(0, 19)
        Me.CustomPanel3.Name = "CustomPanel3"
        Me.CustomPanel3.Size = New System.Drawing.Size(10, 479)
        Me.CustomPanel3.TabIndex = 8
        '
        'CustomPanel4
        '
        Me.CustomPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CustomPanel4.BackgroundColor1 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CustomPanel4.BackgroundColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CustomPanel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.CustomPanel4.GradientMode = LibCustomControl.UICustomPanel.CustomPanel.EnumGradientMode.Horizontal
        Me.CustomPanel4.Location = New System.Drawing.Point(982, 19)
        Me.CustomPanel4.Name = "CustomPanel4"
        Me.CustomPanel4.Size = New System.Drawing.Size(10, 479)
        Me.CustomPanel4.TabIndex = 9
        '
        'FormMasterUjiKasus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(992, 534)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.CustomPanel4)
        Me.Controls.Add(Me.CustomPanel3)
        Me.Controls.Add(Me.CustomPanel2)
        Me.Controls.Add(Me.CustomPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormMasterUjiKasus"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Master Uji Kasus"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents lbCase As System.Windows.Forms.ListBox
    Friend WithEvents btSaveAllDataToZero As System.Windows.Forms.Button
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents pnControl As System.Windows.Forms.Panel
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbbSubCase As System.Windows.Forms.ComboBox
    Friend WithEvents btAddSubCase As System.Windows.Forms.Button
    Friend WithEvents btAddCase As System.Windows.Forms.Button
    Friend WithEvents btExcelCase As System.Windows.Forms.Button
    Friend WithEvents btDeleteCase As System.Windows.Forms.Button
    Friend WithEvents btEditCase As System.Windows.Forms.Button
    Friend WithEvents btDeleteSubCase As System.Windows.Forms.Button
    Friend WithEvents btSave As System.Windows.Forms.Button
    Friend WithEvents btEditSubCase As System.Windows.Forms.Button
    Friend WithEvents cbAllowRuddToSpouses As System.Windows.Forms.CheckBox
    Friend WithEvents cbAllowRudd As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbbMazhab As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CustomPanel1 As LibCustomControl.UICustomPanel.CustomPanel
    Friend WithEvents CustomPanel2 As LibCustomControl.UICustomPanel.CustomPanel
    Friend WithEvents CustomPanel3 As LibCustomControl.UICustomPanel.CustomPanel
    Friend WithEvents CustomPanel4 As LibCustomControl.UICustomPanel.CustomPanel
End Class
