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
        Me.cpnTop = New LibCustomControl.UICustomPanel.CustomPanel()
        Me.cbbSubCase = New System.Windows.Forms.ComboBox()
        Me.cbbMazhab = New System.Windows.Forms.ComboBox()
        Me.cbbCase = New System.Windows.Forms.ComboBox()
        Me.lbJumlahHartaWarisBersih = New System.Windows.Forms.Label()
        Me.btToolTipUjiKasus = New System.Windows.Forms.Button()
        Me.label0 = New System.Windows.Forms.Label()
        Me.btToolTip2 = New System.Windows.Forms.Button()
        Me.cbbHasilTampilan = New System.Windows.Forms.ComboBox()
        Me.btToolTip1 = New System.Windows.Forms.Button()
        Me.btProcess = New System.Windows.Forms.Button()
        Me.SCInputJumlahAhliWaris = New System.Windows.Forms.SplitContainer()
        Me.cpInputJumlahHartaWaris = New LibCustomControl.UICustomPanel.CustomPanel()
        Me.CustomPanel12 = New LibCustomControl.UICustomPanel.CustomPanel()
        Me.CustomPanel11 = New LibCustomControl.UICustomPanel.CustomPanel()
        Me.CustomPanel9 = New LibCustomControl.UICustomPanel.CustomPanel()
        Me.btHidePanelInput = New System.Windows.Forms.Button()
        Me.pmMiddleRight = New System.Windows.Forms.Panel()
        Me.pnMiddleRightBottom = New System.Windows.Forms.Panel()
        Me.cpnMiddleRightTop = New LibCustomControl.UICustomPanel.CustomPanel()
        Me.gbWasiatWaris = New System.Windows.Forms.GroupBox()
        Me.nudJumlahWasiatWaris = New System.Windows.Forms.NumericUpDown()
        Me.nudWasiatWaris1 = New System.Windows.Forms.NumericUpDown()
        Me.rbWasiatWaris1 = New System.Windows.Forms.RadioButton()
        Me.rbWasiatWaris2 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.nudWasiatWaris2 = New System.Windows.Forms.NumericUpDown()
        Me.btToolTip5 = New System.Windows.Forms.Button()
        Me.gbArRad = New System.Windows.Forms.GroupBox()
        Me.btToolTip4 = New System.Windows.Forms.Button()
        Me.btToolTip3 = New System.Windows.Forms.Button()
        Me.cbRudd = New System.Windows.Forms.CheckBox()
        Me.cbRuddToSpouse = New System.Windows.Forms.CheckBox()
        Me.gbJumlahHartaWaris = New System.Windows.Forms.GroupBox()
        Me.nudJumlahHutangPewaris = New System.Windows.Forms.NumericUpDown()
        Me.nudJumlahHartaWaris = New System.Windows.Forms.NumericUpDown()
        Me.btToolTipHutangDanBiayaLain = New System.Windows.Forms.Button()
        Me.btTooltipJumlahHartaWaris = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cpPanelInputLeft = New LibCustomControl.UICustomPanel.CustomPanel()
        Me.btShowPanelInput = New System.Windows.Forms.Button()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.CustomPanel1 = New LibCustomControl.UICustomPanel.CustomPanel()
        Me.cpnBottom = New LibCustomControl.UICustomPanel.CustomPanel()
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
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnMain = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cpnTop.SuspendLayout()
        CType(Me.SCInputJumlahAhliWaris, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SCInputJumlahAhliWaris.Panel1.SuspendLayout()
        Me.SCInputJumlahAhliWaris.Panel2.SuspendLayout()
        Me.SCInputJumlahAhliWaris.SuspendLayout()
        Me.CustomPanel9.SuspendLayout()
        Me.pmMiddleRight.SuspendLayout()
        Me.pnMiddleRightBottom.SuspendLayout()
        Me.cpnMiddleRightTop.SuspendLayout()
        Me.gbWasiatWaris.SuspendLayout()
        CType(Me.nudJumlahWasiatWaris, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudWasiatWaris1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudWasiatWaris2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbArRad.SuspendLayout()
        Me.gbJumlahHartaWaris.SuspendLayout()
        CType(Me.nudJumlahHutangPewaris, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudJumlahHartaWaris, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cpPanelInputLeft.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.cpnBottom.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.pnMain.SuspendLayout()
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
        'cpnTop
        '
        Me.cpnTop.BackColor = System.Drawing.SystemColors.Control
        Me.cpnTop.BackgroundColor1 = System.Drawing.Color.LightBlue
        Me.cpnTop.BackgroundColor2 = System.Drawing.Color.MintCream
        Me.cpnTop.Controls.Add(Me.Label2)
        Me.cpnTop.Controls.Add(Me.cbbSubCase)
        Me.cpnTop.Controls.Add(Me.cbbMazhab)
        Me.cpnTop.Controls.Add(Me.cbbCase)
        Me.cpnTop.Controls.Add(Me.lbJumlahHartaWarisBersih)
        Me.cpnTop.Controls.Add(Me.btToolTipUjiKasus)
        Me.cpnTop.Controls.Add(Me.label0)
        Me.cpnTop.Controls.Add(Me.btToolTip2)
        Me.cpnTop.Controls.Add(Me.cbbHasilTampilan)
        Me.cpnTop.Controls.Add(Me.btToolTip1)
        Me.cpnTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.cpnTop.GradientMode = LibCustomControl.UICustomPanel.CustomPanel.EnumGradientMode.Vertical
        Me.cpnTop.Location = New System.Drawing.Point(5, 32)
        Me.cpnTop.Name = "cpnTop"
        Me.cpnTop.Size = New System.Drawing.Size(1010, 26)
        Me.cpnTop.TabIndex = 6
        '
        'cbbSubCase
        '
        Me.cbbSubCase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbSubCase.FormattingEnabled = True
        Me.cbbSubCase.Location = New System.Drawing.Point(484, 3)
        Me.cbbSubCase.Name = "cbbSubCase"
        Me.cbbSubCase.Size = New System.Drawing.Size(136, 21)
        Me.cbbSubCase.TabIndex = 79
        '
        'cbbMazhab
        '
        Me.cbbMazhab.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbMazhab.FormattingEnabled = True
        Me.cbbMazhab.Location = New System.Drawing.Point(100, 3)
        Me.cbbMazhab.Name = "cbbMazhab"
        Me.cbbMazhab.Size = New System.Drawing.Size(110, 21)
        Me.cbbMazhab.TabIndex = 79
        '
        'cbbCase
        '
        Me.cbbCase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbCase.FormattingEnabled = True
        Me.cbbCase.Location = New System.Drawing.Point(240, 3)
        Me.cbbCase.Name = "cbbCase"
        Me.cbbCase.Size = New System.Drawing.Size(214, 21)
        Me.cbbCase.TabIndex = 77
        '
        'lbJumlahHartaWarisBersih
        '
        Me.lbJumlahHartaWarisBersih.AutoSize = True
        Me.lbJumlahHartaWarisBersih.BackColor = System.Drawing.Color.Transparent
        Me.lbJumlahHartaWarisBersih.Location = New System.Drawing.Point(757, 6)
        Me.lbJumlahHartaWarisBersih.Name = "lbJumlahHartaWarisBersih"
        Me.lbJumlahHartaWarisBersih.Size = New System.Drawing.Size(125, 13)
        Me.lbJumlahHartaWarisBersih.TabIndex = 26
        Me.lbJumlahHartaWarisBersih.Text = "Jumlah harta waris bersih"
        '
        'btToolTipUjiKasus
        '
        Me.btToolTipUjiKasus.BackColor = System.Drawing.Color.LightYellow
        Me.btToolTipUjiKasus.BackgroundImage = CType(resources.GetObject("btToolTipUjiKasus.BackgroundImage"), System.Drawing.Image)
        Me.btToolTipUjiKasus.Location = New System.Drawing.Point(455, 2)
        Me.btToolTipUjiKasus.Name = "btToolTipUjiKasus"
        Me.btToolTipUjiKasus.Size = New System.Drawing.Size(23, 23)
        Me.btToolTipUjiKasus.TabIndex = 78
        Me.btToolTipUjiKasus.UseVisualStyleBackColor = False
        '
        'label0
        '
        Me.label0.AutoSize = True
        Me.label0.BackColor = System.Drawing.Color.Transparent
        Me.label0.Location = New System.Drawing.Point(626, 6)
        Me.label0.Name = "label0"
        Me.label0.Size = New System.Drawing.Size(125, 13)
        Me.label0.TabIndex = 25
        Me.label0.Text = "Jumlah harta waris bersih"
        '
        'btToolTip2
        '
        Me.btToolTip2.BackColor = System.Drawing.Color.LightYellow
        Me.btToolTip2.BackgroundImage = CType(resources.GetObject("btToolTip2.BackgroundImage"), System.Drawing.Image)
        Me.btToolTip2.Location = New System.Drawing.Point(211, 2)
        Me.btToolTip2.Name = "btToolTip2"
        Me.btToolTip2.Size = New System.Drawing.Size(23, 23)
        Me.btToolTip2.TabIndex = 11
        Me.btToolTip2.UseVisualStyleBackColor = False
        '
        'cbbHasilTampilan
        '
        Me.cbbHasilTampilan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbbHasilTampilan.FormattingEnabled = True
        Me.cbbHasilTampilan.Location = New System.Drawing.Point(3, 3)
        Me.cbbHasilTampilan.Name = "cbbHasilTampilan"
        Me.cbbHasilTampilan.Size = New System.Drawing.Size(67, 21)
        Me.cbbHasilTampilan.TabIndex = 78
        '
        'btToolTip1
        '
        Me.btToolTip1.BackColor = System.Drawing.Color.LightYellow
        Me.btToolTip1.BackgroundImage = CType(resources.GetObject("btToolTip1.BackgroundImage"), System.Drawing.Image)
        Me.btToolTip1.Location = New System.Drawing.Point(71, 2)
        Me.btToolTip1.Name = "btToolTip1"
        Me.btToolTip1.Size = New System.Drawing.Size(23, 23)
        Me.btToolTip1.TabIndex = 10
        Me.btToolTip1.UseVisualStyleBackColor = False
        '
        'btProcess
        '
        Me.btProcess.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btProcess.BackColor = System.Drawing.Color.LightYellow
        Me.btProcess.BackgroundImage = CType(resources.GetObject("btProcess.BackgroundImage"), System.Drawing.Image)
        Me.btProcess.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btProcess.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btProcess.ForeColor = System.Drawing.Color.Black
        Me.btProcess.Location = New System.Drawing.Point(535, 555)
        Me.btProcess.Name = "btProcess"
        Me.btProcess.Size = New System.Drawing.Size(144, 41)
        Me.btProcess.TabIndex = 0
        Me.btProcess.Text = "&Proses / Hitung"
        Me.btProcess.UseVisualStyleBackColor = False
        '
        'SCInputJumlahAhliWaris
        '
        Me.SCInputJumlahAhliWaris.BackColor = System.Drawing.Color.CadetBlue
        Me.SCInputJumlahAhliWaris.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SCInputJumlahAhliWaris.Location = New System.Drawing.Point(0, 0)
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
        Me.SCInputJumlahAhliWaris.Panel2.Controls.Add(Me.pmMiddleRight)
        Me.SCInputJumlahAhliWaris.Size = New System.Drawing.Size(974, 606)
        Me.SCInputJumlahAhliWaris.SplitterDistance = 274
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
        Me.cpInputJumlahHartaWaris.Size = New System.Drawing.Size(264, 567)
        Me.cpInputJumlahHartaWaris.TabIndex = 9
        '
        'CustomPanel12
        '
        Me.CustomPanel12.BackColor = System.Drawing.Color.SteelBlue
        Me.CustomPanel12.BackgroundColor1 = System.Drawing.Color.SteelBlue
        Me.CustomPanel12.BackgroundColor2 = System.Drawing.Color.SteelBlue
        Me.CustomPanel12.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CustomPanel12.GradientMode = LibCustomControl.UICustomPanel.CustomPanel.EnumGradientMode.Vertical
        Me.CustomPanel12.Location = New System.Drawing.Point(0, 596)
        Me.CustomPanel12.Name = "CustomPanel12"
        Me.CustomPanel12.Size = New System.Drawing.Size(264, 10)
        Me.CustomPanel12.TabIndex = 14
        '
        'CustomPanel11
        '
        Me.CustomPanel11.BackColor = System.Drawing.Color.LightGreen
        Me.CustomPanel11.BackgroundColor1 = System.Drawing.Color.LightBlue
        Me.CustomPanel11.BackgroundColor2 = System.Drawing.Color.SteelBlue
        Me.CustomPanel11.Dock = System.Windows.Forms.DockStyle.Right
        Me.CustomPanel11.GradientMode = LibCustomControl.UICustomPanel.CustomPanel.EnumGradientMode.Vertical
        Me.CustomPanel11.Location = New System.Drawing.Point(264, 29)
        Me.CustomPanel11.Name = "CustomPanel11"
        Me.CustomPanel11.Size = New System.Drawing.Size(10, 577)
        Me.CustomPanel11.TabIndex = 13
        '
        'CustomPanel9
        '
        Me.CustomPanel9.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.CustomPanel9.BackgroundColor1 = System.Drawing.Color.MintCream
        Me.CustomPanel9.BackgroundColor2 = System.Drawing.Color.LightBlue
        Me.CustomPanel9.Controls.Add(Me.btHidePanelInput)
        Me.CustomPanel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.CustomPanel9.Font = New System.Drawing.Font("Verdana", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustomPanel9.GradientMode = LibCustomControl.UICustomPanel.CustomPanel.EnumGradientMode.Vertical
        Me.CustomPanel9.Location = New System.Drawing.Point(0, 0)
        Me.CustomPanel9.Name = "CustomPanel9"
        Me.CustomPanel9.Size = New System.Drawing.Size(274, 29)
        Me.CustomPanel9.TabIndex = 10
        '
        'btHidePanelInput
        '
        Me.btHidePanelInput.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btHidePanelInput.BackColor = System.Drawing.Color.Gainsboro
        Me.btHidePanelInput.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btHidePanelInput.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btHidePanelInput.Font = New System.Drawing.Font("Verdana", 5.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btHidePanelInput.Location = New System.Drawing.Point(235, 4)
        Me.btHidePanelInput.Name = "btHidePanelInput"
        Me.btHidePanelInput.Size = New System.Drawing.Size(29, 20)
        Me.btHidePanelInput.TabIndex = 0
        Me.btHidePanelInput.Text = "<<"
        Me.btHidePanelInput.UseVisualStyleBackColor = False
        '
        'pmMiddleRight
        '
        Me.pmMiddleRight.BackColor = System.Drawing.Color.LightBlue
        Me.pmMiddleRight.Controls.Add(Me.pnMiddleRightBottom)
        Me.pmMiddleRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pmMiddleRight.Location = New System.Drawing.Point(0, 0)
        Me.pmMiddleRight.Name = "pmMiddleRight"
        Me.pmMiddleRight.Size = New System.Drawing.Size(696, 606)
        Me.pmMiddleRight.TabIndex = 7
        '
        'pnMiddleRightBottom
        '
        Me.pnMiddleRightBottom.Controls.Add(Me.btProcess)
        Me.pnMiddleRightBottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnMiddleRightBottom.Location = New System.Drawing.Point(0, 0)
        Me.pnMiddleRightBottom.Name = "pnMiddleRightBottom"
        Me.pnMiddleRightBottom.Size = New System.Drawing.Size(696, 606)
        Me.pnMiddleRightBottom.TabIndex = 7
        '
        'cpnMiddleRightTop
        '
        Me.cpnMiddleRightTop.AutoScroll = True
        Me.cpnMiddleRightTop.BackColor = System.Drawing.SystemColors.Control
        Me.cpnMiddleRightTop.BackgroundColor1 = System.Drawing.Color.MintCream
        Me.cpnMiddleRightTop.BackgroundColor2 = System.Drawing.Color.LightBlue
        Me.cpnMiddleRightTop.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cpnMiddleRightTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cpnMiddleRightTop.Controls.Add(Me.gbWasiatWaris)
        Me.cpnMiddleRightTop.Controls.Add(Me.gbArRad)
        Me.cpnMiddleRightTop.Controls.Add(Me.gbJumlahHartaWaris)
        Me.cpnMiddleRightTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.cpnMiddleRightTop.GradientMode = LibCustomControl.UICustomPanel.CustomPanel.EnumGradientMode.Vertical
        Me.cpnMiddleRightTop.Location = New System.Drawing.Point(5, 58)
        Me.cpnMiddleRightTop.Name = "cpnMiddleRightTop"
        Me.cpnMiddleRightTop.Size = New System.Drawing.Size(1010, 73)
        Me.cpnMiddleRightTop.TabIndex = 6
        '
        'gbWasiatWaris
        '
        Me.gbWasiatWaris.BackColor = System.Drawing.Color.Transparent
        Me.gbWasiatWaris.Controls.Add(Me.nudJumlahWasiatWaris)
        Me.gbWasiatWaris.Controls.Add(Me.nudWasiatWaris1)
        Me.gbWasiatWaris.Controls.Add(Me.rbWasiatWaris1)
        Me.gbWasiatWaris.Controls.Add(Me.rbWasiatWaris2)
        Me.gbWasiatWaris.Controls.Add(Me.Label1)
        Me.gbWasiatWaris.Controls.Add(Me.nudWasiatWaris2)
        Me.gbWasiatWaris.Controls.Add(Me.btToolTip5)
        Me.gbWasiatWaris.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbWasiatWaris.ForeColor = System.Drawing.Color.Black
        Me.gbWasiatWaris.Location = New System.Drawing.Point(700, 1)
        Me.gbWasiatWaris.Name = "gbWasiatWaris"
        Me.gbWasiatWaris.Size = New System.Drawing.Size(214, 67)
        Me.gbWasiatWaris.TabIndex = 8
        Me.gbWasiatWaris.TabStop = False
        Me.gbWasiatWaris.Text = "Wasiat waris ke bukan ahli waris"
        '
        'nudJumlahWasiatWaris
        '
        Me.nudJumlahWasiatWaris.Increment = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudJumlahWasiatWaris.Location = New System.Drawing.Point(38, 40)
        Me.nudJumlahWasiatWaris.Maximum = New Decimal(New Integer() {-1530494977, 232830, 0, 0})
        Me.nudJumlahWasiatWaris.Name = "nudJumlahWasiatWaris"
        Me.nudJumlahWasiatWaris.Size = New System.Drawing.Size(120, 20)
        Me.nudJumlahWasiatWaris.TabIndex = 30
        Me.nudJumlahWasiatWaris.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudJumlahWasiatWaris.ThousandsSeparator = True
        '
        'nudWasiatWaris1
        '
        Me.nudWasiatWaris1.Location = New System.Drawing.Point(39, 18)
        Me.nudWasiatWaris1.Name = "nudWasiatWaris1"
        Me.nudWasiatWaris1.Size = New System.Drawing.Size(46, 20)
        Me.nudWasiatWaris1.TabIndex = 15
        '
        'rbWasiatWaris1
        '
        Me.rbWasiatWaris1.AutoSize = True
        Me.rbWasiatWaris1.Checked = True
        Me.rbWasiatWaris1.Location = New System.Drawing.Point(18, 22)
        Me.rbWasiatWaris1.Name = "rbWasiatWaris1"
        Me.rbWasiatWaris1.Size = New System.Drawing.Size(14, 13)
        Me.rbWasiatWaris1.TabIndex = 19
        Me.rbWasiatWaris1.TabStop = True
        Me.rbWasiatWaris1.UseVisualStyleBackColor = True
        '
        'rbWasiatWaris2
        '
        Me.rbWasiatWaris2.AutoSize = True
        Me.rbWasiatWaris2.Location = New System.Drawing.Point(18, 41)
        Me.rbWasiatWaris2.Name = "rbWasiatWaris2"
        Me.rbWasiatWaris2.Size = New System.Drawing.Size(14, 13)
        Me.rbWasiatWaris2.TabIndex = 20
        Me.rbWasiatWaris2.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(94, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(12, 13)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "/"
        '
        'nudWasiatWaris2
        '
        Me.nudWasiatWaris2.Location = New System.Drawing.Point(112, 18)
        Me.nudWasiatWaris2.Name = "nudWasiatWaris2"
        Me.nudWasiatWaris2.Size = New System.Drawing.Size(46, 20)
        Me.nudWasiatWaris2.TabIndex = 16
        '
        'btToolTip5
        '
        Me.btToolTip5.BackColor = System.Drawing.Color.LightYellow
        Me.btToolTip5.BackgroundImage = CType(resources.GetObject("btToolTip5.BackgroundImage"), System.Drawing.Image)
        Me.btToolTip5.Location = New System.Drawing.Point(164, 16)
        Me.btToolTip5.Name = "btToolTip5"
        Me.btToolTip5.Size = New System.Drawing.Size(23, 22)
        Me.btToolTip5.TabIndex = 14
        Me.btToolTip5.UseVisualStyleBackColor = False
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
        Me.gbArRad.Location = New System.Drawing.Point(3, 1)
        Me.gbArRad.Name = "gbArRad"
        Me.gbArRad.Size = New System.Drawing.Size(339, 67)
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
        Me.gbJumlahHartaWaris.Controls.Add(Me.btTooltipJumlahHartaWaris)
        Me.gbJumlahHartaWaris.Controls.Add(Me.Label4)
        Me.gbJumlahHartaWaris.Controls.Add(Me.Label3)
        Me.gbJumlahHartaWaris.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbJumlahHartaWaris.ForeColor = System.Drawing.Color.Black
        Me.gbJumlahHartaWaris.Location = New System.Drawing.Point(347, 1)
        Me.gbJumlahHartaWaris.Name = "gbJumlahHartaWaris"
        Me.gbJumlahHartaWaris.Size = New System.Drawing.Size(346, 67)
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
        Me.Label4.Location = New System.Drawing.Point(169, 20)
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
        'cpPanelInputLeft
        '
        Me.cpPanelInputLeft.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.cpPanelInputLeft.BackgroundColor1 = System.Drawing.Color.LightBlue
        Me.cpPanelInputLeft.BackgroundColor2 = System.Drawing.Color.SteelBlue
        Me.cpPanelInputLeft.Controls.Add(Me.btShowPanelInput)
        Me.cpPanelInputLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.cpPanelInputLeft.Font = New System.Drawing.Font("Verdana", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cpPanelInputLeft.GradientMode = LibCustomControl.UICustomPanel.CustomPanel.EnumGradientMode.Vertical
        Me.cpPanelInputLeft.Location = New System.Drawing.Point(5, 131)
        Me.cpPanelInputLeft.Name = "cpPanelInputLeft"
        Me.cpPanelInputLeft.Size = New System.Drawing.Size(36, 606)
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
        'CustomPanel1
        '
        Me.CustomPanel1.BackColor = System.Drawing.SystemColors.Control
        Me.CustomPanel1.BackgroundColor1 = System.Drawing.Color.LightSkyBlue
        Me.CustomPanel1.BackgroundColor2 = System.Drawing.Color.SteelBlue
        Me.CustomPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CustomPanel1.GradientMode = LibCustomControl.UICustomPanel.CustomPanel.EnumGradientMode.Vertical
        Me.CustomPanel1.Location = New System.Drawing.Point(0, 27)
        Me.CustomPanel1.Name = "CustomPanel1"
        Me.CustomPanel1.Size = New System.Drawing.Size(1020, 5)
        Me.CustomPanel1.TabIndex = 5
        '
        'cpnBottom
        '
        Me.cpnBottom.BackColor = System.Drawing.SystemColors.Control
        Me.cpnBottom.BackgroundColor1 = System.Drawing.Color.SteelBlue
        Me.cpnBottom.BackgroundColor2 = System.Drawing.Color.CornflowerBlue
        Me.cpnBottom.Controls.Add(Me.pnLogo)
        Me.cpnBottom.Controls.Add(Me.llbDEFA)
        Me.cpnBottom.Controls.Add(Me.LLProcess1)
        Me.cpnBottom.Controls.Add(Me.LLProcess3)
        Me.cpnBottom.Controls.Add(Me.LLProcess2)
        Me.cpnBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cpnBottom.GradientMode = LibCustomControl.UICustomPanel.CustomPanel.EnumGradientMode.Vertical
        Me.cpnBottom.Location = New System.Drawing.Point(5, 737)
        Me.cpnBottom.Name = "cpnBottom"
        Me.cpnBottom.Size = New System.Drawing.Size(1010, 5)
        Me.cpnBottom.TabIndex = 6
        '
        'pnLogo
        '
        Me.pnLogo.BackColor = System.Drawing.Color.Transparent
        Me.pnLogo.BackgroundImage = CType(resources.GetObject("pnLogo.BackgroundImage"), System.Drawing.Image)
        Me.pnLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pnLogo.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnLogo.Location = New System.Drawing.Point(973, 0)
        Me.pnLogo.Name = "pnLogo"
        Me.pnLogo.Size = New System.Drawing.Size(37, 5)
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
        Me.llbDEFA.Location = New System.Drawing.Point(886, 19)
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
        Me.CustomPanel3.BackgroundColor1 = System.Drawing.Color.SteelBlue
        Me.CustomPanel3.BackgroundColor2 = System.Drawing.Color.SteelBlue
        Me.CustomPanel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.CustomPanel3.GradientMode = LibCustomControl.UICustomPanel.CustomPanel.EnumGradientMode.Vertical
        Me.CustomPanel3.Location = New System.Drawing.Point(0, 32)
        Me.CustomPanel3.Name = "CustomPanel3"
        Me.CustomPanel3.Size = New System.Drawing.Size(5, 710)
        Me.CustomPanel3.TabIndex = 7
        '
        'CustomPanel4
        '
        Me.CustomPanel4.BackColor = System.Drawing.Color.SteelBlue
        Me.CustomPanel4.BackgroundColor1 = System.Drawing.Color.SteelBlue
        Me.CustomPanel4.BackgroundColor2 = System.Drawing.Color.SteelBlue
        Me.CustomPanel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.CustomPanel4.GradientMode = LibCustomControl.UICustomPanel.CustomPanel.EnumGradientMode.Diagonal
        Me.CustomPanel4.Location = New System.Drawing.Point(1015, 32)
        Me.CustomPanel4.Name = "CustomPanel4"
        Me.CustomPanel4.Size = New System.Drawing.Size(5, 710)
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
        Me.Panel1.Size = New System.Drawing.Size(1020, 27)
        Me.Panel1.TabIndex = 9
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.White
        Me.ToolStrip1.BackgroundImage = CType(resources.GetObject("ToolStrip1.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbMasterUjiKasus, Me.tspHelp})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1020, 25)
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
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        '
        'pnMain
        '
        Me.pnMain.BackColor = System.Drawing.Color.Transparent
        Me.pnMain.Controls.Add(Me.SCInputJumlahAhliWaris)
        Me.pnMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnMain.Location = New System.Drawing.Point(41, 131)
        Me.pnMain.Name = "pnMain"
        Me.pnMain.Size = New System.Drawing.Size(974, 606)
        Me.pnMain.TabIndex = 16
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(839, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(168, 13)
        Me.Label2.TabIndex = 80
        Me.Label2.Text = "*** ZalreNex:Budi-Rina-Tono ***"
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(1020, 742)
        Me.Controls.Add(Me.pnMain)
        Me.Controls.Add(Me.cpPanelInputLeft)
        Me.Controls.Add(Me.cpnMiddleRightTop)
        Me.Controls.Add(Me.cpnTop)
        Me.Controls.Add(Me.cpnBottom)
        Me.Controls.Add(Me.CustomPanel4)
        Me.Controls.Add(Me.CustomPanel3)
        Me.Controls.Add(Me.CustomPanel1)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "WinWaris v 1.1"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.cpnTop.ResumeLayout(False)
        Me.cpnTop.PerformLayout()
        Me.SCInputJumlahAhliWaris.Panel1.ResumeLayout(False)
        Me.SCInputJumlahAhliWaris.Panel2.ResumeLayout(False)
        CType(Me.SCInputJumlahAhliWaris, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SCInputJumlahAhliWaris.ResumeLayout(False)
        Me.CustomPanel9.ResumeLayout(False)
        Me.pmMiddleRight.ResumeLayout(False)
        Me.pnMiddleRightBottom.ResumeLayout(False)
        Me.cpnMiddleRightTop.ResumeLayout(False)
        Me.gbWasiatWaris.ResumeLayout(False)
        Me.gbWasiatWaris.PerformLayout()
        CType(Me.nudJumlahWasiatWaris, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudWasiatWaris1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudWasiatWaris2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbArRad.ResumeLayout(False)
        Me.gbArRad.PerformLayout()
        Me.gbJumlahHartaWaris.ResumeLayout(False)
        Me.gbJumlahHartaWaris.PerformLayout()
        CType(Me.nudJumlahHutangPewaris, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudJumlahHartaWaris, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cpPanelInputLeft.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.cpnBottom.ResumeLayout(False)
        Me.cpnBottom.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.pnMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
