<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.nudAnakPerempuan = New System.Windows.Forms.NumericUpDown()
        Me.nudAnakLakiLaki = New System.Windows.Forms.NumericUpDown()
        Me.lbAnakPerempuan = New System.Windows.Forms.Label()
        Me.lbAnakLakiLaki = New System.Windows.Forms.Label()
        Me.lbPewaris = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.nudCucuPerempuanDariAnakLakiLaki = New System.Windows.Forms.NumericUpDown()
        Me.nudCucuLakiLakiDariAnakLakiLaki = New System.Windows.Forms.NumericUpDown()
        Me.lbCucuPerempuanDariAnakLakiLaki = New System.Windows.Forms.Label()
        Me.lbCucuLakiLakiDariAnakLakiLaki = New System.Windows.Forms.Label()
        Me.nudSuamiAtauIstri = New System.Windows.Forms.NumericUpDown()
        Me.rbSuami = New System.Windows.Forms.RadioButton()
        Me.rbIstri = New System.Windows.Forms.RadioButton()
        Me.gbSuamiAtauIstri = New System.Windows.Forms.GroupBox()
        Me.nudIbu = New System.Windows.Forms.NumericUpDown()
        Me.nudAyah = New System.Windows.Forms.NumericUpDown()
        Me.lbIbu = New System.Windows.Forms.Label()
        Me.lbAyah = New System.Windows.Forms.Label()
        Me.nudKakekDariAyah = New System.Windows.Forms.NumericUpDown()
        Me.lbKakekDariAyah = New System.Windows.Forms.Label()
        Me.nudNenekDariAyah = New System.Windows.Forms.NumericUpDown()
        Me.lbNenekDariAyah = New System.Windows.Forms.Label()
        Me.nudNenekDariIbu = New System.Windows.Forms.NumericUpDown()
        Me.lbNenekDariIbu = New System.Windows.Forms.Label()
        Me.nudKakekDariIbu = New System.Windows.Forms.NumericUpDown()
        Me.lbKakekDariIbu = New System.Windows.Forms.Label()
        Me.nudSaudaraPerempuanSeayahSeibu = New System.Windows.Forms.NumericUpDown()
        Me.nudSaudaraLakiLakiSeayahSeibu = New System.Windows.Forms.NumericUpDown()
        Me.lbSaudaraPerempuanSeayahSeibu = New System.Windows.Forms.Label()
        Me.lbSaudaraLakiLakiSeayahSeibu = New System.Windows.Forms.Label()
        Me.nudSaudaraPerempuanSeayah = New System.Windows.Forms.NumericUpDown()
        Me.nudSaudaraLakiLakiSeayah = New System.Windows.Forms.NumericUpDown()
        Me.lbSaudaraPerempuanSeayah = New System.Windows.Forms.Label()
        Me.lbSaudaraLakiLakiSeayah = New System.Windows.Forms.Label()
        Me.nudSaudaraLakiLakiAtauPerempuanSeibu = New System.Windows.Forms.NumericUpDown()
        Me.lbSaudaraLakiLakiAtauPerempuanSeibu = New System.Windows.Forms.Label()
        Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu = New System.Windows.Forms.NumericUpDown()
        Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu = New System.Windows.Forms.Label()
        Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayah = New System.Windows.Forms.NumericUpDown()
        Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayah = New System.Windows.Forms.Label()
        Me.nudSaudaraLakiLakiAyahYangSeayahSeibu = New System.Windows.Forms.NumericUpDown()
        Me.lbSaudaraLakiLakiAyahYangSeayahSeibu = New System.Windows.Forms.Label()
        Me.nudSaudaraLakiLakiAyahYangSeayah = New System.Windows.Forms.NumericUpDown()
        Me.lbSaudaraLakiLakiAyahYangSeayah = New System.Windows.Forms.Label()
        Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu = New System.Windows.Forms.NumericUpDown()
        Me.lbAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu = New System.Windows.Forms.Label()
        Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah = New System.Windows.Forms.NumericUpDown()
        Me.lbAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah = New System.Windows.Forms.Label()
        Me.nudMutiqMutiqah = New System.Windows.Forms.NumericUpDown()
        Me.lbMutiqMutiqah = New System.Windows.Forms.Label()
        Me.nudKerabatIbuYangLain = New System.Windows.Forms.NumericUpDown()
        Me.lbKerabatIbuYangLain = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.nudAnakPerempuan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAnakLakiLaki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCucuPerempuanDariAnakLakiLaki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCucuLakiLakiDariAnakLakiLaki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSuamiAtauIstri, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSuamiAtauIstri.SuspendLayout()
        CType(Me.nudIbu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAyah, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudKakekDariAyah, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudNenekDariAyah, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudNenekDariIbu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudKakekDariIbu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSaudaraPerempuanSeayahSeibu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSaudaraLakiLakiSeayahSeibu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSaudaraPerempuanSeayah, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSaudaraLakiLakiSeayah, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSaudaraLakiLakiAtauPerempuanSeibu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayah, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSaudaraLakiLakiAyahYangSeayahSeibu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSaudaraLakiLakiAyahYangSeayah, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMutiqMutiqah, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudKerabatIbuYangLain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(983, 39)
        Me.Panel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 703)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(983, 50)
        Me.Panel2.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 39)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(10, 664)
        Me.Panel3.TabIndex = 2
        '
        'Panel4
        '
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel4.Location = New System.Drawing.Point(973, 39)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(10, 664)
        Me.Panel4.TabIndex = 3
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(10, 39)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(963, 664)
        Me.TabControl1.TabIndex = 4
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.SplitContainer1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(955, 638)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Uji Kasus"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.AutoScroll = True
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.SystemColors.Control
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.AutoScroll = True
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.SplitContainer1.Panel2.Controls.Add(Me.nudKerabatIbuYangLain)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbKerabatIbuYangLain)
        Me.SplitContainer1.Panel2.Controls.Add(Me.nudMutiqMutiqah)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbMutiqMutiqah)
        Me.SplitContainer1.Panel2.Controls.Add(Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah)
        Me.SplitContainer1.Panel2.Controls.Add(Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu)
        Me.SplitContainer1.Panel2.Controls.Add(Me.nudSaudaraLakiLakiAyahYangSeayah)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbSaudaraLakiLakiAyahYangSeayah)
        Me.SplitContainer1.Panel2.Controls.Add(Me.nudSaudaraLakiLakiAyahYangSeayahSeibu)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbSaudaraLakiLakiAyahYangSeayahSeibu)
        Me.SplitContainer1.Panel2.Controls.Add(Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayah)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayah)
        Me.SplitContainer1.Panel2.Controls.Add(Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu)
        Me.SplitContainer1.Panel2.Controls.Add(Me.nudSaudaraLakiLakiAtauPerempuanSeibu)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbSaudaraLakiLakiAtauPerempuanSeibu)
        Me.SplitContainer1.Panel2.Controls.Add(Me.nudSaudaraPerempuanSeayah)
        Me.SplitContainer1.Panel2.Controls.Add(Me.nudSaudaraLakiLakiSeayah)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbSaudaraPerempuanSeayah)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbSaudaraLakiLakiSeayah)
        Me.SplitContainer1.Panel2.Controls.Add(Me.nudSaudaraPerempuanSeayahSeibu)
        Me.SplitContainer1.Panel2.Controls.Add(Me.nudSaudaraLakiLakiSeayahSeibu)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbSaudaraPerempuanSeayahSeibu)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbSaudaraLakiLakiSeayahSeibu)
        Me.SplitContainer1.Panel2.Controls.Add(Me.nudNenekDariIbu)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbNenekDariIbu)
        Me.SplitContainer1.Panel2.Controls.Add(Me.nudKakekDariIbu)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbKakekDariIbu)
        Me.SplitContainer1.Panel2.Controls.Add(Me.nudNenekDariAyah)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbNenekDariAyah)
        Me.SplitContainer1.Panel2.Controls.Add(Me.nudKakekDariAyah)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbKakekDariAyah)
        Me.SplitContainer1.Panel2.Controls.Add(Me.nudIbu)
        Me.SplitContainer1.Panel2.Controls.Add(Me.nudAyah)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbIbu)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbAyah)
        Me.SplitContainer1.Panel2.Controls.Add(Me.gbSuamiAtauIstri)
        Me.SplitContainer1.Panel2.Controls.Add(Me.nudCucuPerempuanDariAnakLakiLaki)
        Me.SplitContainer1.Panel2.Controls.Add(Me.nudCucuLakiLakiDariAnakLakiLaki)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbCucuPerempuanDariAnakLakiLaki)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbCucuLakiLakiDariAnakLakiLaki)
        Me.SplitContainer1.Panel2.Controls.Add(Me.nudAnakPerempuan)
        Me.SplitContainer1.Panel2.Controls.Add(Me.nudAnakLakiLaki)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbAnakPerempuan)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbAnakLakiLaki)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lbPewaris)
        Me.SplitContainer1.Size = New System.Drawing.Size(949, 632)
        Me.SplitContainer1.SplitterDistance = 162
        Me.SplitContainer1.TabIndex = 0
        '
        'nudAnakPerempuan
        '
        Me.nudAnakPerempuan.Location = New System.Drawing.Point(338, 250)
        Me.nudAnakPerempuan.Name = "nudAnakPerempuan"
        Me.nudAnakPerempuan.Size = New System.Drawing.Size(53, 20)
        Me.nudAnakPerempuan.TabIndex = 6
        Me.nudAnakPerempuan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudAnakLakiLaki
        '
        Me.nudAnakLakiLaki.Location = New System.Drawing.Point(230, 250)
        Me.nudAnakLakiLaki.Name = "nudAnakLakiLaki"
        Me.nudAnakLakiLaki.Size = New System.Drawing.Size(53, 20)
        Me.nudAnakLakiLaki.TabIndex = 5
        Me.nudAnakLakiLaki.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbAnakPerempuan
        '
        Me.lbAnakPerempuan.AutoSize = True
        Me.lbAnakPerempuan.Location = New System.Drawing.Point(318, 273)
        Me.lbAnakPerempuan.Name = "lbAnakPerempuan"
        Me.lbAnakPerempuan.Size = New System.Drawing.Size(88, 13)
        Me.lbAnakPerempuan.TabIndex = 4
        Me.lbAnakPerempuan.Text = "Anak perempuan"
        '
        'lbAnakLakiLaki
        '
        Me.lbAnakLakiLaki.AutoSize = True
        Me.lbAnakLakiLaki.Location = New System.Drawing.Point(212, 273)
        Me.lbAnakLakiLaki.Name = "lbAnakLakiLaki"
        Me.lbAnakLakiLaki.Size = New System.Drawing.Size(76, 13)
        Me.lbAnakLakiLaki.TabIndex = 2
        Me.lbAnakLakiLaki.Text = "Anak laki - laki"
        '
        'lbPewaris
        '
        Me.lbPewaris.AutoSize = True
        Me.lbPewaris.Location = New System.Drawing.Point(287, 200)
        Me.lbPewaris.Name = "lbPewaris"
        Me.lbPewaris.Size = New System.Drawing.Size(44, 13)
        Me.lbPewaris.TabIndex = 0
        Me.lbPewaris.Text = "Pewaris"
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(702, 466)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Help"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'nudCucuPerempuanDariAnakLakiLaki
        '
        Me.nudCucuPerempuanDariAnakLakiLaki.Location = New System.Drawing.Point(278, 319)
        Me.nudCucuPerempuanDariAnakLakiLaki.Name = "nudCucuPerempuanDariAnakLakiLaki"
        Me.nudCucuPerempuanDariAnakLakiLaki.Size = New System.Drawing.Size(53, 20)
        Me.nudCucuPerempuanDariAnakLakiLaki.TabIndex = 10
        Me.nudCucuPerempuanDariAnakLakiLaki.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudCucuLakiLakiDariAnakLakiLaki
        '
        Me.nudCucuLakiLakiDariAnakLakiLaki.Location = New System.Drawing.Point(110, 319)
        Me.nudCucuLakiLakiDariAnakLakiLaki.Name = "nudCucuLakiLakiDariAnakLakiLaki"
        Me.nudCucuLakiLakiDariAnakLakiLaki.Size = New System.Drawing.Size(53, 20)
        Me.nudCucuLakiLakiDariAnakLakiLaki.TabIndex = 9
        Me.nudCucuLakiLakiDariAnakLakiLaki.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbCucuPerempuanDariAnakLakiLaki
        '
        Me.lbCucuPerempuanDariAnakLakiLaki.AutoSize = True
        Me.lbCucuPerempuanDariAnakLakiLaki.Location = New System.Drawing.Point(220, 342)
        Me.lbCucuPerempuanDariAnakLakiLaki.Name = "lbCucuPerempuanDariAnakLakiLaki"
        Me.lbCucuPerempuanDariAnakLakiLaki.Size = New System.Drawing.Size(173, 13)
        Me.lbCucuPerempuanDariAnakLakiLaki.TabIndex = 8
        Me.lbCucuPerempuanDariAnakLakiLaki.Text = "Cucu perempuan dari anak laki-laki"
        '
        'lbCucuLakiLakiDariAnakLakiLaki
        '
        Me.lbCucuLakiLakiDariAnakLakiLaki.AutoSize = True
        Me.lbCucuLakiLakiDariAnakLakiLaki.Location = New System.Drawing.Point(59, 342)
        Me.lbCucuLakiLakiDariAnakLakiLaki.Name = "lbCucuLakiLakiDariAnakLakiLaki"
        Me.lbCucuLakiLakiDariAnakLakiLaki.Size = New System.Drawing.Size(155, 13)
        Me.lbCucuLakiLakiDariAnakLakiLaki.TabIndex = 7
        Me.lbCucuLakiLakiDariAnakLakiLaki.Text = "Cucu laki-laki dari anak laki-laki"
        '
        'nudSuamiAtauIstri
        '
        Me.nudSuamiAtauIstri.Location = New System.Drawing.Point(113, 11)
        Me.nudSuamiAtauIstri.Name = "nudSuamiAtauIstri"
        Me.nudSuamiAtauIstri.Size = New System.Drawing.Size(53, 20)
        Me.nudSuamiAtauIstri.TabIndex = 12
        Me.nudSuamiAtauIstri.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rbSuami
        '
        Me.rbSuami.AutoSize = True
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
        Me.rbIstri.Location = New System.Drawing.Point(66, 12)
        Me.rbIstri.Name = "rbIstri"
        Me.rbIstri.Size = New System.Drawing.Size(41, 17)
        Me.rbIstri.TabIndex = 14
        Me.rbIstri.TabStop = True
        Me.rbIstri.Text = "Istri"
        Me.rbIstri.UseVisualStyleBackColor = True
        '
        'gbSuamiAtauIstri
        '
        Me.gbSuamiAtauIstri.Controls.Add(Me.rbSuami)
        Me.gbSuamiAtauIstri.Controls.Add(Me.rbIstri)
        Me.gbSuamiAtauIstri.Controls.Add(Me.nudSuamiAtauIstri)
        Me.gbSuamiAtauIstri.Location = New System.Drawing.Point(14, 188)
        Me.gbSuamiAtauIstri.Name = "gbSuamiAtauIstri"
        Me.gbSuamiAtauIstri.Size = New System.Drawing.Size(171, 36)
        Me.gbSuamiAtauIstri.TabIndex = 15
        Me.gbSuamiAtauIstri.TabStop = False
        '
        'nudIbu
        '
        Me.nudIbu.Location = New System.Drawing.Point(338, 117)
        Me.nudIbu.Name = "nudIbu"
        Me.nudIbu.Size = New System.Drawing.Size(53, 20)
        Me.nudIbu.TabIndex = 19
        Me.nudIbu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudAyah
        '
        Me.nudAyah.Location = New System.Drawing.Point(230, 117)
        Me.nudAyah.Name = "nudAyah"
        Me.nudAyah.Size = New System.Drawing.Size(53, 20)
        Me.nudAyah.TabIndex = 18
        Me.nudAyah.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbIbu
        '
        Me.lbIbu.AutoSize = True
        Me.lbIbu.Location = New System.Drawing.Point(353, 140)
        Me.lbIbu.Name = "lbIbu"
        Me.lbIbu.Size = New System.Drawing.Size(22, 13)
        Me.lbIbu.TabIndex = 17
        Me.lbIbu.Text = "Ibu"
        '
        'lbAyah
        '
        Me.lbAyah.AutoSize = True
        Me.lbAyah.Location = New System.Drawing.Point(240, 140)
        Me.lbAyah.Name = "lbAyah"
        Me.lbAyah.Size = New System.Drawing.Size(31, 13)
        Me.lbAyah.TabIndex = 16
        Me.lbAyah.Text = "Ayah"
        '
        'nudKakekDariAyah
        '
        Me.nudKakekDariAyah.Location = New System.Drawing.Point(182, 51)
        Me.nudKakekDariAyah.Name = "nudKakekDariAyah"
        Me.nudKakekDariAyah.Size = New System.Drawing.Size(53, 20)
        Me.nudKakekDariAyah.TabIndex = 21
        Me.nudKakekDariAyah.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbKakekDariAyah
        '
        Me.lbKakekDariAyah.AutoSize = True
        Me.lbKakekDariAyah.Location = New System.Drawing.Point(170, 74)
        Me.lbKakekDariAyah.Name = "lbKakekDariAyah"
        Me.lbKakekDariAyah.Size = New System.Drawing.Size(84, 13)
        Me.lbKakekDariAyah.TabIndex = 20
        Me.lbKakekDariAyah.Text = "Kakek dari ayah"
        '
        'nudNenekDariAyah
        '
        Me.nudNenekDariAyah.Location = New System.Drawing.Point(263, 51)
        Me.nudNenekDariAyah.Name = "nudNenekDariAyah"
        Me.nudNenekDariAyah.Size = New System.Drawing.Size(53, 20)
        Me.nudNenekDariAyah.TabIndex = 23
        Me.nudNenekDariAyah.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbNenekDariAyah
        '
        Me.lbNenekDariAyah.AutoSize = True
        Me.lbNenekDariAyah.Location = New System.Drawing.Point(260, 74)
        Me.lbNenekDariAyah.Name = "lbNenekDariAyah"
        Me.lbNenekDariAyah.Size = New System.Drawing.Size(85, 13)
        Me.lbNenekDariAyah.TabIndex = 22
        Me.lbNenekDariAyah.Text = "Nenek dari ayah"
        '
        'nudNenekDariIbu
        '
        Me.nudNenekDariIbu.Location = New System.Drawing.Point(457, 51)
        Me.nudNenekDariIbu.Name = "nudNenekDariIbu"
        Me.nudNenekDariIbu.Size = New System.Drawing.Size(53, 20)
        Me.nudNenekDariIbu.TabIndex = 27
        Me.nudNenekDariIbu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbNenekDariIbu
        '
        Me.lbNenekDariIbu.AutoSize = True
        Me.lbNenekDariIbu.Location = New System.Drawing.Point(454, 74)
        Me.lbNenekDariIbu.Name = "lbNenekDariIbu"
        Me.lbNenekDariIbu.Size = New System.Drawing.Size(76, 13)
        Me.lbNenekDariIbu.TabIndex = 26
        Me.lbNenekDariIbu.Text = "Nenek dari ibu"
        '
        'nudKakekDariIbu
        '
        Me.nudKakekDariIbu.Location = New System.Drawing.Point(381, 51)
        Me.nudKakekDariIbu.Name = "nudKakekDariIbu"
        Me.nudKakekDariIbu.Size = New System.Drawing.Size(53, 20)
        Me.nudKakekDariIbu.TabIndex = 25
        Me.nudKakekDariIbu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbKakekDariIbu
        '
        Me.lbKakekDariIbu.AutoSize = True
        Me.lbKakekDariIbu.Location = New System.Drawing.Point(369, 74)
        Me.lbKakekDariIbu.Name = "lbKakekDariIbu"
        Me.lbKakekDariIbu.Size = New System.Drawing.Size(75, 13)
        Me.lbKakekDariIbu.TabIndex = 24
        Me.lbKakekDariIbu.Text = "Kakek dari ibu"
        '
        'nudSaudaraPerempuanSeayahSeibu
        '
        Me.nudSaudaraPerempuanSeayahSeibu.Location = New System.Drawing.Point(664, 158)
        Me.nudSaudaraPerempuanSeayahSeibu.Name = "nudSaudaraPerempuanSeayahSeibu"
        Me.nudSaudaraPerempuanSeayahSeibu.Size = New System.Drawing.Size(53, 20)
        Me.nudSaudaraPerempuanSeayahSeibu.TabIndex = 31
        Me.nudSaudaraPerempuanSeayahSeibu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudSaudaraLakiLakiSeayahSeibu
        '
        Me.nudSaudaraLakiLakiSeayahSeibu.Location = New System.Drawing.Point(496, 158)
        Me.nudSaudaraLakiLakiSeayahSeibu.Name = "nudSaudaraLakiLakiSeayahSeibu"
        Me.nudSaudaraLakiLakiSeayahSeibu.Size = New System.Drawing.Size(53, 20)
        Me.nudSaudaraLakiLakiSeayahSeibu.TabIndex = 30
        Me.nudSaudaraLakiLakiSeayahSeibu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbSaudaraPerempuanSeayahSeibu
        '
        Me.lbSaudaraPerempuanSeayahSeibu.AutoSize = True
        Me.lbSaudaraPerempuanSeayahSeibu.Location = New System.Drawing.Point(606, 181)
        Me.lbSaudaraPerempuanSeayahSeibu.Name = "lbSaudaraPerempuanSeayahSeibu"
        Me.lbSaudaraPerempuanSeayahSeibu.Size = New System.Drawing.Size(168, 13)
        Me.lbSaudaraPerempuanSeayahSeibu.TabIndex = 29
        Me.lbSaudaraPerempuanSeayahSeibu.Text = "Saudara perempuan seayah seibu"
        '
        'lbSaudaraLakiLakiSeayahSeibu
        '
        Me.lbSaudaraLakiLakiSeayahSeibu.AutoSize = True
        Me.lbSaudaraLakiLakiSeayahSeibu.Location = New System.Drawing.Point(444, 181)
        Me.lbSaudaraLakiLakiSeayahSeibu.Name = "lbSaudaraLakiLakiSeayahSeibu"
        Me.lbSaudaraLakiLakiSeayahSeibu.Size = New System.Drawing.Size(156, 13)
        Me.lbSaudaraLakiLakiSeayahSeibu.TabIndex = 28
        Me.lbSaudaraLakiLakiSeayahSeibu.Text = "Saudara laki - laki seayah seibu"
        '
        'nudSaudaraPerempuanSeayah
        '
        Me.nudSaudaraPerempuanSeayah.Location = New System.Drawing.Point(664, 216)
        Me.nudSaudaraPerempuanSeayah.Name = "nudSaudaraPerempuanSeayah"
        Me.nudSaudaraPerempuanSeayah.Size = New System.Drawing.Size(53, 20)
        Me.nudSaudaraPerempuanSeayah.TabIndex = 35
        Me.nudSaudaraPerempuanSeayah.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudSaudaraLakiLakiSeayah
        '
        Me.nudSaudaraLakiLakiSeayah.Location = New System.Drawing.Point(496, 216)
        Me.nudSaudaraLakiLakiSeayah.Name = "nudSaudaraLakiLakiSeayah"
        Me.nudSaudaraLakiLakiSeayah.Size = New System.Drawing.Size(53, 20)
        Me.nudSaudaraLakiLakiSeayah.TabIndex = 34
        Me.nudSaudaraLakiLakiSeayah.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbSaudaraPerempuanSeayah
        '
        Me.lbSaudaraPerempuanSeayah.AutoSize = True
        Me.lbSaudaraPerempuanSeayah.Location = New System.Drawing.Point(606, 239)
        Me.lbSaudaraPerempuanSeayah.Name = "lbSaudaraPerempuanSeayah"
        Me.lbSaudaraPerempuanSeayah.Size = New System.Drawing.Size(140, 13)
        Me.lbSaudaraPerempuanSeayah.TabIndex = 33
        Me.lbSaudaraPerempuanSeayah.Text = "Saudara perempuan seayah"
        '
        'lbSaudaraLakiLakiSeayah
        '
        Me.lbSaudaraLakiLakiSeayah.AutoSize = True
        Me.lbSaudaraLakiLakiSeayah.Location = New System.Drawing.Point(454, 239)
        Me.lbSaudaraLakiLakiSeayah.Name = "lbSaudaraLakiLakiSeayah"
        Me.lbSaudaraLakiLakiSeayah.Size = New System.Drawing.Size(128, 13)
        Me.lbSaudaraLakiLakiSeayah.TabIndex = 32
        Me.lbSaudaraLakiLakiSeayah.Text = "Saudara laki - laki seayah"
        '
        'nudSaudaraLakiLakiAtauPerempuanSeibu
        '
        Me.nudSaudaraLakiLakiAtauPerempuanSeibu.Location = New System.Drawing.Point(809, 195)
        Me.nudSaudaraLakiLakiAtauPerempuanSeibu.Name = "nudSaudaraLakiLakiAtauPerempuanSeibu"
        Me.nudSaudaraLakiLakiAtauPerempuanSeibu.Size = New System.Drawing.Size(53, 20)
        Me.nudSaudaraLakiLakiAtauPerempuanSeibu.TabIndex = 37
        Me.nudSaudaraLakiLakiAtauPerempuanSeibu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbSaudaraLakiLakiAtauPerempuanSeibu
        '
        Me.lbSaudaraLakiLakiAtauPerempuanSeibu.AutoSize = True
        Me.lbSaudaraLakiLakiAtauPerempuanSeibu.Location = New System.Drawing.Point(751, 218)
        Me.lbSaudaraLakiLakiAtauPerempuanSeibu.Name = "lbSaudaraLakiLakiAtauPerempuanSeibu"
        Me.lbSaudaraLakiLakiAtauPerempuanSeibu.Size = New System.Drawing.Size(183, 13)
        Me.lbSaudaraLakiLakiAtauPerempuanSeibu.TabIndex = 36
        Me.lbSaudaraLakiLakiAtauPerempuanSeibu.Text = "Saudara laki - laki / perempuan seibu"
        '
        'nudAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu
        '
        Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu.Location = New System.Drawing.Point(619, 273)
        Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu.Name = "nudAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu"
        Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu.Size = New System.Drawing.Size(53, 20)
        Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu.TabIndex = 39
        Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu
        '
        Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu.AutoSize = True
        Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu.Location = New System.Drawing.Point(525, 296)
        Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu.Name = "lbAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu"
        Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu.Size = New System.Drawing.Size(246, 13)
        Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu.TabIndex = 38
        Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu.Text = "Anak laki - laki dari saudara laki - laki seayah seibu"
        '
        'nudAnakLakiLakiDariSaudaraLakiLakiSeayah
        '
        Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayah.Location = New System.Drawing.Point(573, 335)
        Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayah.Name = "nudAnakLakiLakiDariSaudaraLakiLakiSeayah"
        Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayah.Size = New System.Drawing.Size(53, 20)
        Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayah.TabIndex = 41
        Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayah.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbAnakLakiLakiDariSaudaraLakiLakiSeayah
        '
        Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayah.AutoSize = True
        Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayah.Location = New System.Drawing.Point(493, 358)
        Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayah.Name = "lbAnakLakiLakiDariSaudaraLakiLakiSeayah"
        Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayah.Size = New System.Drawing.Size(218, 13)
        Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayah.TabIndex = 40
        Me.lbAnakLakiLakiDariSaudaraLakiLakiSeayah.Text = "Anak laki - laki dari saudara laki - laki seayah"
        '
        'nudSaudaraLakiLakiAyahYangSeayahSeibu
        '
        Me.nudSaudaraLakiLakiAyahYangSeayahSeibu.Location = New System.Drawing.Point(519, 117)
        Me.nudSaudaraLakiLakiAyahYangSeayahSeibu.Name = "nudSaudaraLakiLakiAyahYangSeayahSeibu"
        Me.nudSaudaraLakiLakiAyahYangSeayahSeibu.Size = New System.Drawing.Size(53, 20)
        Me.nudSaudaraLakiLakiAyahYangSeayahSeibu.TabIndex = 43
        Me.nudSaudaraLakiLakiAyahYangSeayahSeibu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbSaudaraLakiLakiAyahYangSeayahSeibu
        '
        Me.lbSaudaraLakiLakiAyahYangSeayahSeibu.AutoSize = True
        Me.lbSaudaraLakiLakiAyahYangSeayahSeibu.Location = New System.Drawing.Point(440, 140)
        Me.lbSaudaraLakiLakiAyahYangSeayahSeibu.Name = "lbSaudaraLakiLakiAyahYangSeayahSeibu"
        Me.lbSaudaraLakiLakiAyahYangSeayahSeibu.Size = New System.Drawing.Size(208, 13)
        Me.lbSaudaraLakiLakiAyahYangSeayahSeibu.TabIndex = 42
        Me.lbSaudaraLakiLakiAyahYangSeayahSeibu.Text = "Saudara laki - laki ayah yang seayah seibu"
        '
        'nudSaudaraLakiLakiAyahYangSeayah
        '
        Me.nudSaudaraLakiLakiAyahYangSeayah.Location = New System.Drawing.Point(733, 117)
        Me.nudSaudaraLakiLakiAyahYangSeayah.Name = "nudSaudaraLakiLakiAyahYangSeayah"
        Me.nudSaudaraLakiLakiAyahYangSeayah.Size = New System.Drawing.Size(53, 20)
        Me.nudSaudaraLakiLakiAyahYangSeayah.TabIndex = 45
        Me.nudSaudaraLakiLakiAyahYangSeayah.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbSaudaraLakiLakiAyahYangSeayah
        '
        Me.lbSaudaraLakiLakiAyahYangSeayah.AutoSize = True
        Me.lbSaudaraLakiLakiAyahYangSeayah.Location = New System.Drawing.Point(670, 140)
        Me.lbSaudaraLakiLakiAyahYangSeayah.Name = "lbSaudaraLakiLakiAyahYangSeayah"
        Me.lbSaudaraLakiLakiAyahYangSeayah.Size = New System.Drawing.Size(180, 13)
        Me.lbSaudaraLakiLakiAyahYangSeayah.TabIndex = 44
        Me.lbSaudaraLakiLakiAyahYangSeayah.Text = "Saudara laki - laki ayah yang seayah"
        '
        'nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu
        '
        Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu.Location = New System.Drawing.Point(404, 403)
        Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu.Name = "nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu"
        Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu.Size = New System.Drawing.Size(53, 20)
        Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu.TabIndex = 47
        Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu
        '
        Me.lbAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu.AutoSize = True
        Me.lbAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu.Location = New System.Drawing.Point(285, 426)
        Me.lbAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu.Name = "lbAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu"
        Me.lbAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu.Size = New System.Drawing.Size(298, 13)
        Me.lbAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu.TabIndex = 46
        Me.lbAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu.Text = "Anak laki - laki dari saudara laki - laki ayah yang seayah seibu"
        '
        'nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah
        '
        Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah.Location = New System.Drawing.Point(797, 403)
        Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah.Name = "nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah"
        Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah.Size = New System.Drawing.Size(53, 20)
        Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah.TabIndex = 49
        Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah
        '
        Me.lbAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah.AutoSize = True
        Me.lbAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah.Location = New System.Drawing.Point(718, 426)
        Me.lbAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah.Name = "lbAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah"
        Me.lbAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah.Size = New System.Drawing.Size(270, 13)
        Me.lbAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah.TabIndex = 48
        Me.lbAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah.Text = "Anak laki - laki dari saudara laki - laki ayah yang seayah"
        '
        'nudMutiqMutiqah
        '
        Me.nudMutiqMutiqah.Location = New System.Drawing.Point(62, 367)
        Me.nudMutiqMutiqah.Name = "nudMutiqMutiqah"
        Me.nudMutiqMutiqah.Size = New System.Drawing.Size(53, 20)
        Me.nudMutiqMutiqah.TabIndex = 51
        Me.nudMutiqMutiqah.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbMutiqMutiqah
        '
        Me.lbMutiqMutiqah.AutoSize = True
        Me.lbMutiqMutiqah.Location = New System.Drawing.Point(45, 390)
        Me.lbMutiqMutiqah.Name = "lbMutiqMutiqah"
        Me.lbMutiqMutiqah.Size = New System.Drawing.Size(86, 13)
        Me.lbMutiqMutiqah.TabIndex = 50
        Me.lbMutiqMutiqah.Text = "Mu'tiq / Mu'tiqah"
        '
        'nudKerabatIbuYangLain
        '
        Me.nudKerabatIbuYangLain.Location = New System.Drawing.Point(62, 88)
        Me.nudKerabatIbuYangLain.Name = "nudKerabatIbuYangLain"
        Me.nudKerabatIbuYangLain.Size = New System.Drawing.Size(53, 20)
        Me.nudKerabatIbuYangLain.TabIndex = 53
        Me.nudKerabatIbuYangLain.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbKerabatIbuYangLain
        '
        Me.lbKerabatIbuYangLain.AutoSize = True
        Me.lbKerabatIbuYangLain.Location = New System.Drawing.Point(36, 111)
        Me.lbKerabatIbuYangLain.Name = "lbKerabatIbuYangLain"
        Me.lbKerabatIbuYangLain.Size = New System.Drawing.Size(106, 13)
        Me.lbKerabatIbuYangLain.TabIndex = 52
        Me.lbKerabatIbuYangLain.Text = "Kerabat ibu yang lain"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(983, 753)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Aplikasi Sistem Waris Islam"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.nudAnakPerempuan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAnakLakiLaki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCucuPerempuanDariAnakLakiLaki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCucuLakiLakiDariAnakLakiLaki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSuamiAtauIstri, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSuamiAtauIstri.ResumeLayout(False)
        Me.gbSuamiAtauIstri.PerformLayout()
        CType(Me.nudIbu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAyah, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudKakekDariAyah, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudNenekDariAyah, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudNenekDariIbu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudKakekDariIbu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSaudaraPerempuanSeayahSeibu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSaudaraLakiLakiSeayahSeibu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSaudaraPerempuanSeayah, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSaudaraLakiLakiSeayah, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSaudaraLakiLakiAtauPerempuanSeibu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayah, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSaudaraLakiLakiAyahYangSeayahSeibu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSaudaraLakiLakiAyahYangSeayah, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMutiqMutiqah, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudKerabatIbuYangLain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents lbAnakLakiLaki As System.Windows.Forms.Label
    Friend WithEvents lbPewaris As System.Windows.Forms.Label
    Friend WithEvents lbAnakPerempuan As System.Windows.Forms.Label
    Friend WithEvents nudAnakPerempuan As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudAnakLakiLaki As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudCucuPerempuanDariAnakLakiLaki As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudCucuLakiLakiDariAnakLakiLaki As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbCucuPerempuanDariAnakLakiLaki As System.Windows.Forms.Label
    Friend WithEvents lbCucuLakiLakiDariAnakLakiLaki As System.Windows.Forms.Label
    Friend WithEvents gbSuamiAtauIstri As System.Windows.Forms.GroupBox
    Friend WithEvents rbSuami As System.Windows.Forms.RadioButton
    Friend WithEvents rbIstri As System.Windows.Forms.RadioButton
    Friend WithEvents nudSuamiAtauIstri As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudIbu As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudAyah As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbIbu As System.Windows.Forms.Label
    Friend WithEvents lbAyah As System.Windows.Forms.Label
    Friend WithEvents nudKakekDariAyah As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbKakekDariAyah As System.Windows.Forms.Label
    Friend WithEvents nudNenekDariAyah As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbNenekDariAyah As System.Windows.Forms.Label
    Friend WithEvents nudNenekDariIbu As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbNenekDariIbu As System.Windows.Forms.Label
    Friend WithEvents nudKakekDariIbu As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbKakekDariIbu As System.Windows.Forms.Label
    Friend WithEvents nudSaudaraPerempuanSeayahSeibu As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSaudaraLakiLakiSeayahSeibu As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbSaudaraPerempuanSeayahSeibu As System.Windows.Forms.Label
    Friend WithEvents lbSaudaraLakiLakiSeayahSeibu As System.Windows.Forms.Label
    Friend WithEvents nudSaudaraPerempuanSeayah As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSaudaraLakiLakiSeayah As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbSaudaraPerempuanSeayah As System.Windows.Forms.Label
    Friend WithEvents lbSaudaraLakiLakiSeayah As System.Windows.Forms.Label
    Friend WithEvents nudSaudaraLakiLakiAtauPerempuanSeibu As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbSaudaraLakiLakiAtauPerempuanSeibu As System.Windows.Forms.Label
    Friend WithEvents nudAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu As System.Windows.Forms.Label
    Friend WithEvents nudAnakLakiLakiDariSaudaraLakiLakiSeayah As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbAnakLakiLakiDariSaudaraLakiLakiSeayah As System.Windows.Forms.Label
    Friend WithEvents nudSaudaraLakiLakiAyahYangSeayahSeibu As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbSaudaraLakiLakiAyahYangSeayahSeibu As System.Windows.Forms.Label
    Friend WithEvents nudSaudaraLakiLakiAyahYangSeayah As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbSaudaraLakiLakiAyahYangSeayah As System.Windows.Forms.Label
    Friend WithEvents nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu As System.Windows.Forms.Label
    Friend WithEvents nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah As System.Windows.Forms.Label
    Friend WithEvents nudMutiqMutiqah As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbMutiqMutiqah As System.Windows.Forms.Label
    Friend WithEvents nudKerabatIbuYangLain As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbKerabatIbuYangLain As System.Windows.Forms.Label

End Class
