Partial Class FormMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMain))
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UjiKasusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LLProcess3 = New System.Windows.Forms.LinkLabel()
        Me.LLProcess2 = New System.Windows.Forms.LinkLabel()
        Me.LLProcess1 = New System.Windows.Forms.LinkLabel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.CustomPanel5 = New LibCustomControl.UICustomPanel.CustomPanel()
        Me.btTampilkanSettingLainnya = New System.Windows.Forms.Button()
        Me.CustomPanel7 = New LibCustomControl.UICustomPanel.CustomPanel()
        Me.btProcess = New System.Windows.Forms.Button()
        Me.gbUjiKasus = New System.Windows.Forms.GroupBox()
        Me.cbbSubCase = New System.Windows.Forms.ComboBox()
        Me.btToolTipUjiKasus = New System.Windows.Forms.Button()
        Me.cbbCase = New System.Windows.Forms.ComboBox()
        Me.gbHasilTampilan = New System.Windows.Forms.GroupBox()
        Me.cbbHasilTampilan = New System.Windows.Forms.ComboBox()
        Me.btToolTip1 = New System.Windows.Forms.Button()
        Me.gbMazhab = New System.Windows.Forms.GroupBox()
        Me.cbbMazhab = New System.Windows.Forms.ComboBox()
        Me.btToolTip2 = New System.Windows.Forms.Button()
        Me.CustomPanel6 = New LibCustomControl.UICustomPanel.CustomPanel()
        Me.gbWasiatWaris = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.nudJumlahWasiatWaris = New System.Windows.Forms.NumericUpDown()
        Me.rbWasiatWaris2 = New System.Windows.Forms.RadioButton()
        Me.btToolTip5 = New System.Windows.Forms.Button()
        Me.rbWasiatWaris1 = New System.Windows.Forms.RadioButton()
        Me.nudWasiatWaris1 = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.nudWasiatWaris2 = New System.Windows.Forms.NumericUpDown()
        Me.gbArRad = New System.Windows.Forms.GroupBox()
        Me.btToolTip4 = New System.Windows.Forms.Button()
        Me.btToolTip3 = New System.Windows.Forms.Button()
        Me.cbRudd = New System.Windows.Forms.CheckBox()
        Me.cbRuddToSpouse = New System.Windows.Forms.CheckBox()
        Me.gbJumlahHartaWaris = New System.Windows.Forms.GroupBox()
        Me.nudJumlahHutangPewaris = New System.Windows.Forms.NumericUpDown()
        Me.nudJumlahHartaWaris = New System.Windows.Forms.NumericUpDown()
        Me.btToolTipHutangDanBiayaLain = New System.Windows.Forms.Button()
        Me.lbJumlahHartaWarisBersih = New System.Windows.Forms.Label()
        Me.label0 = New System.Windows.Forms.Label()
        Me.btTooltipJumlahHartaWaris = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SCInputJumlahAhliWaris = New System.Windows.Forms.SplitContainer()
        Me.cpInputJumlahHartaWaris = New LibCustomControl.UICustomPanel.CustomPanel()
        Me.CustomPanel12 = New LibCustomControl.UICustomPanel.CustomPanel()
        Me.CustomPanel11 = New LibCustomControl.UICustomPanel.CustomPanel()
        Me.CustomPanel9 = New LibCustomControl.UICustomPanel.CustomPanel()
        Me.btHidePanelInput = New System.Windows.Forms.Button()
        Me.cpPanelInputLeft = New LibCustomControl.UICustomPanel.CustomPanel()
        Me.btShowPanelInput = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.pnResultText = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.btExcelText = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.pnResultTable = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.btExcelTable = New System.Windows.Forms.Button()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.pnResultGrafik = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.btExcelGrafik = New System.Windows.Forms.Button()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.LLMe = New System.Windows.Forms.LinkLabel()
        Me.CustomPanel1 = New LibCustomControl.UICustomPanel.CustomPanel()
        Me.CustomPanel2 = New LibCustomControl.UICustomPanel.CustomPanel()
        Me.pnLogo = New System.Windows.Forms.Panel()
        Me.llbDEFA = New System.Windows.Forms.LinkLabel()
        Me.CustomPanel3 = New LibCustomControl.UICustomPanel.CustomPanel()
        Me.CustomPanel4 = New LibCustomControl.UICustomPanel.CustomPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbMasterUjiKasus = New System.Windows.Forms.ToolStripButton()
        Me.tspHelp = New System.Windows.Forms.ToolStripSplitButton()
        Me.TentangFaraidhToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TentangAplikasiFASToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UcapanTerimaKasihToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TentangPembuatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.CustomPanel5.SuspendLayout()
        Me.CustomPanel7.SuspendLayout()
        Me.gbUjiKasus.SuspendLayout()
        Me.gbHasilTampilan.SuspendLayout()
        Me.gbMazhab.SuspendLayout()
        Me.CustomPanel6.SuspendLayout()
        Me.gbWasiatWaris.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.nudJumlahWasiatWaris, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudWasiatWaris1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudWasiatWaris2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbArRad.SuspendLayout()
        Me.gbJumlahHartaWaris.SuspendLayout()
        CType(Me.nudJumlahHutangPewaris, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudJumlahHartaWaris, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SCInputJumlahAhliWaris.Panel1.SuspendLayout()
        Me.SCInputJumlahAhliWaris.SuspendLayout()
        Me.CustomPanel9.SuspendLayout()
        Me.cpPanelInputLeft.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.pnResultText.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.pnResultTable.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.pnResultGrafik.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.CustomPanel1.SuspendLayout()
        Me.CustomPanel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'MasterToolStripMenuItem
        '
        Me.MasterToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UjiKasusToolStripMenuItem})
        Me.MasterToolStripMenuItem.Name = "MasterToolStripMenuItem"
        Me.MasterToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.MasterToolStripMenuItem.Text = "&Master"
        '
        'UjiKasusToolStripMenuItem
        '
        Me.UjiKasusToolStripMenuItem.Name = "UjiKasusToolStripMenuItem"
        Me.UjiKasusToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.UjiKasusToolStripMenuItem.Text = "&Uji Kasus"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'LLProcess3
        '
        Me.LLProcess3.AutoSize = True
        Me.LLProcess3.BackColor = System.Drawing.Color.Transparent
        Me.LLProcess3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLProcess3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LLProcess3.LinkColor = System.Drawing.Color.Black
        Me.LLProcess3.Location = New System.Drawing.Point(369, 3)
        Me.LLProcess3.Name = "LLProcess3"
        Me.LLProcess3.Size = New System.Drawing.Size(166, 13)
        Me.LLProcess3.TabIndex = 3
        Me.LLProcess3.TabStop = True
        Me.LLProcess3.Text = "Proses semua sub uji kasus"
        Me.LLProcess3.Visible = False
        '
        'LLProcess2
        '
        Me.LLProcess2.AutoSize = True
        Me.LLProcess2.BackColor = System.Drawing.Color.Transparent
        Me.LLProcess2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLProcess2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LLProcess2.LinkColor = System.Drawing.Color.Black
        Me.LLProcess2.Location = New System.Drawing.Point(11, 19)
        Me.LLProcess2.Name = "LLProcess2"
        Me.LLProcess2.Size = New System.Drawing.Size(317, 13)
        Me.LLProcess2.TabIndex = 2
        Me.LLProcess2.TabStop = True
        Me.LLProcess2.Text = "Proses semua group kasus dengan sub uji kasus acak"
        Me.LLProcess2.Visible = False
        '
        'LLProcess1
        '
        Me.LLProcess1.AutoSize = True
        Me.LLProcess1.BackColor = System.Drawing.Color.Transparent
        Me.LLProcess1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLProcess1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LLProcess1.LinkColor = System.Drawing.Color.Black
        Me.LLProcess1.Location = New System.Drawing.Point(11, 3)
        Me.LLProcess1.Name = "LLProcess1"
        Me.LLProcess1.Size = New System.Drawing.Size(338, 13)
        Me.LLProcess1.TabIndex = 1
        Me.LLProcess1.TabStop = True
        Me.LLProcess1.Text = "Proses semua group kasus dengan sub uji kasus pertama"
        Me.LLProcess1.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(10, 44)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1006, 627)
        Me.TabControl1.TabIndex = 4
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.SplitContainer1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(998, 602)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Uji Hitung Waris"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.AutoScroll = True
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.AutoScroll = True
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer1.Panel2.Controls.Add(Me.SCInputJumlahAhliWaris)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cpPanelInputLeft)
        Me.SplitContainer1.Size = New System.Drawing.Size(992, 596)
        Me.SplitContainer1.SplitterDistance = 169
        Me.SplitContainer1.TabIndex = 0
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer2.Panel1.Controls.Add(Me.CustomPanel5)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer2.Panel2.Controls.Add(Me.CustomPanel6)
        Me.SplitContainer2.Size = New System.Drawing.Size(992, 169)
        Me.SplitContainer2.SplitterDistance = 74
        Me.SplitContainer2.TabIndex = 22
        '
        'CustomPanel5
        '
        Me.CustomPanel5.BackColor = System.Drawing.SystemColors.Control
        Me.CustomPanel5.BackgroundColor1 = System.Drawing.Color.LightGreen
        Me.CustomPanel5.BackgroundColor2 = System.Drawing.Color.MintCream
        Me.CustomPanel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CustomPanel5.Controls.Add(Me.btTampilkanSettingLainnya)
        Me.CustomPanel5.Controls.Add(Me.CustomPanel7)
        Me.CustomPanel5.Controls.Add(Me.gbUjiKasus)
        Me.CustomPanel5.Controls.Add(Me.gbHasilTampilan)
        Me.CustomPanel5.Controls.Add(Me.gbMazhab)
        Me.CustomPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CustomPanel5.GradientMode = LibCustomControl.UICustomPanel.CustomPanel.EnumGradientMode.Vertical
        Me.CustomPanel5.Location = New System.Drawing.Point(0, 0)
        Me.CustomPanel5.Name = "CustomPanel5"
        Me.CustomPanel5.Size = New System.Drawing.Size(992, 74)
        Me.CustomPanel5.TabIndex = 6
        '
        'btTampilkanSettingLainnya
        '
        Me.btTampilkanSettingLainnya.BackColor = System.Drawing.Color.LightYellow
        Me.btTampilkanSettingLainnya.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btTampilkanSettingLainnya.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btTampilkanSettingLainnya.ForeColor = System.Drawing.Color.Black
        Me.btTampilkanSettingLainnya.Location = New System.Drawing.Point(715, 10)
        Me.btTampilkanSettingLainnya.Name = "btTampilkanSettingLainnya"
        Me.btTampilkanSettingLainnya.Size = New System.Drawing.Size(116, 41)
        Me.btTampilkanSettingLainnya.TabIndex = 7
        Me.btTampilkanSettingLainnya.Text = "Tampilkan Setting &Lainnya"
        Me.btTampilkanSettingLainnya.UseVisualStyleBackColor = False
        '
        'CustomPanel7
        '
        Me.CustomPanel7.BackColor = System.Drawing.SystemColors.Control
        Me.CustomPanel7.BackgroundColor1 = System.Drawing.Color.LightGreen
        Me.CustomPanel7.BackgroundColor2 = System.Drawing.Color.MintCream
        Me.CustomPanel7.Controls.Add(Me.btProcess)
        Me.CustomPanel7.Dock = System.Windows.Forms.DockStyle.Right
        Me.CustomPanel7.GradientMode = LibCustomControl.UICustomPanel.CustomPanel.EnumGradientMode.Vertical
        Me.CustomPanel7.Location = New System.Drawing.Point(835, 0)
        Me.CustomPanel7.Name = "CustomPanel7"
        Me.CustomPanel7.Size = New System.Drawing.Size(155, 72)
        Me.CustomPanel7.TabIndex = 6
        '
        'btProcess
        '
        Me.btProcess.BackColor = System.Drawing.Color.LightYellow
        Me.btProcess.BackgroundImage = CType(resources.GetObject("btProcess.BackgroundImage"), System.Drawing.Image)
        Me.btProcess.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btProcess.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btProcess.ForeColor = System.Drawing.Color.Black
        Me.btProcess.Location = New System.Drawing.Point(6, 10)
        Me.btProcess.Name = "btProcess"
        Me.btProcess.Size = New System.Drawing.Size(144, 41)
        Me.btProcess.TabIndex = 0
        Me.btProcess.Text = "&Proses / Hitung"
        Me.btProcess.UseVisualStyleBackColor = False
        '
        'gbUjiKasus
        '
        Me.gbUjiKasus.BackColor = System.Drawing.Color.Transparent
        Me.gbUjiKasus.Controls.Add(Me.cbbSubCase)
        Me.gbUjiKasus.Controls.Add(Me.btToolTipUjiKasus)
        Me.gbUjiKasus.Controls.Add(Me.cbbCase)
        Me.gbUjiKasus.Font = New System.Drawing.Font("Verdana", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbUjiKasus.ForeColor = System.Drawing.Color.Black
        Me.gbUjiKasus.Location = New System.Drawing.Point(305, 3)
        Me.gbUjiKasus.Name = "gbUjiKasus"
        Me.gbUjiKasus.Size = New System.Drawing.Size(404, 48)
        Me.gbUjiKasus.TabIndex = 5
        Me.gbUjiKasus.TabStop = False
        Me.gbUjiKasus.Text = "Uji Kasus"
        '
        'cbbSubCase
        '
        Me.cbbSubCase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbSubCase.FormattingEnabled = True
        Me.cbbSubCase.Location = New System.Drawing.Point(258, 18)
        Me.cbbSubCase.Name = "cbbSubCase"
        Me.cbbSubCase.Size = New System.Drawing.Size(136, 20)
        Me.cbbSubCase.TabIndex = 79
        '
        'btToolTipUjiKasus
        '
        Me.btToolTipUjiKasus.BackColor = System.Drawing.Color.LightYellow
        Me.btToolTipUjiKasus.BackgroundImage = CType(resources.GetObject("btToolTipUjiKasus.BackgroundImage"), System.Drawing.Image)
        Me.btToolTipUjiKasus.Location = New System.Drawing.Point(229, 16)
        Me.btToolTipUjiKasus.Name = "btToolTipUjiKasus"
        Me.btToolTipUjiKasus.Size = New System.Drawing.Size(23, 22)
        Me.btToolTipUjiKasus.TabIndex = 78
        Me.btToolTipUjiKasus.UseVisualStyleBackColor = False
        '
        'cbbCase
        '
        Me.cbbCase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbCase.FormattingEnabled = True
        Me.cbbCase.Location = New System.Drawing.Point(9, 18)
        Me.cbbCase.Name = "cbbCase"
        Me.cbbCase.Size = New System.Drawing.Size(214, 20)
        Me.cbbCase.TabIndex = 77
        '
        'gbHasilTampilan
        '
        Me.gbHasilTampilan.BackColor = System.Drawing.Color.Transparent
        Me.gbHasilTampilan.Controls.Add(Me.cbbHasilTampilan)
        Me.gbHasilTampilan.Controls.Add(Me.btToolTip1)
        Me.gbHasilTampilan.Font = New System.Drawing.Font("Verdana", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbHasilTampilan.ForeColor = System.Drawing.Color.Black
        Me.gbHasilTampilan.Location = New System.Drawing.Point(3, 3)
        Me.gbHasilTampilan.Name = "gbHasilTampilan"
        Me.gbHasilTampilan.Size = New System.Drawing.Size(139, 48)
        Me.gbHasilTampilan.TabIndex = 1
        Me.gbHasilTampilan.TabStop = False
        Me.gbHasilTampilan.Text = "Hasil Tampilan"
        '
        'cbbHasilTampilan
        '
        Me.cbbHasilTampilan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbHasilTampilan.FormattingEnabled = True
        Me.cbbHasilTampilan.Location = New System.Drawing.Point(6, 19)
        Me.cbbHasilTampilan.Name = "cbbHasilTampilan"
        Me.cbbHasilTampilan.Size = New System.Drawing.Size(98, 20)
        Me.cbbHasilTampilan.TabIndex = 78
        '
        'btToolTip1
        '
        Me.btToolTip1.BackColor = System.Drawing.Color.LightYellow
        Me.btToolTip1.BackgroundImage = CType(resources.GetObject("btToolTip1.BackgroundImage"), System.Drawing.Image)
        Me.btToolTip1.Location = New System.Drawing.Point(110, 17)
        Me.btToolTip1.Name = "btToolTip1"
        Me.btToolTip1.Size = New System.Drawing.Size(23, 22)
        Me.btToolTip1.TabIndex = 10
        Me.btToolTip1.UseVisualStyleBackColor = False
        '
        'gbMazhab
        '
        Me.gbMazhab.BackColor = System.Drawing.Color.Transparent
        Me.gbMazhab.Controls.Add(Me.cbbMazhab)
        Me.gbMazhab.Controls.Add(Me.btToolTip2)
        Me.gbMazhab.Font = New System.Drawing.Font("Verdana", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbMazhab.ForeColor = System.Drawing.Color.Black
        Me.gbMazhab.Location = New System.Drawing.Point(148, 3)
        Me.gbMazhab.Name = "gbMazhab"
        Me.gbMazhab.Size = New System.Drawing.Size(151, 48)
        Me.gbMazhab.TabIndex = 4
        Me.gbMazhab.TabStop = False
        Me.gbMazhab.Text = "Mazhab"
        '
        'cbbMazhab
        '
        Me.cbbMazhab.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbMazhab.FormattingEnabled = True
        Me.cbbMazhab.Location = New System.Drawing.Point(6, 18)
        Me.cbbMazhab.Name = "cbbMazhab"
        Me.cbbMazhab.Size = New System.Drawing.Size(110, 20)
        Me.cbbMazhab.TabIndex = 79
        '
        'btToolTip2
        '
        Me.btToolTip2.BackColor = System.Drawing.Color.LightYellow
        Me.btToolTip2.BackgroundImage = CType(resources.GetObject("btToolTip2.BackgroundImage"), System.Drawing.Image)
        Me.btToolTip2.Location = New System.Drawing.Point(122, 16)
        Me.btToolTip2.Name = "btToolTip2"
        Me.btToolTip2.Size = New System.Drawing.Size(23, 22)
        Me.btToolTip2.TabIndex = 11
        Me.btToolTip2.UseVisualStyleBackColor = False
        '
        'CustomPanel6
        '
        Me.CustomPanel6.BackColor = System.Drawing.SystemColors.Control
        Me.CustomPanel6.BackgroundColor1 = System.Drawing.Color.MintCream
        Me.CustomPanel6.BackgroundColor2 = System.Drawing.Color.LightGreen
        Me.CustomPanel6.Controls.Add(Me.gbWasiatWaris)
        Me.CustomPanel6.Controls.Add(Me.gbArRad)
        Me.CustomPanel6.Controls.Add(Me.gbJumlahHartaWaris)
        Me.CustomPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CustomPanel6.GradientMode = LibCustomControl.UICustomPanel.CustomPanel.EnumGradientMode.Vertical
        Me.CustomPanel6.Location = New System.Drawing.Point(0, 0)
        Me.CustomPanel6.Name = "CustomPanel6"
        Me.CustomPanel6.Size = New System.Drawing.Size(992, 91)
        Me.CustomPanel6.TabIndex = 6
        '
        'gbWasiatWaris
        '
        Me.gbWasiatWaris.BackColor = System.Drawing.Color.Transparent
        Me.gbWasiatWaris.Controls.Add(Me.GroupBox2)
        Me.gbWasiatWaris.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbWasiatWaris.ForeColor = System.Drawing.Color.Black
        Me.gbWasiatWaris.Location = New System.Drawing.Point(700, 4)
        Me.gbWasiatWaris.Name = "gbWasiatWaris"
        Me.gbWasiatWaris.Size = New System.Drawing.Size(214, 92)
        Me.gbWasiatWaris.TabIndex = 8
        Me.gbWasiatWaris.TabStop = False
        Me.gbWasiatWaris.Text = "Wasiat waris ke bukan ahli waris"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.nudJumlahWasiatWaris)
        Me.GroupBox2.Controls.Add(Me.rbWasiatWaris2)
        Me.GroupBox2.Controls.Add(Me.btToolTip5)
        Me.GroupBox2.Controls.Add(Me.rbWasiatWaris1)
        Me.GroupBox2.Controls.Add(Me.nudWasiatWaris1)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.nudWasiatWaris2)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 14)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(202, 72)
        Me.GroupBox2.TabIndex = 18
        Me.GroupBox2.TabStop = False
        '
        'nudJumlahWasiatWaris
        '
        Me.nudJumlahWasiatWaris.Increment = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudJumlahWasiatWaris.Location = New System.Drawing.Point(46, 43)
        Me.nudJumlahWasiatWaris.Maximum = New Decimal(New Integer() {-1530494977, 232830, 0, 0})
        Me.nudJumlahWasiatWaris.Name = "nudJumlahWasiatWaris"
        Me.nudJumlahWasiatWaris.Size = New System.Drawing.Size(120, 20)
        Me.nudJumlahWasiatWaris.TabIndex = 30
        Me.nudJumlahWasiatWaris.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudJumlahWasiatWaris.ThousandsSeparator = True
        '
        'rbWasiatWaris2
        '
        Me.rbWasiatWaris2.AutoSize = True
        Me.rbWasiatWaris2.Location = New System.Drawing.Point(17, 45)
        Me.rbWasiatWaris2.Name = "rbWasiatWaris2"
        Me.rbWasiatWaris2.Size = New System.Drawing.Size(14, 13)
        Me.rbWasiatWaris2.TabIndex = 20
        Me.rbWasiatWaris2.UseVisualStyleBackColor = True
        '
        'btToolTip5
        '
        Me.btToolTip5.BackColor = System.Drawing.Color.LightYellow
        Me.btToolTip5.BackgroundImage = CType(resources.GetObject("btToolTip5.BackgroundImage"), System.Drawing.Image)
        Me.btToolTip5.Location = New System.Drawing.Point(171, 12)
        Me.btToolTip5.Name = "btToolTip5"
        Me.btToolTip5.Size = New System.Drawing.Size(23, 22)
        Me.btToolTip5.TabIndex = 14
        Me.btToolTip5.UseVisualStyleBackColor = False
        '
        'rbWasiatWaris1
        '
        Me.rbWasiatWaris1.AutoSize = True
        Me.rbWasiatWaris1.Checked = True
        Me.rbWasiatWaris1.Location = New System.Drawing.Point(17, 18)
        Me.rbWasiatWaris1.Name = "rbWasiatWaris1"
        Me.rbWasiatWaris1.Size = New System.Drawing.Size(14, 13)
        Me.rbWasiatWaris1.TabIndex = 19
        Me.rbWasiatWaris1.TabStop = True
        Me.rbWasiatWaris1.UseVisualStyleBackColor = True
        '
        'nudWasiatWaris1
        '
        Me.nudWasiatWaris1.Location = New System.Drawing.Point(46, 14)
        Me.nudWasiatWaris1.Name = "nudWasiatWaris1"
        Me.nudWasiatWaris1.Size = New System.Drawing.Size(46, 20)
        Me.nudWasiatWaris1.TabIndex = 15
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(101, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(12, 13)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "/"
        '
        'nudWasiatWaris2
        '
        Me.nudWasiatWaris2.Location = New System.Drawing.Point(119, 14)
        Me.nudWasiatWaris2.Name = "nudWasiatWaris2"
        Me.nudWasiatWaris2.Size = New System.Drawing.Size(46, 20)
        Me.nudWasiatWaris2.TabIndex = 16
        '
        'gbArRad
        '
        Me.gbArRad.BackColor = System.Drawing.Color.Transparent
        Me.gbArRad.Controls.Add(Me.btToolTip4)
        Me.gbArRad.Controls.Add(Me.btToolTip3)
        Me.gbArRad.Controls.Add(Me.cbRudd)
        Me.gbArRad.Controls.Add(Me.cbRuddToSpouse)
        Me.gbArRad.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbArRad.ForeColor = System.Drawing.Color.Black
        Me.gbArRad.Location = New System.Drawing.Point(3, 4)
        Me.gbArRad.Name = "gbArRad"
        Me.gbArRad.Size = New System.Drawing.Size(339, 92)
        Me.gbArRad.TabIndex = 9
        Me.gbArRad.TabStop = False
        Me.gbArRad.Text = "Ar-Rad"
        '
        'btToolTip4
        '
        Me.btToolTip4.BackColor = System.Drawing.Color.LightYellow
        Me.btToolTip4.BackgroundImage = CType(resources.GetObject("btToolTip4.BackgroundImage"), System.Drawing.Image)
        Me.btToolTip4.Location = New System.Drawing.Point(310, 40)
        Me.btToolTip4.Name = "btToolTip4"
        Me.btToolTip4.Size = New System.Drawing.Size(23, 22)
        Me.btToolTip4.TabIndex = 13
        Me.btToolTip4.UseVisualStyleBackColor = False
        '
        'btToolTip3
        '
        Me.btToolTip3.BackColor = System.Drawing.Color.LightYellow
        Me.btToolTip3.BackgroundImage = CType(resources.GetObject("btToolTip3.BackgroundImage"), System.Drawing.Image)
        Me.btToolTip3.Location = New System.Drawing.Point(310, 16)
        Me.btToolTip3.Name = "btToolTip3"
        Me.btToolTip3.Size = New System.Drawing.Size(23, 22)
        Me.btToolTip3.TabIndex = 12
        Me.btToolTip3.UseVisualStyleBackColor = False
        '
        'cbRudd
        '
        Me.cbRudd.AutoSize = True
        Me.cbRudd.Checked = True
        Me.cbRudd.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbRudd.Location = New System.Drawing.Point(13, 19)
        Me.cbRudd.Name = "cbRudd"
        Me.cbRudd.Size = New System.Drawing.Size(212, 17)
        Me.cbRudd.TabIndex = 5
        Me.cbRudd.Text = "Memperbolehkan pengembalian "
        Me.cbRudd.UseVisualStyleBackColor = True
        '
        'cbRuddToSpouse
        '
        Me.cbRuddToSpouse.AutoSize = True
        Me.cbRuddToSpouse.Location = New System.Drawing.Point(13, 44)
        Me.cbRuddToSpouse.Name = "cbRuddToSpouse"
        Me.cbRuddToSpouse.Size = New System.Drawing.Size(302, 17)
        Me.cbRuddToSpouse.TabIndex = 6
        Me.cbRuddToSpouse.Text = "Memperbolehkan pengembalian ke Suami/Istri  "
        Me.cbRuddToSpouse.UseVisualStyleBackColor = True
        '
        'gbJumlahHartaWaris
        '
        Me.gbJumlahHartaWaris.BackColor = System.Drawing.Color.Transparent
        Me.gbJumlahHartaWaris.Controls.Add(Me.nudJumlahHutangPewaris)
        Me.gbJumlahHartaWaris.Controls.Add(Me.nudJumlahHartaWaris)
        Me.gbJumlahHartaWaris.Controls.Add(Me.btToolTipHutangDanBiayaLain)
        Me.gbJumlahHartaWaris.Controls.Add(Me.lbJumlahHartaWarisBersih)
        Me.gbJumlahHartaWaris.Controls.Add(Me.label0)
        Me.gbJumlahHartaWaris.Controls.Add(Me.btTooltipJumlahHartaWaris)
        Me.gbJumlahHartaWaris.Controls.Add(Me.Label4)
        Me.gbJumlahHartaWaris.Controls.Add(Me.Label3)
        Me.gbJumlahHartaWaris.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbJumlahHartaWaris.ForeColor = System.Drawing.Color.Black
        Me.gbJumlahHartaWaris.Location = New System.Drawing.Point(348, 4)
        Me.gbJumlahHartaWaris.Name = "gbJumlahHartaWaris"
        Me.gbJumlahHartaWaris.Size = New System.Drawing.Size(346, 92)
        Me.gbJumlahHartaWaris.TabIndex = 21
        Me.gbJumlahHartaWaris.TabStop = False
        Me.gbJumlahHartaWaris.Text = "Jumlah harta waris bersih"
        '
        'nudJumlahHutangPewaris
        '
        Me.nudJumlahHutangPewaris.Increment = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudJumlahHutangPewaris.Location = New System.Drawing.Point(172, 40)
        Me.nudJumlahHutangPewaris.Maximum = New Decimal(New Integer() {-1530494977, 232830, 0, 0})
        Me.nudJumlahHutangPewaris.Name = "nudJumlahHutangPewaris"
        Me.nudJumlahHutangPewaris.Size = New System.Drawing.Size(120, 20)
        Me.nudJumlahHutangPewaris.TabIndex = 29
        Me.nudJumlahHutangPewaris.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudJumlahHutangPewaris.ThousandsSeparator = True
        '
        'nudJumlahHartaWaris
        '
        Me.nudJumlahHartaWaris.Increment = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudJumlahHartaWaris.Location = New System.Drawing.Point(9, 40)
        Me.nudJumlahHartaWaris.Maximum = New Decimal(New Integer() {-1530494977, 232830, 0, 0})
        Me.nudJumlahHartaWaris.Name = "nudJumlahHartaWaris"
        Me.nudJumlahHartaWaris.Size = New System.Drawing.Size(120, 20)
        Me.nudJumlahHartaWaris.TabIndex = 28
        Me.nudJumlahHartaWaris.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudJumlahHartaWaris.ThousandsSeparator = True
        '
        'btToolTipHutangDanBiayaLain
        '
        Me.btToolTipHutangDanBiayaLain.BackColor = System.Drawing.Color.LightYellow
        Me.btToolTipHutangDanBiayaLain.BackgroundImage = CType(resources.GetObject("btToolTipHutangDanBiayaLain.BackgroundImage"), System.Drawing.Image)
        Me.btToolTipHutangDanBiayaLain.Location = New System.Drawing.Point(298, 38)
        Me.btToolTipHutangDanBiayaLain.Name = "btToolTipHutangDanBiayaLain"
        Me.btToolTipHutangDanBiayaLain.Size = New System.Drawing.Size(23, 22)
        Me.btToolTipHutangDanBiayaLain.TabIndex = 27
        Me.btToolTipHutangDanBiayaLain.UseVisualStyleBackColor = False
        '
        'lbJumlahHartaWarisBersih
        '
        Me.lbJumlahHartaWarisBersih.AutoSize = True
        Me.lbJumlahHartaWarisBersih.Location = New System.Drawing.Point(157, 64)
        Me.lbJumlahHartaWarisBersih.Name = "lbJumlahHartaWarisBersih"
        Me.lbJumlahHartaWarisBersih.Size = New System.Drawing.Size(154, 13)
        Me.lbJumlahHartaWarisBersih.TabIndex = 26
        Me.lbJumlahHartaWarisBersih.Text = "Jumlah harta waris bersih"
        '
        'label0
        '
        Me.label0.AutoSize = True
        Me.label0.Location = New System.Drawing.Point(6, 64)
        Me.label0.Name = "label0"
        Me.label0.Size = New System.Drawing.Size(154, 13)
        Me.label0.TabIndex = 25
        Me.label0.Text = "Jumlah harta waris bersih"
        '
        'btTooltipJumlahHartaWaris
        '
        Me.btTooltipJumlahHartaWaris.BackColor = System.Drawing.Color.LightYellow
        Me.btTooltipJumlahHartaWaris.BackgroundImage = CType(resources.GetObject("btTooltipJumlahHartaWaris.BackgroundImage"), System.Drawing.Image)
        Me.btTooltipJumlahHartaWaris.Location = New System.Drawing.Point(135, 39)
        Me.btTooltipJumlahHartaWaris.Name = "btTooltipJumlahHartaWaris"
        Me.btTooltipJumlahHartaWaris.Size = New System.Drawing.Size(23, 22)
        Me.btTooltipJumlahHartaWaris.TabIndex = 24
        Me.btTooltipJumlahHartaWaris.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(169, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(176, 13)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Jumlah Hutang dan Biaya lain"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(118, 13)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "Jumlah Harta Waris"
        '
        'SCInputJumlahAhliWaris
        '
        Me.SCInputJumlahAhliWaris.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SCInputJumlahAhliWaris.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SCInputJumlahAhliWaris.Location = New System.Drawing.Point(39, 0)
        Me.SCInputJumlahAhliWaris.Name = "SCInputJumlahAhliWaris"
        '
        'SCInputJumlahAhliWaris.Panel1
        '
        Me.SCInputJumlahAhliWaris.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.SCInputJumlahAhliWaris.Panel1.Controls.Add(Me.cpInputJumlahHartaWaris)
        Me.SCInputJumlahAhliWaris.Panel1.Controls.Add(Me.CustomPanel12)
        Me.SCInputJumlahAhliWaris.Panel1.Controls.Add(Me.CustomPanel11)
        Me.SCInputJumlahAhliWaris.Panel1.Controls.Add(Me.CustomPanel9)
        '
        'SCInputJumlahAhliWaris.Panel2
        '
        Me.SCInputJumlahAhliWaris.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.SCInputJumlahAhliWaris.Size = New System.Drawing.Size(953, 423)
        Me.SCInputJumlahAhliWaris.SplitterDistance = 248
        Me.SCInputJumlahAhliWaris.TabIndex = 15
        '
        'cpInputJumlahHartaWaris
        '
        Me.cpInputJumlahHartaWaris.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.cpInputJumlahHartaWaris.BackgroundColor1 = System.Drawing.SystemColors.ControlDarkDark
        Me.cpInputJumlahHartaWaris.BackgroundColor2 = System.Drawing.SystemColors.ControlDarkDark
        Me.cpInputJumlahHartaWaris.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cpInputJumlahHartaWaris.GradientMode = LibCustomControl.UICustomPanel.CustomPanel.EnumGradientMode.Vertical
        Me.cpInputJumlahHartaWaris.Location = New System.Drawing.Point(0, 29)
        Me.cpInputJumlahHartaWaris.Name = "cpInputJumlahHartaWaris"
        Me.cpInputJumlahHartaWaris.Size = New System.Drawing.Size(238, 384)
        Me.cpInputJumlahHartaWaris.TabIndex = 9
        '
        'CustomPanel12
        '
        Me.CustomPanel12.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.CustomPanel12.BackgroundColor1 = System.Drawing.Color.MediumSeaGreen
        Me.CustomPanel12.BackgroundColor2 = System.Drawing.Color.MediumSeaGreen
        Me.CustomPanel12.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CustomPanel12.GradientMode = LibCustomControl.UICustomPanel.CustomPanel.EnumGradientMode.Vertical
        Me.CustomPanel12.Location = New System.Drawing.Point(0, 413)
        Me.CustomPanel12.Name = "CustomPanel12"
        Me.CustomPanel12.Size = New System.Drawing.Size(238, 10)
        Me.CustomPanel12.TabIndex = 14
        '
        'CustomPanel11
        '
        Me.CustomPanel11.BackColor = System.Drawing.Color.LightGreen
        Me.CustomPanel11.BackgroundColor1 = System.Drawing.Color.LightGreen
        Me.CustomPanel11.BackgroundColor2 = System.Drawing.Color.MediumSeaGreen
        Me.CustomPanel11.Dock = System.Windows.Forms.DockStyle.Right
        Me.CustomPanel11.GradientMode = LibCustomControl.UICustomPanel.CustomPanel.EnumGradientMode.Vertical
        Me.CustomPanel11.Location = New System.Drawing.Point(238, 29)
        Me.CustomPanel11.Name = "CustomPanel11"
        Me.CustomPanel11.Size = New System.Drawing.Size(10, 394)
        Me.CustomPanel11.TabIndex = 13
        '
        'CustomPanel9
        '
        Me.CustomPanel9.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.CustomPanel9.BackgroundColor1 = System.Drawing.Color.MintCream
        Me.CustomPanel9.BackgroundColor2 = System.Drawing.Color.LightGreen
        Me.CustomPanel9.Controls.Add(Me.btHidePanelInput)
        Me.CustomPanel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.CustomPanel9.Font = New System.Drawing.Font("Verdana", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomPanel9.GradientMode = LibCustomControl.UICustomPanel.CustomPanel.EnumGradientMode.Vertical
        Me.CustomPanel9.Location = New System.Drawing.Point(0, 0)
        Me.CustomPanel9.Name = "CustomPanel9"
        Me.CustomPanel9.Size = New System.Drawing.Size(248, 29)
        Me.CustomPanel9.TabIndex = 10
        '
        'btHidePanelInput
        '
        Me.btHidePanelInput.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btHidePanelInput.BackColor = System.Drawing.Color.Gainsboro
        Me.btHidePanelInput.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btHidePanelInput.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btHidePanelInput.Font = New System.Drawing.Font("Verdana", 5.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btHidePanelInput.Location = New System.Drawing.Point(209, 6)
        Me.btHidePanelInput.Name = "btHidePanelInput"
        Me.btHidePanelInput.Size = New System.Drawing.Size(29, 20)
        Me.btHidePanelInput.TabIndex = 0
        Me.btHidePanelInput.Text = "<<"
        Me.btHidePanelInput.UseVisualStyleBackColor = False
        '
        'cpPanelInputLeft
        '
        Me.cpPanelInputLeft.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.cpPanelInputLeft.BackgroundColor1 = System.Drawing.Color.LightGreen
        Me.cpPanelInputLeft.BackgroundColor2 = System.Drawing.Color.MediumSeaGreen
        Me.cpPanelInputLeft.Controls.Add(Me.btShowPanelInput)
        Me.cpPanelInputLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.cpPanelInputLeft.Font = New System.Drawing.Font("Verdana", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cpPanelInputLeft.GradientMode = LibCustomControl.UICustomPanel.CustomPanel.EnumGradientMode.Vertical
        Me.cpPanelInputLeft.Location = New System.Drawing.Point(0, 0)
        Me.cpPanelInputLeft.Name = "cpPanelInputLeft"
        Me.cpPanelInputLeft.Size = New System.Drawing.Size(39, 423)
        Me.cpPanelInputLeft.TabIndex = 12
        Me.cpPanelInputLeft.Visible = False
        '
        'btShowPanelInput
        '
        Me.btShowPanelInput.BackColor = System.Drawing.Color.Gainsboro
        Me.btShowPanelInput.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btShowPanelInput.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btShowPanelInput.Font = New System.Drawing.Font("Verdana", 5.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btShowPanelInput.Location = New System.Drawing.Point(4, 203)
        Me.btShowPanelInput.Name = "btShowPanelInput"
        Me.btShowPanelInput.Size = New System.Drawing.Size(29, 20)
        Me.btShowPanelInput.TabIndex = 0
        Me.btShowPanelInput.Text = ">>"
        Me.btShowPanelInput.UseVisualStyleBackColor = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.pnResultText)
        Me.TabPage2.Controls.Add(Me.Panel8)
        Me.TabPage2.Controls.Add(Me.Panel7)
        Me.TabPage2.Controls.Add(Me.Panel6)
        Me.TabPage2.Controls.Add(Me.Panel5)
        Me.TabPage2.Location = New System.Drawing.Point(4, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(998, 604)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Hasil (Teks)"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'pnResultText
        '
        Me.pnResultText.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnResultText.Controls.Add(Me.Label2)
        Me.pnResultText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnResultText.Location = New System.Drawing.Point(14, 18)
        Me.pnResultText.Name = "pnResultText"
        Me.pnResultText.Size = New System.Drawing.Size(971, 548)
        Me.pnResultText.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(241, 271)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(489, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Belum ada hasil yang ditampilkan. Klik tombol Proses untuk melakukan perhitungan"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.MintCream
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel8.Location = New System.Drawing.Point(985, 18)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(10, 548)
        Me.Panel8.TabIndex = 3
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.MintCream
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel7.Location = New System.Drawing.Point(3, 18)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(11, 548)
        Me.Panel7.TabIndex = 2
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.MintCream
        Me.Panel6.Controls.Add(Me.btExcelText)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(3, 566)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(992, 35)
        Me.Panel6.TabIndex = 1
        '
        'btExcelText
        '
        Me.btExcelText.BackColor = System.Drawing.Color.LightYellow
        Me.btExcelText.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExcelText.ForeColor = System.Drawing.Color.Black
        Me.btExcelText.Location = New System.Drawing.Point(11, 3)
        Me.btExcelText.Name = "btExcelText"
        Me.btExcelText.Size = New System.Drawing.Size(75, 29)
        Me.btExcelText.TabIndex = 0
        Me.btExcelText.Text = "E&xcel"
        Me.btExcelText.UseVisualStyleBackColor = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.MintCream
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(3, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(992, 15)
        Me.Panel5.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.pnResultTable)
        Me.TabPage3.Controls.Add(Me.Panel15)
        Me.TabPage3.Controls.Add(Me.Panel16)
        Me.TabPage3.Controls.Add(Me.Panel17)
        Me.TabPage3.Controls.Add(Me.Panel18)
        Me.TabPage3.Location = New System.Drawing.Point(4, 21)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(998, 604)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Hasil (Tabel)"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'pnResultTable
        '
        Me.pnResultTable.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnResultTable.Controls.Add(Me.Label5)
        Me.pnResultTable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnResultTable.Location = New System.Drawing.Point(11, 15)
        Me.pnResultTable.Name = "pnResultTable"
        Me.pnResultTable.Size = New System.Drawing.Size(977, 554)
        Me.pnResultTable.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(244, 274)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(489, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Belum ada hasil yang ditampilkan. Klik tombol Proses untuk melakukan perhitungan"
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.MintCream
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel15.Location = New System.Drawing.Point(988, 15)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(10, 554)
        Me.Panel15.TabIndex = 8
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.MintCream
        Me.Panel16.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel16.Location = New System.Drawing.Point(0, 15)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(11, 554)
        Me.Panel16.TabIndex = 7
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.MintCream
        Me.Panel17.Controls.Add(Me.btExcelTable)
        Me.Panel17.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel17.Location = New System.Drawing.Point(0, 569)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(998, 35)
        Me.Panel17.TabIndex = 6
        '
        'btExcelTable
        '
        Me.btExcelTable.BackColor = System.Drawing.Color.LightYellow
        Me.btExcelTable.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExcelTable.ForeColor = System.Drawing.Color.Black
        Me.btExcelTable.Location = New System.Drawing.Point(11, 3)
        Me.btExcelTable.Name = "btExcelTable"
        Me.btExcelTable.Size = New System.Drawing.Size(75, 30)
        Me.btExcelTable.TabIndex = 0
        Me.btExcelTable.Text = "E&xcel"
        Me.btExcelTable.UseVisualStyleBackColor = False
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.MintCream
        Me.Panel18.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel18.Location = New System.Drawing.Point(0, 0)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(998, 15)
        Me.Panel18.TabIndex = 5
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.pnResultGrafik)
        Me.TabPage4.Controls.Add(Me.Panel19)
        Me.TabPage4.Controls.Add(Me.Panel20)
        Me.TabPage4.Controls.Add(Me.Panel21)
        Me.TabPage4.Controls.Add(Me.Panel22)
        Me.TabPage4.Location = New System.Drawing.Point(4, 21)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(998, 604)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Hasil (Grafik)"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'pnResultGrafik
        '
        Me.pnResultGrafik.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnResultGrafik.Controls.Add(Me.Label6)
        Me.pnResultGrafik.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnResultGrafik.Location = New System.Drawing.Point(11, 15)
        Me.pnResultGrafik.Name = "pnResultGrafik"
        Me.pnResultGrafik.Size = New System.Drawing.Size(977, 554)
        Me.pnResultGrafik.TabIndex = 14
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(244, 274)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(489, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Belum ada hasil yang ditampilkan. Klik tombol Proses untuk melakukan perhitungan"
        '
        'Panel19
        '
        Me.Panel19.BackColor = System.Drawing.Color.MintCream
        Me.Panel19.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel19.Location = New System.Drawing.Point(988, 15)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(10, 554)
        Me.Panel19.TabIndex = 13
        '
        'Panel20
        '
        Me.Panel20.BackColor = System.Drawing.Color.MintCream
        Me.Panel20.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel20.Location = New System.Drawing.Point(0, 15)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(11, 554)
        Me.Panel20.TabIndex = 12
        '
        'Panel21
        '
        Me.Panel21.BackColor = System.Drawing.Color.MintCream
        Me.Panel21.Controls.Add(Me.btExcelGrafik)
        Me.Panel21.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel21.Location = New System.Drawing.Point(0, 569)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(998, 35)
        Me.Panel21.TabIndex = 11
        '
        'btExcelGrafik
        '
        Me.btExcelGrafik.BackColor = System.Drawing.Color.LightYellow
        Me.btExcelGrafik.ForeColor = System.Drawing.Color.Black
        Me.btExcelGrafik.Location = New System.Drawing.Point(11, 3)
        Me.btExcelGrafik.Name = "btExcelGrafik"
        Me.btExcelGrafik.Size = New System.Drawing.Size(75, 30)
        Me.btExcelGrafik.TabIndex = 0
        Me.btExcelGrafik.Text = "E&xcel"
        Me.btExcelGrafik.UseVisualStyleBackColor = False
        Me.btExcelGrafik.Visible = False
        '
        'Panel22
        '
        Me.Panel22.BackColor = System.Drawing.Color.MintCream
        Me.Panel22.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel22.Location = New System.Drawing.Point(0, 0)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(998, 15)
        Me.Panel22.TabIndex = 10
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(14, 18)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(928, 590)
        Me.Panel9.TabIndex = 4
        '
        'Panel10
        '
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel10.Location = New System.Drawing.Point(942, 18)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(10, 590)
        Me.Panel10.TabIndex = 3
        '
        'Panel11
        '
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel11.Location = New System.Drawing.Point(3, 18)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(11, 590)
        Me.Panel11.TabIndex = 2
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.Button2)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel12.Location = New System.Drawing.Point(3, 608)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(949, 35)
        Me.Panel12.TabIndex = 1
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(11, 6)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "E&xcel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Panel13
        '
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel13.Location = New System.Drawing.Point(3, 3)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(949, 15)
        Me.Panel13.TabIndex = 0
        '
        'LLMe
        '
        Me.LLMe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LLMe.AutoSize = True
        Me.LLMe.BackColor = System.Drawing.Color.Transparent
        Me.LLMe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLMe.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LLMe.LinkColor = System.Drawing.Color.Black
        Me.LLMe.Location = New System.Drawing.Point(938, 1)
        Me.LLMe.Name = "LLMe"
        Me.LLMe.Size = New System.Drawing.Size(78, 13)
        Me.LLMe.TabIndex = 1
        Me.LLMe.TabStop = True
        Me.LLMe.Text = "KUA TELTEZA"
        Me.LLMe.Visible = False
        '
        'CustomPanel1
        '
        Me.CustomPanel1.BackColor = System.Drawing.SystemColors.Control
        Me.CustomPanel1.BackgroundColor1 = System.Drawing.Color.LightGreen
        Me.CustomPanel1.BackgroundColor2 = System.Drawing.Color.Green
        Me.CustomPanel1.Controls.Add(Me.LLMe)
        Me.CustomPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CustomPanel1.GradientMode = LibCustomControl.UICustomPanel.CustomPanel.EnumGradientMode.Vertical
        Me.CustomPanel1.Location = New System.Drawing.Point(0, 27)
        Me.CustomPanel1.Name = "CustomPanel1"
        Me.CustomPanel1.Size = New System.Drawing.Size(1026, 17)
        Me.CustomPanel1.TabIndex = 5
        '
        'CustomPanel2
        '
        Me.CustomPanel2.BackColor = System.Drawing.SystemColors.Control
        Me.CustomPanel2.BackgroundColor1 = System.Drawing.Color.MediumSeaGreen
        Me.CustomPanel2.BackgroundColor2 = System.Drawing.Color.DarkGreen
        Me.CustomPanel2.Controls.Add(Me.pnLogo)
        Me.CustomPanel2.Controls.Add(Me.llbDEFA)
        Me.CustomPanel2.Controls.Add(Me.LLProcess1)
        Me.CustomPanel2.Controls.Add(Me.LLProcess3)
        Me.CustomPanel2.Controls.Add(Me.LLProcess2)
        Me.CustomPanel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CustomPanel2.GradientMode = LibCustomControl.UICustomPanel.CustomPanel.EnumGradientMode.Vertical
        Me.CustomPanel2.Location = New System.Drawing.Point(10, 671)
        Me.CustomPanel2.Name = "CustomPanel2"
        Me.CustomPanel2.Size = New System.Drawing.Size(1006, 49)
        Me.CustomPanel2.TabIndex = 6
        '
        'pnLogo
        '
        Me.pnLogo.BackColor = System.Drawing.Color.Transparent
        Me.pnLogo.BackgroundImage = CType(resources.GetObject("pnLogo.BackgroundImage"), System.Drawing.Image)
        Me.pnLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pnLogo.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnLogo.Location = New System.Drawing.Point(969, 0)
        Me.pnLogo.Name = "pnLogo"
        Me.pnLogo.Size = New System.Drawing.Size(37, 49)
        Me.pnLogo.TabIndex = 25
        Me.pnLogo.Visible = False
        '
        'llbZALRENEX
        '
        Me.llbDEFA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.llbDEFA.AutoSize = True
        Me.llbDEFA.BackColor = System.Drawing.Color.Transparent
        Me.llbDEFA.Font = New System.Drawing.Font("Verdana", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llbDEFA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.llbDEFA.LinkColor = System.Drawing.Color.Black
        Me.llbDEFA.Location = New System.Drawing.Point(829, 19)
        Me.llbDEFA.Name = "llbZALRENEX"
        Me.llbDEFA.Size = New System.Drawing.Size(135, 13)
        Me.llbDEFA.TabIndex = 4
        Me.llbDEFA.TabStop = True
        Me.llbDEFA.Text = "ZALRENEX TECHNOLOGIES"
        Me.llbDEFA.Visible = False
        '
        'CustomPanel3
        '
        Me.CustomPanel3.BackColor = System.Drawing.Color.PaleGreen
        Me.CustomPanel3.BackgroundColor1 = System.Drawing.Color.SeaGreen
        Me.CustomPanel3.BackgroundColor2 = System.Drawing.Color.SeaGreen
        Me.CustomPanel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.CustomPanel3.GradientMode = LibCustomControl.UICustomPanel.CustomPanel.EnumGradientMode.Vertical
        Me.CustomPanel3.Location = New System.Drawing.Point(0, 44)
        Me.CustomPanel3.Name = "CustomPanel3"
        Me.CustomPanel3.Size = New System.Drawing.Size(10, 676)
        Me.CustomPanel3.TabIndex = 7
        '
        'CustomPanel4
        '
        Me.CustomPanel4.BackColor = System.Drawing.Color.SeaGreen
        Me.CustomPanel4.BackgroundColor1 = System.Drawing.Color.SeaGreen
        Me.CustomPanel4.BackgroundColor2 = System.Drawing.Color.SeaGreen
        Me.CustomPanel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.CustomPanel4.GradientMode = LibCustomControl.UICustomPanel.CustomPanel.EnumGradientMode.HorizontalCenter
        Me.CustomPanel4.Location = New System.Drawing.Point(1016, 44)
        Me.CustomPanel4.Name = "CustomPanel4"
        Me.CustomPanel4.Size = New System.Drawing.Size(10, 676)
        Me.CustomPanel4.TabIndex = 8
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.ToolStrip1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1026, 27)
        Me.Panel1.TabIndex = 9
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.LightGreen
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbMasterUjiKasus, Me.tspHelp})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1026, 25)
        Me.ToolStrip1.TabIndex = 10
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbMasterUjiKasus
        '
        Me.tsbMasterUjiKasus.Image = CType(resources.GetObject("tsbMasterUjiKasus.Image"), System.Drawing.Image)
        Me.tsbMasterUjiKasus.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbMasterUjiKasus.Name = "tsbMasterUjiKasus"
        Me.tsbMasterUjiKasus.Size = New System.Drawing.Size(113, 22)
        Me.tsbMasterUjiKasus.Text = "Master Uji Kasus"
        '
        'tspHelp
        '
        Me.tspHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TentangFaraidhToolStripMenuItem, Me.TentangAplikasiFASToolStripMenuItem, Me.UcapanTerimaKasihToolStripMenuItem, Me.TentangPembuatToolStripMenuItem})
        Me.tspHelp.Image = CType(resources.GetObject("tspHelp.Image"), System.Drawing.Image)
        Me.tspHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tspHelp.Name = "tspHelp"
        Me.tspHelp.Size = New System.Drawing.Size(159, 22)
        Me.tspHelp.Text = "Bantuan dan Informasi"
        '
        'TentangFaraidhToolStripMenuItem
        '
        Me.TentangFaraidhToolStripMenuItem.Image = CType(resources.GetObject("TentangFaraidhToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TentangFaraidhToolStripMenuItem.Name = "TentangFaraidhToolStripMenuItem"
        Me.TentangFaraidhToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.TentangFaraidhToolStripMenuItem.Text = "Tentang Sistem Waris Islam (&Faraidh)"
        '
        'TentangAplikasiFASToolStripMenuItem
        '
        Me.TentangAplikasiFASToolStripMenuItem.Image = CType(resources.GetObject("TentangAplikasiFASToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TentangAplikasiFASToolStripMenuItem.Name = "TentangAplikasiFASToolStripMenuItem"
        Me.TentangAplikasiFASToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.TentangAplikasiFASToolStripMenuItem.Text = "Tentang &Aplikasi FAS"
        '
        'UcapanTerimaKasihToolStripMenuItem
        '
        Me.UcapanTerimaKasihToolStripMenuItem.Image = CType(resources.GetObject("UcapanTerimaKasihToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UcapanTerimaKasihToolStripMenuItem.Name = "UcapanTerimaKasihToolStripMenuItem"
        Me.UcapanTerimaKasihToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.UcapanTerimaKasihToolStripMenuItem.Text = "&Ucapan &Terima Kasih"
        '
        'TentangPembuatToolStripMenuItem
        '
        Me.TentangPembuatToolStripMenuItem.Image = CType(resources.GetObject("TentangPembuatToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TentangPembuatToolStripMenuItem.Name = "TentangPembuatToolStripMenuItem"
        Me.TentangPembuatToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.TentangPembuatToolStripMenuItem.Text = "Tentang &Pembuat"
        Me.TentangPembuatToolStripMenuItem.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 720)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1026, 22)
        Me.StatusStrip1.TabIndex = 11
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Green
        Me.ClientSize = New System.Drawing.Size(1026, 742)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.CustomPanel2)
        Me.Controls.Add(Me.CustomPanel4)
        Me.Controls.Add(Me.CustomPanel3)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.CustomPanel1)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Faraidh Application System (FAS V 1.0)"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.CustomPanel5.ResumeLayout(False)
        Me.CustomPanel7.ResumeLayout(False)
        Me.gbUjiKasus.ResumeLayout(False)
        Me.gbHasilTampilan.ResumeLayout(False)
        Me.gbMazhab.ResumeLayout(False)
        Me.CustomPanel6.ResumeLayout(False)
        Me.gbWasiatWaris.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.nudJumlahWasiatWaris, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudWasiatWaris1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudWasiatWaris2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbArRad.ResumeLayout(False)
        Me.gbArRad.PerformLayout()
        Me.gbJumlahHartaWaris.ResumeLayout(False)
        Me.gbJumlahHartaWaris.PerformLayout()
        CType(Me.nudJumlahHutangPewaris, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudJumlahHartaWaris, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SCInputJumlahAhliWaris.Panel1.ResumeLayout(False)
        Me.SCInputJumlahAhliWaris.ResumeLayout(False)
        Me.CustomPanel9.ResumeLayout(False)
        Me.cpPanelInputLeft.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.pnResultText.ResumeLayout(False)
        Me.pnResultText.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.pnResultTable.ResumeLayout(False)
        Me.pnResultTable.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.pnResultGrafik.ResumeLayout(False)
        Me.pnResultGrafik.PerformLayout()
        Me.Panel21.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.CustomPanel1.ResumeLayout(False)
        Me.CustomPanel1.PerformLayout()
        Me.CustomPanel2.ResumeLayout(False)
        Me.CustomPanel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
