<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UCBaganKeturunan
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UCBaganKeturunan))
        Me.btToolTipNenekDariIbuDiatasnya = New System.Windows.Forms.Button()
        Me.btToolTipKakekDariIbuDiatasnya = New System.Windows.Forms.Button()
        Me.cbNenekDariIbuDiatasnya = New System.Windows.Forms.CheckBox()
        Me.btToolTipCucuLakiLakiDariAnakLakiLakiKeBawah = New System.Windows.Forms.Button()
        Me.cbKakekDariIbuDiatasnya = New System.Windows.Forms.CheckBox()
        Me.nudCicitdanDibawahnya = New System.Windows.Forms.NumericUpDown()
        Me.btToolTipKakekDariAyahDiatasnya = New System.Windows.Forms.Button()
        Me.lbSaudaraLakiLakiAyahYangSeayahSeibu = New System.Windows.Forms.Label()
        Me.btToolTipNenekDariAyahDiatasnya = New System.Windows.Forms.Button()
        Me.cbKakekDariAyahDiatasnya = New System.Windows.Forms.CheckBox()
        Me.cbNenekDariAyahDiatasnya = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btRandom = New System.Windows.Forms.Button()
        Me.btAllToZero = New System.Windows.Forms.Button()
        Me.btAllToOne = New System.Windows.Forms.Button()
        Me.lbSaudaraLakiLakiAyahYangSeayah = New System.Windows.Forms.Label()
        Me.lbSaudaraLakiLakiSeayahSeibu = New System.Windows.Forms.Label()
        Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu = New System.Windows.Forms.Label()
        Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayah = New System.Windows.Forms.Label()
        Me.btToolTipMutiMutiqah = New System.Windows.Forms.Button()
        Me.lbAnakLakiLakiDariSaudaraLakiLakiYangSeayahSeibu = New System.Windows.Forms.Label()
        Me.lbAnakLakiLakiDariSaudaraLakiLakiYangSeayah = New System.Windows.Forms.Label()
        Me.lbSaudaraLakiLakiSeayah = New System.Windows.Forms.Label()
        Me.nudMutiqMutiqah = New System.Windows.Forms.NumericUpDown()
        Me.nudSaudaraLakiLakiAtauPerempuanSeibu = New System.Windows.Forms.NumericUpDown()
        Me.nudSaudaraPerempuanSeayahSeibu = New System.Windows.Forms.NumericUpDown()
        Me.nudKerabatIbuYangLain = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbSaudaraPerempuanSeayahSeibu = New System.Windows.Forms.Label()
        Me.nudNenekDariIbu = New System.Windows.Forms.NumericUpDown()
        Me.nudSaudaraLakiLakiSeayahSeibu = New System.Windows.Forms.NumericUpDown()
        Me.nudKakekDariIbu = New System.Windows.Forms.NumericUpDown()
        Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah = New System.Windows.Forms.NumericUpDown()
        Me.rbSuami = New System.Windows.Forms.RadioButton()
        Me.rbIstri = New System.Windows.Forms.RadioButton()
        Me.nudNenekDariAyah = New System.Windows.Forms.NumericUpDown()
        Me.nudSaudaraLakiLakiAyahYangSeayahSeibu = New System.Windows.Forms.NumericUpDown()
        Me.nudKakekDariAyah = New System.Windows.Forms.NumericUpDown()
        Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu = New System.Windows.Forms.NumericUpDown()
        Me.nudSuamiAtauIstri = New System.Windows.Forms.NumericUpDown()
        Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayah = New System.Windows.Forms.NumericUpDown()
        Me.lbPewaris = New System.Windows.Forms.Label()
        Me.nudIbu = New System.Windows.Forms.NumericUpDown()
        Me.nudSaudaraPerempuanSeayah = New System.Windows.Forms.NumericUpDown()
        Me.nudAyah = New System.Windows.Forms.NumericUpDown()
        Me.nudSaudaraLakiLakiSeayah = New System.Windows.Forms.NumericUpDown()
        Me.nudAnakLakiLaki = New System.Windows.Forms.NumericUpDown()
        Me.nudCucuPerempuanDariAnakLakiLaki = New System.Windows.Forms.NumericUpDown()
        Me.lbAyah = New System.Windows.Forms.Label()
        Me.nudCucuLakiLakiDariAnakLakiLaki = New System.Windows.Forms.NumericUpDown()
        Me.lbIbu = New System.Windows.Forms.Label()
        Me.lbKakekDariAyah = New System.Windows.Forms.Label()
        Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu = New System.Windows.Forms.NumericUpDown()
        Me.lbNenekDariAyah = New System.Windows.Forms.Label()
        Me.nudSaudaraLakiLakiAyahYangSeayah = New System.Windows.Forms.NumericUpDown()
        Me.lbKakekDariIbu = New System.Windows.Forms.Label()
        Me.lbNenekDariIbu = New System.Windows.Forms.Label()
        Me.lbKerabatIbuYangLain = New System.Windows.Forms.Label()
        Me.lbSaudaraLakiLakiAtauPerempuanSeibu = New System.Windows.Forms.Label()
        Me.lbAnakPerempuan = New System.Windows.Forms.Label()
        Me.lbAnakLakiLaki = New System.Windows.Forms.Label()
        Me.lbMutiqMutiqah = New System.Windows.Forms.Label()
        Me.lbCucuPerempuanDariAnakLakiLaki = New System.Windows.Forms.Label()
        Me.lbCucuLakiLakiDariAnakLakiLaki = New System.Windows.Forms.Label()
        Me.gbSuamiAtauIstri = New System.Windows.Forms.GroupBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.gbPewaris = New System.Windows.Forms.GroupBox()
        Me.nudAnakPerempuan = New System.Windows.Forms.NumericUpDown()
        CType(Me.nudCicitdanDibawahnya, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.nudMutiqMutiqah, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSaudaraLakiLakiAtauPerempuanSeibu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSaudaraPerempuanSeayahSeibu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudKerabatIbuYangLain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudNenekDariIbu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSaudaraLakiLakiSeayahSeibu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudKakekDariIbu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudNenekDariAyah, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSaudaraLakiLakiAyahYangSeayahSeibu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudKakekDariAyah, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSuamiAtauIstri, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayah, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudIbu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSaudaraPerempuanSeayah, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAyah, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSaudaraLakiLakiSeayah, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAnakLakiLaki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCucuPerempuanDariAnakLakiLaki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCucuLakiLakiDariAnakLakiLaki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSaudaraLakiLakiAyahYangSeayah, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSuamiAtauIstri.SuspendLayout()
        Me.gbPewaris.SuspendLayout()
        CType(Me.nudAnakPerempuan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btToolTipNenekDariIbuDiatasnya
        '
        Me.btToolTipNenekDariIbuDiatasnya.BackColor = System.Drawing.Color.LightYellow
        Me.btToolTipNenekDariIbuDiatasnya.BackgroundImage = CType(resources.GetObject("btToolTipNenekDariIbuDiatasnya.BackgroundImage"), System.Drawing.Image)
        Me.btToolTipNenekDariIbuDiatasnya.Location = New System.Drawing.Point(114, 10)
        Me.btToolTipNenekDariIbuDiatasnya.Name = "btToolTipNenekDariIbuDiatasnya"
        Me.btToolTipNenekDariIbuDiatasnya.Size = New System.Drawing.Size(23, 22)
        Me.btToolTipNenekDariIbuDiatasnya.TabIndex = 191
        Me.btToolTipNenekDariIbuDiatasnya.UseVisualStyleBackColor = False
        '
        'btToolTipKakekDariIbuDiatasnya
        '
        Me.btToolTipKakekDariIbuDiatasnya.BackColor = System.Drawing.Color.LightYellow
        Me.btToolTipKakekDariIbuDiatasnya.BackgroundImage = CType(resources.GetObject("btToolTipKakekDariIbuDiatasnya.BackgroundImage"), System.Drawing.Image)
        Me.btToolTipKakekDariIbuDiatasnya.Location = New System.Drawing.Point(54, 10)
        Me.btToolTipKakekDariIbuDiatasnya.Name = "btToolTipKakekDariIbuDiatasnya"
        Me.btToolTipKakekDariIbuDiatasnya.Size = New System.Drawing.Size(23, 22)
        Me.btToolTipKakekDariIbuDiatasnya.TabIndex = 195
        Me.btToolTipKakekDariIbuDiatasnya.UseVisualStyleBackColor = False
        '
        'cbNenekDariIbuDiatasnya
        '
        Me.cbNenekDariIbuDiatasnya.AutoSize = True
        Me.cbNenekDariIbuDiatasnya.Location = New System.Drawing.Point(93, 15)
        Me.cbNenekDariIbuDiatasnya.Name = "cbNenekDariIbuDiatasnya"
        Me.cbNenekDariIbuDiatasnya.Size = New System.Drawing.Size(15, 14)
        Me.cbNenekDariIbuDiatasnya.TabIndex = 190
        Me.cbNenekDariIbuDiatasnya.UseVisualStyleBackColor = True
        '
        'btToolTipCucuLakiLakiDariAnakLakiLakiKeBawah
        '
        Me.btToolTipCucuLakiLakiDariAnakLakiLakiKeBawah.BackColor = System.Drawing.Color.LightYellow
        Me.btToolTipCucuLakiLakiDariAnakLakiLakiKeBawah.BackgroundImage = CType(resources.GetObject("btToolTipCucuLakiLakiDariAnakLakiLakiKeBawah.BackgroundImage"), System.Drawing.Image)
        Me.btToolTipCucuLakiLakiDariAnakLakiLakiKeBawah.Location = New System.Drawing.Point(76, 422)
        Me.btToolTipCucuLakiLakiDariAnakLakiLakiKeBawah.Name = "btToolTipCucuLakiLakiDariAnakLakiLakiKeBawah"
        Me.btToolTipCucuLakiLakiDariAnakLakiLakiKeBawah.Size = New System.Drawing.Size(23, 22)
        Me.btToolTipCucuLakiLakiDariAnakLakiLakiKeBawah.TabIndex = 196
        Me.btToolTipCucuLakiLakiDariAnakLakiLakiKeBawah.UseVisualStyleBackColor = False
        '
        'cbKakekDariIbuDiatasnya
        '
        Me.cbKakekDariIbuDiatasnya.AutoSize = True
        Me.cbKakekDariIbuDiatasnya.Enabled = False
        Me.cbKakekDariIbuDiatasnya.Location = New System.Drawing.Point(31, 15)
        Me.cbKakekDariIbuDiatasnya.Name = "cbKakekDariIbuDiatasnya"
        Me.cbKakekDariIbuDiatasnya.Size = New System.Drawing.Size(15, 14)
        Me.cbKakekDariIbuDiatasnya.TabIndex = 194
        Me.cbKakekDariIbuDiatasnya.UseVisualStyleBackColor = True
        '
        'nudCicitdanDibawahnya
        '
        Me.nudCicitdanDibawahnya.Location = New System.Drawing.Point(17, 424)
        Me.nudCicitdanDibawahnya.Name = "nudCicitdanDibawahnya"
        Me.nudCicitdanDibawahnya.Size = New System.Drawing.Size(53, 20)
        Me.nudCicitdanDibawahnya.TabIndex = 198
        Me.nudCicitdanDibawahnya.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btToolTipKakekDariAyahDiatasnya
        '
        Me.btToolTipKakekDariAyahDiatasnya.BackColor = System.Drawing.Color.LightYellow
        Me.btToolTipKakekDariAyahDiatasnya.BackgroundImage = CType(resources.GetObject("btToolTipKakekDariAyahDiatasnya.BackgroundImage"), System.Drawing.Image)
        Me.btToolTipKakekDariAyahDiatasnya.Location = New System.Drawing.Point(247, 9)
        Me.btToolTipKakekDariAyahDiatasnya.Name = "btToolTipKakekDariAyahDiatasnya"
        Me.btToolTipKakekDariAyahDiatasnya.Size = New System.Drawing.Size(23, 22)
        Me.btToolTipKakekDariAyahDiatasnya.TabIndex = 193
        Me.btToolTipKakekDariAyahDiatasnya.UseVisualStyleBackColor = False
        '
        'lbSaudaraLakiLakiAyahYangSeayahSeibu
        '
        Me.lbSaudaraLakiLakiAyahYangSeayahSeibu.AutoSize = True
        Me.lbSaudaraLakiLakiAyahYangSeayahSeibu.BackColor = System.Drawing.Color.Transparent
        Me.lbSaudaraLakiLakiAyahYangSeayahSeibu.ForeColor = System.Drawing.Color.Black
        Me.lbSaudaraLakiLakiAyahYangSeayahSeibu.Location = New System.Drawing.Point(352, 138)
        Me.lbSaudaraLakiLakiAyahYangSeayahSeibu.Name = "lbSaudaraLakiLakiAyahYangSeayahSeibu"
        Me.lbSaudaraLakiLakiAyahYangSeayahSeibu.Size = New System.Drawing.Size(208, 13)
        Me.lbSaudaraLakiLakiAyahYangSeayahSeibu.TabIndex = 179
        Me.lbSaudaraLakiLakiAyahYangSeayahSeibu.Text = "Saudara laki - laki ayah yang seayah seibu"
        '
        'btToolTipNenekDariAyahDiatasnya
        '
        Me.btToolTipNenekDariAyahDiatasnya.BackColor = System.Drawing.Color.LightYellow
        Me.btToolTipNenekDariAyahDiatasnya.BackgroundImage = CType(resources.GetObject("btToolTipNenekDariAyahDiatasnya.BackgroundImage"), System.Drawing.Image)
        Me.btToolTipNenekDariAyahDiatasnya.Location = New System.Drawing.Point(309, 9)
        Me.btToolTipNenekDariAyahDiatasnya.Name = "btToolTipNenekDariAyahDiatasnya"
        Me.btToolTipNenekDariAyahDiatasnya.Size = New System.Drawing.Size(23, 22)
        Me.btToolTipNenekDariAyahDiatasnya.TabIndex = 189
        Me.btToolTipNenekDariAyahDiatasnya.UseVisualStyleBackColor = False
        '
        'cbKakekDariAyahDiatasnya
        '
        Me.cbKakekDariAyahDiatasnya.AutoSize = True
        Me.cbKakekDariAyahDiatasnya.Location = New System.Drawing.Point(226, 15)
        Me.cbKakekDariAyahDiatasnya.Name = "cbKakekDariAyahDiatasnya"
        Me.cbKakekDariAyahDiatasnya.Size = New System.Drawing.Size(15, 14)
        Me.cbKakekDariAyahDiatasnya.TabIndex = 192
        Me.cbKakekDariAyahDiatasnya.UseVisualStyleBackColor = True
        '
        'cbNenekDariAyahDiatasnya
        '
        Me.cbNenekDariAyahDiatasnya.AutoSize = True
        Me.cbNenekDariAyahDiatasnya.Location = New System.Drawing.Point(288, 14)
        Me.cbNenekDariAyahDiatasnya.Name = "cbNenekDariAyahDiatasnya"
        Me.cbNenekDariAyahDiatasnya.Size = New System.Drawing.Size(15, 14)
        Me.cbNenekDariAyahDiatasnya.TabIndex = 188
        Me.cbNenekDariAyahDiatasnya.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.btRandom)
        Me.GroupBox1.Controls.Add(Me.btAllToZero)
        Me.GroupBox1.Controls.Add(Me.btAllToOne)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 450)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(264, 62)
        Me.GroupBox1.TabIndex = 197
        Me.GroupBox1.TabStop = False
        '
        'btRandom
        '
        Me.btRandom.BackColor = System.Drawing.Color.LightYellow
        Me.btRandom.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRandom.ForeColor = System.Drawing.Color.Black
        Me.btRandom.Location = New System.Drawing.Point(174, 13)
        Me.btRandom.Name = "btRandom"
        Me.btRandom.Size = New System.Drawing.Size(84, 43)
        Me.btRandom.TabIndex = 137
        Me.btRandom.Text = "&Acak"
        Me.btRandom.UseVisualStyleBackColor = False
        '
        'btAllToZero
        '
        Me.btAllToZero.BackColor = System.Drawing.Color.LightYellow
        Me.btAllToZero.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAllToZero.ForeColor = System.Drawing.Color.Black
        Me.btAllToZero.Location = New System.Drawing.Point(6, 13)
        Me.btAllToZero.Name = "btAllToZero"
        Me.btAllToZero.Size = New System.Drawing.Size(84, 43)
        Me.btAllToZero.TabIndex = 135
        Me.btAllToZero.Text = "Semuanya &Nol"
        Me.btAllToZero.UseVisualStyleBackColor = False
        '
        'btAllToOne
        '
        Me.btAllToOne.BackColor = System.Drawing.Color.LightYellow
        Me.btAllToOne.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAllToOne.ForeColor = System.Drawing.Color.Black
        Me.btAllToOne.Location = New System.Drawing.Point(90, 13)
        Me.btAllToOne.Name = "btAllToOne"
        Me.btAllToOne.Size = New System.Drawing.Size(84, 43)
        Me.btAllToOne.TabIndex = 136
        Me.btAllToOne.Text = "Semuanya &Satu"
        Me.btAllToOne.UseVisualStyleBackColor = False
        '
        'lbSaudaraLakiLakiAyahYangSeayah
        '
        Me.lbSaudaraLakiLakiAyahYangSeayah.AutoSize = True
        Me.lbSaudaraLakiLakiAyahYangSeayah.BackColor = System.Drawing.Color.Transparent
        Me.lbSaudaraLakiLakiAyahYangSeayah.ForeColor = System.Drawing.Color.Black
        Me.lbSaudaraLakiLakiAyahYangSeayah.Location = New System.Drawing.Point(414, 125)
        Me.lbSaudaraLakiLakiAyahYangSeayah.Name = "lbSaudaraLakiLakiAyahYangSeayah"
        Me.lbSaudaraLakiLakiAyahYangSeayah.Size = New System.Drawing.Size(180, 13)
        Me.lbSaudaraLakiLakiAyahYangSeayah.TabIndex = 181
        Me.lbSaudaraLakiLakiAyahYangSeayah.Text = "Saudara laki - laki ayah yang seayah"
        '
        'lbSaudaraLakiLakiSeayahSeibu
        '
        Me.lbSaudaraLakiLakiSeayahSeibu.AutoSize = True
        Me.lbSaudaraLakiLakiSeayahSeibu.BackColor = System.Drawing.Color.Transparent
        Me.lbSaudaraLakiLakiSeayahSeibu.ForeColor = System.Drawing.Color.Black
        Me.lbSaudaraLakiLakiSeayahSeibu.Location = New System.Drawing.Point(267, 248)
        Me.lbSaudaraLakiLakiSeayahSeibu.Name = "lbSaudaraLakiLakiSeayahSeibu"
        Me.lbSaudaraLakiLakiSeayahSeibu.Size = New System.Drawing.Size(156, 13)
        Me.lbSaudaraLakiLakiSeayahSeibu.TabIndex = 165
        Me.lbSaudaraLakiLakiSeayahSeibu.Text = "Saudara laki - laki seayah seibu"
        '
        'lbAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu
        '
        Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu.AutoSize = True
        Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu.BackColor = System.Drawing.Color.Transparent
        Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu.ForeColor = System.Drawing.Color.Black
        Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu.Location = New System.Drawing.Point(267, 319)
        Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu.Name = "lbAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu"
        Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu.Size = New System.Drawing.Size(246, 13)
        Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu.TabIndex = 175
        Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu.Text = "Anak laki - laki dari saudara laki - laki seayah seibu"
        '
        'lbAnakLakiLakiDariSaudaraLakiLakiSeayah
        '
        Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayah.AutoSize = True
        Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayah.BackColor = System.Drawing.Color.Transparent
        Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayah.ForeColor = System.Drawing.Color.Black
        Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayah.Location = New System.Drawing.Point(411, 303)
        Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayah.Name = "lbAnakLakiLakiDariSaudaraLakiLakiSeayah"
        Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayah.Size = New System.Drawing.Size(218, 13)
        Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayah.TabIndex = 177
        Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayah.Text = "Anak laki - laki dari saudara laki - laki seayah"
        '
        'btToolTipMutiMutiqah
        '
        Me.btToolTipMutiMutiqah.BackColor = System.Drawing.Color.LightYellow
        Me.btToolTipMutiMutiqah.BackgroundImage = CType(resources.GetObject("btToolTipMutiMutiqah.BackgroundImage"), System.Drawing.Image)
        Me.btToolTipMutiMutiqah.Location = New System.Drawing.Point(472, 370)
        Me.btToolTipMutiMutiqah.Name = "btToolTipMutiMutiqah"
        Me.btToolTipMutiMutiqah.Size = New System.Drawing.Size(23, 22)
        Me.btToolTipMutiMutiqah.TabIndex = 187
        Me.btToolTipMutiMutiqah.UseVisualStyleBackColor = False
        '
        'lbAnakLakiLakiDariSaudaraLakiLakiYangSeayahSeibu
        '
        Me.lbAnakLakiLakiDariSaudaraLakiLakiYangSeayahSeibu.AutoSize = True
        Me.lbAnakLakiLakiDariSaudaraLakiLakiYangSeayahSeibu.BackColor = System.Drawing.Color.Transparent
        Me.lbAnakLakiLakiDariSaudaraLakiLakiYangSeayahSeibu.ForeColor = System.Drawing.Color.Black
        Me.lbAnakLakiLakiDariSaudaraLakiLakiYangSeayahSeibu.Location = New System.Drawing.Point(557, 195)
        Me.lbAnakLakiLakiDariSaudaraLakiLakiYangSeayahSeibu.Name = "lbAnakLakiLakiDariSaudaraLakiLakiYangSeayahSeibu"
        Me.lbAnakLakiLakiDariSaudaraLakiLakiYangSeayahSeibu.Size = New System.Drawing.Size(298, 13)
        Me.lbAnakLakiLakiDariSaudaraLakiLakiYangSeayahSeibu.TabIndex = 183
        Me.lbAnakLakiLakiDariSaudaraLakiLakiYangSeayahSeibu.Text = "Anak laki - laki dari saudara laki - laki ayah yang seayah seibu"
        '
        'lbAnakLakiLakiDariSaudaraLakiLakiYangSeayah
        '
        Me.lbAnakLakiLakiDariSaudaraLakiLakiYangSeayah.AutoSize = True
        Me.lbAnakLakiLakiDariSaudaraLakiLakiYangSeayah.BackColor = System.Drawing.Color.Transparent
        Me.lbAnakLakiLakiDariSaudaraLakiLakiYangSeayah.ForeColor = System.Drawing.Color.Black
        Me.lbAnakLakiLakiDariSaudaraLakiLakiYangSeayah.Location = New System.Drawing.Point(619, 181)
        Me.lbAnakLakiLakiDariSaudaraLakiLakiYangSeayah.Name = "lbAnakLakiLakiDariSaudaraLakiLakiYangSeayah"
        Me.lbAnakLakiLakiDariSaudaraLakiLakiYangSeayah.Size = New System.Drawing.Size(270, 13)
        Me.lbAnakLakiLakiDariSaudaraLakiLakiYangSeayah.TabIndex = 185
        Me.lbAnakLakiLakiDariSaudaraLakiLakiYangSeayah.Text = "Anak laki - laki dari saudara laki - laki ayah yang seayah"
        '
        'lbSaudaraLakiLakiSeayah
        '
        Me.lbSaudaraLakiLakiSeayah.AutoSize = True
        Me.lbSaudaraLakiLakiSeayah.BackColor = System.Drawing.Color.Transparent
        Me.lbSaudaraLakiLakiSeayah.ForeColor = System.Drawing.Color.Black
        Me.lbSaudaraLakiLakiSeayah.Location = New System.Drawing.Point(411, 219)
        Me.lbSaudaraLakiLakiSeayah.Name = "lbSaudaraLakiLakiSeayah"
        Me.lbSaudaraLakiLakiSeayah.Size = New System.Drawing.Size(128, 13)
        Me.lbSaudaraLakiLakiSeayah.TabIndex = 169
        Me.lbSaudaraLakiLakiSeayah.Text = "Saudara laki - laki seayah"
        '
        'nudMutiqMutiqah
        '
        Me.nudMutiqMutiqah.Location = New System.Drawing.Point(413, 372)
        Me.nudMutiqMutiqah.Name = "nudMutiqMutiqah"
        Me.nudMutiqMutiqah.Size = New System.Drawing.Size(53, 20)
        Me.nudMutiqMutiqah.TabIndex = 162
        Me.nudMutiqMutiqah.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudSaudaraLakiLakiAtauPerempuanSeibu
        '
        Me.nudSaudaraLakiLakiAtauPerempuanSeibu.Location = New System.Drawing.Point(560, 234)
        Me.nudSaudaraLakiLakiAtauPerempuanSeibu.Name = "nudSaudaraLakiLakiAtauPerempuanSeibu"
        Me.nudSaudaraLakiLakiAtauPerempuanSeibu.Size = New System.Drawing.Size(53, 20)
        Me.nudSaudaraLakiLakiAtauPerempuanSeibu.TabIndex = 174
        Me.nudSaudaraLakiLakiAtauPerempuanSeibu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudSaudaraPerempuanSeayahSeibu
        '
        Me.nudSaudaraPerempuanSeayahSeibu.Location = New System.Drawing.Point(330, 213)
        Me.nudSaudaraPerempuanSeayahSeibu.Name = "nudSaudaraPerempuanSeayahSeibu"
        Me.nudSaudaraPerempuanSeayahSeibu.Size = New System.Drawing.Size(53, 20)
        Me.nudSaudaraPerempuanSeayahSeibu.TabIndex = 168
        Me.nudSaudaraPerempuanSeayahSeibu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudKerabatIbuYangLain
        '
        Me.nudKerabatIbuYangLain.Location = New System.Drawing.Point(206, 136)
        Me.nudKerabatIbuYangLain.Name = "nudKerabatIbuYangLain"
        Me.nudKerabatIbuYangLain.Size = New System.Drawing.Size(53, 20)
        Me.nudKerabatIbuYangLain.TabIndex = 164
        Me.nudKerabatIbuYangLain.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(473, 207)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(140, 13)
        Me.Label1.TabIndex = 170
        Me.Label1.Text = "Saudara perempuan seayah"
        '
        'lbSaudaraPerempuanSeayahSeibu
        '
        Me.lbSaudaraPerempuanSeayahSeibu.AutoSize = True
        Me.lbSaudaraPerempuanSeayahSeibu.BackColor = System.Drawing.Color.Transparent
        Me.lbSaudaraPerempuanSeayahSeibu.ForeColor = System.Drawing.Color.Black
        Me.lbSaudaraPerempuanSeayahSeibu.Location = New System.Drawing.Point(327, 234)
        Me.lbSaudaraPerempuanSeayahSeibu.Name = "lbSaudaraPerempuanSeayahSeibu"
        Me.lbSaudaraPerempuanSeayahSeibu.Size = New System.Drawing.Size(168, 13)
        Me.lbSaudaraPerempuanSeayahSeibu.TabIndex = 166
        Me.lbSaudaraPerempuanSeayahSeibu.Text = "Saudara perempuan seayah seibu"
        '
        'nudNenekDariIbu
        '
        Me.nudNenekDariIbu.Location = New System.Drawing.Point(75, 56)
        Me.nudNenekDariIbu.Name = "nudNenekDariIbu"
        Me.nudNenekDariIbu.Size = New System.Drawing.Size(53, 20)
        Me.nudNenekDariIbu.TabIndex = 160
        Me.nudNenekDariIbu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudSaudaraLakiLakiSeayahSeibu
        '
        Me.nudSaudaraLakiLakiSeayahSeibu.Location = New System.Drawing.Point(268, 228)
        Me.nudSaudaraLakiLakiSeayahSeibu.Name = "nudSaudaraLakiLakiSeayahSeibu"
        Me.nudSaudaraLakiLakiSeayahSeibu.Size = New System.Drawing.Size(53, 20)
        Me.nudSaudaraLakiLakiSeayahSeibu.TabIndex = 167
        Me.nudSaudaraLakiLakiSeayahSeibu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudKakekDariIbu
        '
        Me.nudKakekDariIbu.Enabled = False
        Me.nudKakekDariIbu.Location = New System.Drawing.Point(13, 69)
        Me.nudKakekDariIbu.Name = "nudKakekDariIbu"
        Me.nudKakekDariIbu.Size = New System.Drawing.Size(53, 20)
        Me.nudKakekDariIbu.TabIndex = 158
        Me.nudKakekDariIbu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah
        '
        Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah.Location = New System.Drawing.Point(622, 161)
        Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah.Name = "nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah"
        Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah.Size = New System.Drawing.Size(53, 20)
        Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah.TabIndex = 186
        Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rbSuami
        '
        Me.rbSuami.AutoSize = True
        Me.rbSuami.ForeColor = System.Drawing.Color.Black
        Me.rbSuami.Location = New System.Drawing.Point(6, 11)
        Me.rbSuami.Name = "rbSuami"
        Me.rbSuami.Size = New System.Drawing.Size(54, 17)
        Me.rbSuami.TabIndex = 13
        Me.rbSuami.Text = "Suami"
        Me.rbSuami.UseVisualStyleBackColor = True
        '
        'rbIstri
        '
        Me.rbIstri.AutoSize = True
        Me.rbIstri.Checked = True
        Me.rbIstri.ForeColor = System.Drawing.Color.Black
        Me.rbIstri.Location = New System.Drawing.Point(66, 12)
        Me.rbIstri.Name = "rbIstri"
        Me.rbIstri.Size = New System.Drawing.Size(41, 17)
        Me.rbIstri.TabIndex = 14
        Me.rbIstri.TabStop = True
        Me.rbIstri.Text = "Istri"
        Me.rbIstri.UseVisualStyleBackColor = True
        '
        'nudNenekDariAyah
        '
        Me.nudNenekDariAyah.Location = New System.Drawing.Point(268, 56)
        Me.nudNenekDariAyah.Name = "nudNenekDariAyah"
        Me.nudNenekDariAyah.Size = New System.Drawing.Size(53, 20)
        Me.nudNenekDariAyah.TabIndex = 156
        Me.nudNenekDariAyah.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudSaudaraLakiLakiAyahYangSeayahSeibu
        '
        Me.nudSaudaraLakiLakiAyahYangSeayahSeibu.Location = New System.Drawing.Point(355, 118)
        Me.nudSaudaraLakiLakiAyahYangSeayahSeibu.Name = "nudSaudaraLakiLakiAyahYangSeayahSeibu"
        Me.nudSaudaraLakiLakiAyahYangSeayahSeibu.Size = New System.Drawing.Size(53, 20)
        Me.nudSaudaraLakiLakiAyahYangSeayahSeibu.TabIndex = 180
        Me.nudSaudaraLakiLakiAyahYangSeayahSeibu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudKakekDariAyah
        '
        Me.nudKakekDariAyah.Location = New System.Drawing.Point(206, 69)
        Me.nudKakekDariAyah.Name = "nudKakekDariAyah"
        Me.nudKakekDariAyah.Size = New System.Drawing.Size(53, 20)
        Me.nudKakekDariAyah.TabIndex = 154
        Me.nudKakekDariAyah.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu
        '
        Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu.Location = New System.Drawing.Point(560, 175)
        Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu.Name = "nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu"
        Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu.Size = New System.Drawing.Size(53, 20)
        Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu.TabIndex = 184
        Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudSuamiAtauIstri
        '
        Me.nudSuamiAtauIstri.Location = New System.Drawing.Point(113, 11)
        Me.nudSuamiAtauIstri.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nudSuamiAtauIstri.Name = "nudSuamiAtauIstri"
        Me.nudSuamiAtauIstri.Size = New System.Drawing.Size(53, 20)
        Me.nudSuamiAtauIstri.TabIndex = 12
        Me.nudSuamiAtauIstri.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudAnakLakiLakiDariSaudaraLakiLakiSeayah
        '
        Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayah.Location = New System.Drawing.Point(414, 283)
        Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayah.Name = "nudAnakLakiLakiDariSaudaraLakiLakiSeayah"
        Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayah.Size = New System.Drawing.Size(53, 20)
        Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayah.TabIndex = 178
        Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayah.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbPewaris
        '
        Me.lbPewaris.AutoSize = True
        Me.lbPewaris.BackColor = System.Drawing.Color.Transparent
        Me.lbPewaris.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPewaris.ForeColor = System.Drawing.Color.Black
        Me.lbPewaris.Location = New System.Drawing.Point(6, 14)
        Me.lbPewaris.Name = "lbPewaris"
        Me.lbPewaris.Size = New System.Drawing.Size(51, 13)
        Me.lbPewaris.TabIndex = 139
        Me.lbPewaris.Text = "Pewaris"
        '
        'nudIbu
        '
        Me.nudIbu.Location = New System.Drawing.Point(13, 138)
        Me.nudIbu.Name = "nudIbu"
        Me.nudIbu.Size = New System.Drawing.Size(53, 20)
        Me.nudIbu.TabIndex = 152
        Me.nudIbu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudSaudaraPerempuanSeayah
        '
        Me.nudSaudaraPerempuanSeayah.Location = New System.Drawing.Point(476, 187)
        Me.nudSaudaraPerempuanSeayah.Name = "nudSaudaraPerempuanSeayah"
        Me.nudSaudaraPerempuanSeayah.Size = New System.Drawing.Size(53, 20)
        Me.nudSaudaraPerempuanSeayah.TabIndex = 172
        Me.nudSaudaraPerempuanSeayah.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudAyah
        '
        Me.nudAyah.Location = New System.Drawing.Point(79, 138)
        Me.nudAyah.Name = "nudAyah"
        Me.nudAyah.Size = New System.Drawing.Size(53, 20)
        Me.nudAyah.TabIndex = 151
        Me.nudAyah.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudSaudaraLakiLakiSeayah
        '
        Me.nudSaudaraLakiLakiSeayah.Location = New System.Drawing.Point(414, 199)
        Me.nudSaudaraLakiLakiSeayah.Name = "nudSaudaraLakiLakiSeayah"
        Me.nudSaudaraLakiLakiSeayah.Size = New System.Drawing.Size(53, 20)
        Me.nudSaudaraLakiLakiSeayah.TabIndex = 171
        Me.nudSaudaraLakiLakiSeayah.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudAnakLakiLaki
        '
        Me.nudAnakLakiLaki.Location = New System.Drawing.Point(14, 283)
        Me.nudAnakLakiLaki.Name = "nudAnakLakiLaki"
        Me.nudAnakLakiLaki.Size = New System.Drawing.Size(53, 20)
        Me.nudAnakLakiLaki.TabIndex = 142
        Me.nudAnakLakiLaki.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudCucuPerempuanDariAnakLakiLaki
        '
        Me.nudCucuPerempuanDariAnakLakiLaki.Location = New System.Drawing.Point(80, 344)
        Me.nudCucuPerempuanDariAnakLakiLaki.Name = "nudCucuPerempuanDariAnakLakiLaki"
        Me.nudCucuPerempuanDariAnakLakiLaki.Size = New System.Drawing.Size(53, 20)
        Me.nudCucuPerempuanDariAnakLakiLaki.TabIndex = 147
        Me.nudCucuPerempuanDariAnakLakiLaki.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbAyah
        '
        Me.lbAyah.AutoSize = True
        Me.lbAyah.BackColor = System.Drawing.Color.Transparent
        Me.lbAyah.ForeColor = System.Drawing.Color.Black
        Me.lbAyah.Location = New System.Drawing.Point(87, 158)
        Me.lbAyah.Name = "lbAyah"
        Me.lbAyah.Size = New System.Drawing.Size(31, 13)
        Me.lbAyah.TabIndex = 149
        Me.lbAyah.Text = "Ayah"
        '
        'nudCucuLakiLakiDariAnakLakiLaki
        '
        Me.nudCucuLakiLakiDariAnakLakiLaki.Location = New System.Drawing.Point(18, 358)
        Me.nudCucuLakiLakiDariAnakLakiLaki.Name = "nudCucuLakiLakiDariAnakLakiLaki"
        Me.nudCucuLakiLakiDariAnakLakiLaki.Size = New System.Drawing.Size(53, 20)
        Me.nudCucuLakiLakiDariAnakLakiLaki.TabIndex = 146
        Me.nudCucuLakiLakiDariAnakLakiLaki.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbIbu
        '
        Me.lbIbu.AutoSize = True
        Me.lbIbu.BackColor = System.Drawing.Color.Transparent
        Me.lbIbu.ForeColor = System.Drawing.Color.Black
        Me.lbIbu.Location = New System.Drawing.Point(24, 158)
        Me.lbIbu.Name = "lbIbu"
        Me.lbIbu.Size = New System.Drawing.Size(22, 13)
        Me.lbIbu.TabIndex = 150
        Me.lbIbu.Text = "Ibu"
        '
        'lbKakekDariAyah
        '
        Me.lbKakekDariAyah.AutoSize = True
        Me.lbKakekDariAyah.BackColor = System.Drawing.Color.Transparent
        Me.lbKakekDariAyah.ForeColor = System.Drawing.Color.Black
        Me.lbKakekDariAyah.Location = New System.Drawing.Point(203, 89)
        Me.lbKakekDariAyah.Name = "lbKakekDariAyah"
        Me.lbKakekDariAyah.Size = New System.Drawing.Size(84, 13)
        Me.lbKakekDariAyah.TabIndex = 153
        Me.lbKakekDariAyah.Text = "Kakek dari ayah"
        '
        'nudAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu
        '
        Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu.Location = New System.Drawing.Point(270, 299)
        Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu.Name = "nudAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu"
        Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu.Size = New System.Drawing.Size(53, 20)
        Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu.TabIndex = 176
        Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbNenekDariAyah
        '
        Me.lbNenekDariAyah.AutoSize = True
        Me.lbNenekDariAyah.BackColor = System.Drawing.Color.Transparent
        Me.lbNenekDariAyah.ForeColor = System.Drawing.Color.Black
        Me.lbNenekDariAyah.Location = New System.Drawing.Point(265, 76)
        Me.lbNenekDariAyah.Name = "lbNenekDariAyah"
        Me.lbNenekDariAyah.Size = New System.Drawing.Size(85, 13)
        Me.lbNenekDariAyah.TabIndex = 155
        Me.lbNenekDariAyah.Text = "Nenek dari ayah"
        '
        'nudSaudaraLakiLakiAyahYangSeayah
        '
        Me.nudSaudaraLakiLakiAyahYangSeayah.Location = New System.Drawing.Point(417, 105)
        Me.nudSaudaraLakiLakiAyahYangSeayah.Name = "nudSaudaraLakiLakiAyahYangSeayah"
        Me.nudSaudaraLakiLakiAyahYangSeayah.Size = New System.Drawing.Size(53, 20)
        Me.nudSaudaraLakiLakiAyahYangSeayah.TabIndex = 182
        Me.nudSaudaraLakiLakiAyahYangSeayah.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbKakekDariIbu
        '
        Me.lbKakekDariIbu.AutoSize = True
        Me.lbKakekDariIbu.BackColor = System.Drawing.Color.Transparent
        Me.lbKakekDariIbu.Enabled = False
        Me.lbKakekDariIbu.ForeColor = System.Drawing.Color.Black
        Me.lbKakekDariIbu.Location = New System.Drawing.Point(10, 89)
        Me.lbKakekDariIbu.Name = "lbKakekDariIbu"
        Me.lbKakekDariIbu.Size = New System.Drawing.Size(75, 13)
        Me.lbKakekDariIbu.TabIndex = 157
        Me.lbKakekDariIbu.Text = "Kakek dari ibu"
        '
        'lbNenekDariIbu
        '
        Me.lbNenekDariIbu.AutoSize = True
        Me.lbNenekDariIbu.BackColor = System.Drawing.Color.Transparent
        Me.lbNenekDariIbu.ForeColor = System.Drawing.Color.Black
        Me.lbNenekDariIbu.Location = New System.Drawing.Point(72, 76)
        Me.lbNenekDariIbu.Name = "lbNenekDariIbu"
        Me.lbNenekDariIbu.Size = New System.Drawing.Size(76, 13)
        Me.lbNenekDariIbu.TabIndex = 159
        Me.lbNenekDariIbu.Text = "Nenek dari ibu"
        '
        'lbKerabatIbuYangLain
        '
        Me.lbKerabatIbuYangLain.AutoSize = True
        Me.lbKerabatIbuYangLain.BackColor = System.Drawing.Color.Transparent
        Me.lbKerabatIbuYangLain.ForeColor = System.Drawing.Color.Black
        Me.lbKerabatIbuYangLain.Location = New System.Drawing.Point(203, 157)
        Me.lbKerabatIbuYangLain.Name = "lbKerabatIbuYangLain"
        Me.lbKerabatIbuYangLain.Size = New System.Drawing.Size(106, 13)
        Me.lbKerabatIbuYangLain.TabIndex = 163
        Me.lbKerabatIbuYangLain.Text = "Kerabat ibu yang lain"
        '
        'lbSaudaraLakiLakiAtauPerempuanSeibu
        '
        Me.lbSaudaraLakiLakiAtauPerempuanSeibu.AutoSize = True
        Me.lbSaudaraLakiLakiAtauPerempuanSeibu.BackColor = System.Drawing.Color.Transparent
        Me.lbSaudaraLakiLakiAtauPerempuanSeibu.ForeColor = System.Drawing.Color.Black
        Me.lbSaudaraLakiLakiAtauPerempuanSeibu.Location = New System.Drawing.Point(556, 254)
        Me.lbSaudaraLakiLakiAtauPerempuanSeibu.Name = "lbSaudaraLakiLakiAtauPerempuanSeibu"
        Me.lbSaudaraLakiLakiAtauPerempuanSeibu.Size = New System.Drawing.Size(183, 13)
        Me.lbSaudaraLakiLakiAtauPerempuanSeibu.TabIndex = 173
        Me.lbSaudaraLakiLakiAtauPerempuanSeibu.Text = "Saudara laki - laki / perempuan seibu"
        '
        'lbAnakPerempuan
        '
        Me.lbAnakPerempuan.AutoSize = True
        Me.lbAnakPerempuan.BackColor = System.Drawing.Color.Transparent
        Me.lbAnakPerempuan.ForeColor = System.Drawing.Color.Black
        Me.lbAnakPerempuan.Location = New System.Drawing.Point(73, 290)
        Me.lbAnakPerempuan.Name = "lbAnakPerempuan"
        Me.lbAnakPerempuan.Size = New System.Drawing.Size(88, 13)
        Me.lbAnakPerempuan.TabIndex = 141
        Me.lbAnakPerempuan.Text = "Anak perempuan"
        '
        'lbAnakLakiLaki
        '
        Me.lbAnakLakiLaki.AutoSize = True
        Me.lbAnakLakiLaki.BackColor = System.Drawing.Color.Transparent
        Me.lbAnakLakiLaki.ForeColor = System.Drawing.Color.Black
        Me.lbAnakLakiLaki.Location = New System.Drawing.Point(11, 303)
        Me.lbAnakLakiLaki.Name = "lbAnakLakiLaki"
        Me.lbAnakLakiLaki.Size = New System.Drawing.Size(76, 13)
        Me.lbAnakLakiLaki.TabIndex = 140
        Me.lbAnakLakiLaki.Text = "Anak laki - laki"
        '
        'lbMutiqMutiqah
        '
        Me.lbMutiqMutiqah.AutoSize = True
        Me.lbMutiqMutiqah.BackColor = System.Drawing.Color.Transparent
        Me.lbMutiqMutiqah.ForeColor = System.Drawing.Color.Black
        Me.lbMutiqMutiqah.Location = New System.Drawing.Point(394, 395)
        Me.lbMutiqMutiqah.Name = "lbMutiqMutiqah"
        Me.lbMutiqMutiqah.Size = New System.Drawing.Size(124, 13)
        Me.lbMutiqMutiqah.TabIndex = 161
        Me.lbMutiqMutiqah.Text = "Mu'tiq / Mu'tiqah / Wala'"
        '
        'lbCucuPerempuanDariAnakLakiLaki
        '
        Me.lbCucuPerempuanDariAnakLakiLaki.AutoSize = True
        Me.lbCucuPerempuanDariAnakLakiLaki.BackColor = System.Drawing.Color.Transparent
        Me.lbCucuPerempuanDariAnakLakiLaki.ForeColor = System.Drawing.Color.Black
        Me.lbCucuPerempuanDariAnakLakiLaki.Location = New System.Drawing.Point(77, 364)
        Me.lbCucuPerempuanDariAnakLakiLaki.Name = "lbCucuPerempuanDariAnakLakiLaki"
        Me.lbCucuPerempuanDariAnakLakiLaki.Size = New System.Drawing.Size(173, 13)
        Me.lbCucuPerempuanDariAnakLakiLaki.TabIndex = 145
        Me.lbCucuPerempuanDariAnakLakiLaki.Text = "Cucu perempuan dari anak laki-laki"
        '
        'lbCucuLakiLakiDariAnakLakiLaki
        '
        Me.lbCucuLakiLakiDariAnakLakiLaki.AutoSize = True
        Me.lbCucuLakiLakiDariAnakLakiLaki.BackColor = System.Drawing.Color.Transparent
        Me.lbCucuLakiLakiDariAnakLakiLaki.ForeColor = System.Drawing.Color.Black
        Me.lbCucuLakiLakiDariAnakLakiLaki.Location = New System.Drawing.Point(15, 378)
        Me.lbCucuLakiLakiDariAnakLakiLaki.Name = "lbCucuLakiLakiDariAnakLakiLaki"
        Me.lbCucuLakiLakiDariAnakLakiLaki.Size = New System.Drawing.Size(155, 13)
        Me.lbCucuLakiLakiDariAnakLakiLaki.TabIndex = 144
        Me.lbCucuLakiLakiDariAnakLakiLaki.Text = "Cucu laki-laki dari anak laki-laki"
        '
        'gbSuamiAtauIstri
        '
        Me.gbSuamiAtauIstri.BackColor = System.Drawing.Color.Transparent
        Me.gbSuamiAtauIstri.Controls.Add(Me.rbSuami)
        Me.gbSuamiAtauIstri.Controls.Add(Me.rbIstri)
        Me.gbSuamiAtauIstri.Controls.Add(Me.nudSuamiAtauIstri)
        Me.gbSuamiAtauIstri.Location = New System.Drawing.Point(17, 195)
        Me.gbSuamiAtauIstri.Name = "gbSuamiAtauIstri"
        Me.gbSuamiAtauIstri.Size = New System.Drawing.Size(171, 36)
        Me.gbSuamiAtauIstri.TabIndex = 148
        Me.gbSuamiAtauIstri.TabStop = False
        '
        'ToolTip1
        '
        '
        'gbPewaris
        '
        Me.gbPewaris.BackColor = System.Drawing.Color.White
        Me.gbPewaris.Controls.Add(Me.lbPewaris)
        Me.gbPewaris.Location = New System.Drawing.Point(200, 195)
        Me.gbPewaris.Name = "gbPewaris"
        Me.gbPewaris.Size = New System.Drawing.Size(61, 36)
        Me.gbPewaris.TabIndex = 149
        Me.gbPewaris.TabStop = False
        '
        'nudAnakPerempuan
        '
        Me.nudAnakPerempuan.Location = New System.Drawing.Point(76, 270)
        Me.nudAnakPerempuan.Name = "nudAnakPerempuan"
        Me.nudAnakPerempuan.Size = New System.Drawing.Size(53, 20)
        Me.nudAnakPerempuan.TabIndex = 143
        Me.nudAnakPerempuan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'UCBaganKeturunan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.MintCream
        Me.Controls.Add(Me.gbPewaris)
        Me.Controls.Add(Me.nudSaudaraLakiLakiAyahYangSeayahSeibu)
        Me.Controls.Add(Me.nudSaudaraLakiLakiAyahYangSeayah)
        Me.Controls.Add(Me.lbSaudaraLakiLakiAyahYangSeayahSeibu)
        Me.Controls.Add(Me.nudSaudaraPerempuanSeayah)
        Me.Controls.Add(Me.lbSaudaraLakiLakiAyahYangSeayah)
        Me.Controls.Add(Me.btToolTipNenekDariIbuDiatasnya)
        Me.Controls.Add(Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu)
        Me.Controls.Add(Me.btToolTipKakekDariIbuDiatasnya)
        Me.Controls.Add(Me.nudSaudaraLakiLakiSeayah)
        Me.Controls.Add(Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayah)
        Me.Controls.Add(Me.cbNenekDariIbuDiatasnya)
        Me.Controls.Add(Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu)
        Me.Controls.Add(Me.btToolTipCucuLakiLakiDariAnakLakiLakiKeBawah)
        Me.Controls.Add(Me.cbKakekDariIbuDiatasnya)
        Me.Controls.Add(Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah)
        Me.Controls.Add(Me.nudCicitdanDibawahnya)
        Me.Controls.Add(Me.btToolTipKakekDariAyahDiatasnya)
        Me.Controls.Add(Me.nudSaudaraLakiLakiSeayahSeibu)
        Me.Controls.Add(Me.btToolTipNenekDariAyahDiatasnya)
        Me.Controls.Add(Me.lbSaudaraPerempuanSeayahSeibu)
        Me.Controls.Add(Me.cbKakekDariAyahDiatasnya)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cbNenekDariAyahDiatasnya)
        Me.Controls.Add(Me.nudSaudaraPerempuanSeayahSeibu)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lbSaudaraLakiLakiSeayah)
        Me.Controls.Add(Me.btToolTipMutiMutiqah)
        Me.Controls.Add(Me.nudMutiqMutiqah)
        Me.Controls.Add(Me.lbAnakLakiLakiDariSaudaraLakiLakiYangSeayah)
        Me.Controls.Add(Me.nudSaudaraLakiLakiAtauPerempuanSeibu)
        Me.Controls.Add(Me.lbSaudaraLakiLakiSeayahSeibu)
        Me.Controls.Add(Me.nudKerabatIbuYangLain)
        Me.Controls.Add(Me.lbAnakLakiLakiDariSaudaraLakiLakiYangSeayahSeibu)
        Me.Controls.Add(Me.nudNenekDariIbu)
        Me.Controls.Add(Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu)
        Me.Controls.Add(Me.nudKakekDariIbu)
        Me.Controls.Add(Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayah)
        Me.Controls.Add(Me.nudNenekDariAyah)
        Me.Controls.Add(Me.nudKakekDariAyah)
        Me.Controls.Add(Me.nudIbu)
        Me.Controls.Add(Me.nudAyah)
        Me.Controls.Add(Me.nudAnakLakiLaki)
        Me.Controls.Add(Me.nudAnakPerempuan)
        Me.Controls.Add(Me.nudCucuPerempuanDariAnakLakiLaki)
        Me.Controls.Add(Me.lbAyah)
        Me.Controls.Add(Me.nudCucuLakiLakiDariAnakLakiLaki)
        Me.Controls.Add(Me.lbIbu)
        Me.Controls.Add(Me.lbKakekDariAyah)
        Me.Controls.Add(Me.lbNenekDariAyah)
        Me.Controls.Add(Me.lbKakekDariIbu)
        Me.Controls.Add(Me.lbNenekDariIbu)
        Me.Controls.Add(Me.lbKerabatIbuYangLain)
        Me.Controls.Add(Me.lbSaudaraLakiLakiAtauPerempuanSeibu)
        Me.Controls.Add(Me.lbAnakPerempuan)
        Me.Controls.Add(Me.lbAnakLakiLaki)
        Me.Controls.Add(Me.lbMutiqMutiqah)
        Me.Controls.Add(Me.lbCucuPerempuanDariAnakLakiLaki)
        Me.Controls.Add(Me.lbCucuLakiLakiDariAnakLakiLaki)
        Me.Controls.Add(Me.gbSuamiAtauIstri)
        Me.Name = "UCBaganKeturunan"
        Me.Size = New System.Drawing.Size(821, 518)
        CType(Me.nudCicitdanDibawahnya, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.nudMutiqMutiqah, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSaudaraLakiLakiAtauPerempuanSeibu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSaudaraPerempuanSeayahSeibu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudKerabatIbuYangLain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudNenekDariIbu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSaudaraLakiLakiSeayahSeibu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudKakekDariIbu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudNenekDariAyah, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSaudaraLakiLakiAyahYangSeayahSeibu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudKakekDariAyah, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSuamiAtauIstri, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayah, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudIbu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSaudaraPerempuanSeayah, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAyah, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSaudaraLakiLakiSeayah, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAnakLakiLaki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCucuPerempuanDariAnakLakiLaki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCucuLakiLakiDariAnakLakiLaki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSaudaraLakiLakiAyahYangSeayah, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSuamiAtauIstri.ResumeLayout(False)
        Me.gbSuamiAtauIstri.PerformLayout()
        Me.gbPewaris.ResumeLayout(False)
        Me.gbPewaris.PerformLayout()
        CType(Me.nudAnakPerempuan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btToolTipNenekDariIbuDiatasnya As System.Windows.Forms.Button
    Friend WithEvents btToolTipKakekDariIbuDiatasnya As System.Windows.Forms.Button
    Friend WithEvents cbNenekDariIbuDiatasnya As System.Windows.Forms.CheckBox
    Friend WithEvents btToolTipCucuLakiLakiDariAnakLakiLakiKeBawah As System.Windows.Forms.Button
    Friend WithEvents cbKakekDariIbuDiatasnya As System.Windows.Forms.CheckBox
    Friend WithEvents nudCicitdanDibawahnya As System.Windows.Forms.NumericUpDown
    Friend WithEvents btToolTipKakekDariAyahDiatasnya As System.Windows.Forms.Button
    Friend WithEvents lbSaudaraLakiLakiAyahYangSeayahSeibu As System.Windows.Forms.Label
    Friend WithEvents btToolTipNenekDariAyahDiatasnya As System.Windows.Forms.Button
    Friend WithEvents cbKakekDariAyahDiatasnya As System.Windows.Forms.CheckBox
    Friend WithEvents cbNenekDariAyahDiatasnya As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btRandom As System.Windows.Forms.Button
    Friend WithEvents btAllToZero As System.Windows.Forms.Button
    Friend WithEvents btAllToOne As System.Windows.Forms.Button
    Friend WithEvents lbSaudaraLakiLakiAyahYangSeayah As System.Windows.Forms.Label
    Friend WithEvents lbSaudaraLakiLakiSeayahSeibu As System.Windows.Forms.Label
    Friend WithEvents lbAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu As System.Windows.Forms.Label
    Friend WithEvents lbAnakLakiLakiDariSaudaraLakiLakiSeayah As System.Windows.Forms.Label
    Friend WithEvents btToolTipMutiMutiqah As System.Windows.Forms.Button
    Friend WithEvents lbAnakLakiLakiDariSaudaraLakiLakiYangSeayahSeibu As System.Windows.Forms.Label
    Friend WithEvents lbAnakLakiLakiDariSaudaraLakiLakiYangSeayah As System.Windows.Forms.Label
    Friend WithEvents lbSaudaraLakiLakiSeayah As System.Windows.Forms.Label
    Friend WithEvents nudMutiqMutiqah As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSaudaraLakiLakiAtauPerempuanSeibu As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSaudaraPerempuanSeayahSeibu As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudKerabatIbuYangLain As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbSaudaraPerempuanSeayahSeibu As System.Windows.Forms.Label
    Friend WithEvents nudNenekDariIbu As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSaudaraLakiLakiSeayahSeibu As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudKakekDariIbu As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah As System.Windows.Forms.NumericUpDown
    Friend WithEvents rbSuami As System.Windows.Forms.RadioButton
    Friend WithEvents rbIstri As System.Windows.Forms.RadioButton
    Friend WithEvents nudNenekDariAyah As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSaudaraLakiLakiAyahYangSeayahSeibu As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudKakekDariAyah As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSuamiAtauIstri As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudAnakLakiLakiDariSaudaraLakiLakiSeayah As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbPewaris As System.Windows.Forms.Label
    Friend WithEvents nudIbu As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSaudaraPerempuanSeayah As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudAyah As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSaudaraLakiLakiSeayah As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudAnakLakiLaki As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudCucuPerempuanDariAnakLakiLaki As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbAyah As System.Windows.Forms.Label
    Friend WithEvents nudCucuLakiLakiDariAnakLakiLaki As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbIbu As System.Windows.Forms.Label
    Friend WithEvents lbKakekDariAyah As System.Windows.Forms.Label
    Friend WithEvents nudAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbNenekDariAyah As System.Windows.Forms.Label
    Friend WithEvents nudSaudaraLakiLakiAyahYangSeayah As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbKakekDariIbu As System.Windows.Forms.Label
    Friend WithEvents lbNenekDariIbu As System.Windows.Forms.Label
    Friend WithEvents lbKerabatIbuYangLain As System.Windows.Forms.Label
    Friend WithEvents lbSaudaraLakiLakiAtauPerempuanSeibu As System.Windows.Forms.Label
    Friend WithEvents lbAnakPerempuan As System.Windows.Forms.Label
    Friend WithEvents lbAnakLakiLaki As System.Windows.Forms.Label
    Friend WithEvents lbMutiqMutiqah As System.Windows.Forms.Label
    Friend WithEvents lbCucuPerempuanDariAnakLakiLaki As System.Windows.Forms.Label
    Friend WithEvents lbCucuLakiLakiDariAnakLakiLaki As System.Windows.Forms.Label
    Friend WithEvents gbSuamiAtauIstri As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents gbPewaris As System.Windows.Forms.GroupBox
    Friend WithEvents nudAnakPerempuan As System.Windows.Forms.NumericUpDown

End Class
