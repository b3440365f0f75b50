<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormGrafikBatangVertikal
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormGrafikBatangVertikal))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btPrint = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.SC = New System.Windows.Forms.ScrollableControl()
        Me.pnTengah = New System.Windows.Forms.Panel()
        Me.PD = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.gbTransparansi = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbFullTransparan = New System.Windows.Forms.RadioButton()
        Me.rbTidakTransparan = New System.Windows.Forms.RadioButton()
        Me.rbSemiTransparan = New System.Windows.Forms.RadioButton()
        Me.gbJudul = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtSumbuY = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtSumbuX = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtJudul1 = New System.Windows.Forms.TextBox()
        Me.gbData = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.rbRelatif3 = New System.Windows.Forms.RadioButton()
        Me.rbRelatif1 = New System.Windows.Forms.RadioButton()
        Me.rbRelatif2 = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.btRefresh = New System.Windows.Forms.Button()
        Me.Panel2.SuspendLayout()
        Me.SC.SuspendLayout()
        Me.gbTransparansi.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gbJudul.SuspendLayout()
        Me.gbData.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Panel2.Controls.Add(Me.btPrint)
        Me.Panel2.Controls.Add(Me.Panel5)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 405)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(998, 80)
        Me.Panel2.TabIndex = 1
        '
        'btPrint
        '
        Me.btPrint.BackColor = System.Drawing.Color.OliveDrab
        Me.btPrint.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btPrint.ForeColor = System.Drawing.Color.White
        Me.btPrint.Image = CType(resources.GetObject("btPrint.Image"), System.Drawing.Image)
        Me.btPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btPrint.Location = New System.Drawing.Point(10, 6)
        Me.btPrint.Name = "btPrint"
        Me.btPrint.Size = New System.Drawing.Size(114, 36)
        Me.btPrint.TabIndex = 15
        Me.btPrint.Text = "&Print"
        Me.btPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btPrint.UseVisualStyleBackColor = False
        '
        'Panel5
        '
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel5.Location = New System.Drawing.Point(755, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(243, 80)
        Me.Panel5.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Olive
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 114)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(10, 291)
        Me.Panel3.TabIndex = 2
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Olive
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel4.Location = New System.Drawing.Point(988, 114)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(10, 291)
        Me.Panel4.TabIndex = 3
        '
        'SC
        '
        Me.SC.AutoScroll = True
        Me.SC.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SC.Controls.Add(Me.pnTengah)
        Me.SC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SC.Location = New System.Drawing.Point(10, 114)
        Me.SC.Name = "SC"
        Me.SC.Size = New System.Drawing.Size(978, 291)
        Me.SC.TabIndex = 4
        Me.SC.Text = "ScrollableControl1"
        '
        'pnTengah
        '
        Me.pnTengah.BackColor = System.Drawing.Color.White
        Me.pnTengah.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnTengah.Location = New System.Drawing.Point(0, 0)
        Me.pnTengah.Name = "pnTengah"
        Me.pnTengah.Size = New System.Drawing.Size(978, 291)
        Me.pnTengah.TabIndex = 0
        '
        'PD
        '
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'gbTransparansi
        '
        Me.gbTransparansi.Controls.Add(Me.GroupBox2)
        Me.gbTransparansi.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gbTransparansi.Location = New System.Drawing.Point(599, 3)
        Me.gbTransparansi.Name = "gbTransparansi"
        Me.gbTransparansi.Size = New System.Drawing.Size(213, 97)
        Me.gbTransparansi.TabIndex = 29
        Me.gbTransparansi.TabStop = False
        Me.gbTransparansi.Text = "Setting Grafik"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbFullTransparan)
        Me.GroupBox2.Controls.Add(Me.rbTidakTransparan)
        Me.GroupBox2.Controls.Add(Me.rbSemiTransparan)
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(6, 17)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(200, 74)
        Me.GroupBox2.TabIndex = 30
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Bar Transparansi"
        '
        'rbFullTransparan
        '
        Me.rbFullTransparan.AutoSize = True
        Me.rbFullTransparan.ForeColor = System.Drawing.Color.White
        Me.rbFullTransparan.Location = New System.Drawing.Point(6, 53)
        Me.rbFullTransparan.Name = "rbFullTransparan"
        Me.rbFullTransparan.Size = New System.Drawing.Size(94, 17)
        Me.rbFullTransparan.TabIndex = 31
        Me.rbFullTransparan.Text = "Full transparan"
        Me.rbFullTransparan.UseVisualStyleBackColor = True
        '
        'rbTidakTransparan
        '
        Me.rbTidakTransparan.AutoSize = True
        Me.rbTidakTransparan.ForeColor = System.Drawing.Color.White
        Me.rbTidakTransparan.Location = New System.Drawing.Point(6, 15)
        Me.rbTidakTransparan.Name = "rbTidakTransparan"
        Me.rbTidakTransparan.Size = New System.Drawing.Size(105, 17)
        Me.rbTidakTransparan.TabIndex = 30
        Me.rbTidakTransparan.Text = "Tidak transparan"
        Me.rbTidakTransparan.UseVisualStyleBackColor = True
        '
        'rbSemiTransparan
        '
        Me.rbSemiTransparan.AutoSize = True
        Me.rbSemiTransparan.Checked = True
        Me.rbSemiTransparan.ForeColor = System.Drawing.Color.White
        Me.rbSemiTransparan.Location = New System.Drawing.Point(6, 34)
        Me.rbSemiTransparan.Name = "rbSemiTransparan"
        Me.rbSemiTransparan.Size = New System.Drawing.Size(101, 17)
        Me.rbSemiTransparan.TabIndex = 29
        Me.rbSemiTransparan.TabStop = True
        Me.rbSemiTransparan.Text = "Semi transparan"
        Me.rbSemiTransparan.UseVisualStyleBackColor = True
        '
        'gbJudul
        '
        Me.gbJudul.Controls.Add(Me.Label3)
        Me.gbJudul.Controls.Add(Me.TxtSumbuY)
        Me.gbJudul.Controls.Add(Me.Label1)
        Me.gbJudul.Controls.Add(Me.TxtSumbuX)
        Me.gbJudul.Controls.Add(Me.Label2)
        Me.gbJudul.Controls.Add(Me.TxtJudul1)
        Me.gbJudul.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gbJudul.Location = New System.Drawing.Point(10, 3)
        Me.gbJudul.Name = "gbJudul"
        Me.gbJudul.Size = New System.Drawing.Size(350, 97)
        Me.gbJudul.TabIndex = 30
        Me.gbJudul.TabStop = False
        Me.gbJudul.Text = "Judul"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(6, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 13)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "Sumbu Y :"
        '
        'TxtSumbuY
        '
        Me.TxtSumbuY.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtSumbuY.Location = New System.Drawing.Point(62, 66)
        Me.TxtSumbuY.MaxLength = 255
        Me.TxtSumbuY.Name = "TxtSumbuY"
        Me.TxtSumbuY.Size = New System.Drawing.Size(279, 20)
        Me.TxtSumbuY.TabIndex = 23
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(6, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Sumbu X :"
        '
        'TxtSumbuX
        '
        Me.TxtSumbuX.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtSumbuX.Location = New System.Drawing.Point(62, 40)
        Me.TxtSumbuX.MaxLength = 255
        Me.TxtSumbuX.Name = "TxtSumbuX"
        Me.TxtSumbuX.Size = New System.Drawing.Size(279, 20)
        Me.TxtSumbuX.TabIndex = 21
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(24, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Judul :"
        '
        'TxtJudul1
        '
        Me.TxtJudul1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtJudul1.Location = New System.Drawing.Point(62, 14)
        Me.TxtJudul1.MaxLength = 255
        Me.TxtJudul1.Name = "TxtJudul1"
        Me.TxtJudul1.Size = New System.Drawing.Size(279, 20)
        Me.TxtJudul1.TabIndex = 19
        '
        'gbData
        '
        Me.gbData.Controls.Add(Me.GroupBox5)
        Me.gbData.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.gbData.Location = New System.Drawing.Point(366, 3)
        Me.gbData.Name = "gbData"
        Me.gbData.Size = New System.Drawing.Size(227, 97)
        Me.gbData.TabIndex = 31
        Me.gbData.TabStop = False
        Me.gbData.Text = "Data"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rbRelatif3)
        Me.GroupBox5.Controls.Add(Me.rbRelatif1)
        Me.GroupBox5.Controls.Add(Me.rbRelatif2)
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(6, 17)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(214, 74)
        Me.GroupBox5.TabIndex = 30
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Data relatif"
        '
        'rbRelatif3
        '
        Me.rbRelatif3.AutoSize = True
        Me.rbRelatif3.ForeColor = System.Drawing.Color.White
        Me.rbRelatif3.Location = New System.Drawing.Point(6, 53)
        Me.rbRelatif3.Name = "rbRelatif3"
        Me.rbRelatif3.Size = New System.Drawing.Size(197, 17)
        Me.rbRelatif3.TabIndex = 31
        Me.rbRelatif3.Text = "Relatif terhadap nilai data maksimum"
        Me.rbRelatif3.UseVisualStyleBackColor = True
        '
        'rbRelatif1
        '
        Me.rbRelatif1.AutoSize = True
        Me.rbRelatif1.Checked = True
        Me.rbRelatif1.ForeColor = System.Drawing.Color.White
        Me.rbRelatif1.Location = New System.Drawing.Point(6, 15)
        Me.rbRelatif1.Name = "rbRelatif1"
        Me.rbRelatif1.Size = New System.Drawing.Size(123, 17)
        Me.rbRelatif1.TabIndex = 30
        Me.rbRelatif1.TabStop = True
        Me.rbRelatif1.Text = "Relatif terhadap total"
        Me.rbRelatif1.UseVisualStyleBackColor = True
        '
        'rbRelatif2
        '
        Me.rbRelatif2.AutoSize = True
        Me.rbRelatif2.ForeColor = System.Drawing.Color.White
        Me.rbRelatif2.Location = New System.Drawing.Point(6, 34)
        Me.rbRelatif2.Name = "rbRelatif2"
        Me.rbRelatif2.Size = New System.Drawing.Size(207, 17)
        Me.rbRelatif2.TabIndex = 29
        Me.rbRelatif2.Text = "Relatif terhadap nilai sumbu maksimum"
        Me.rbRelatif2.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Controls.Add(Me.gbData)
        Me.Panel1.Controls.Add(Me.gbJudul)
        Me.Panel1.Controls.Add(Me.gbTransparansi)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(998, 114)
        Me.Panel1.TabIndex = 0
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.LinkLabel1)
        Me.Panel6.Controls.Add(Me.btRefresh)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel6.Location = New System.Drawing.Point(842, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(156, 114)
        Me.Panel6.TabIndex = 36
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LinkLabel1.Location = New System.Drawing.Point(54, 87)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(92, 13)
        Me.LinkLabel1.TabIndex = 32
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Setting lainnya"
        '
        'btRefresh
        '
        Me.btRefresh.BackColor = System.Drawing.Color.OliveDrab
        Me.btRefresh.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btRefresh.ForeColor = System.Drawing.Color.White
        Me.btRefresh.Image = CType(resources.GetObject("btRefresh.Image"), System.Drawing.Image)
        Me.btRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btRefresh.Location = New System.Drawing.Point(32, 12)
        Me.btRefresh.Name = "btRefresh"
        Me.btRefresh.Size = New System.Drawing.Size(114, 36)
        Me.btRefresh.TabIndex = 33
        Me.btRefresh.Text = "&Refresh"
        Me.btRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btRefresh.UseVisualStyleBackColor = False
        '
        'FormGrafikBatangVertikal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(998, 485)
        Me.Controls.Add(Me.SC)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormGrafikBatangVertikal"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Grafik Batang Vertikal"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel2.ResumeLayout(False)
        Me.SC.ResumeLayout(False)
        Me.gbTransparansi.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.gbJudul.ResumeLayout(False)
        Me.gbJudul.PerformLayout()
        Me.gbData.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents SC As System.Windows.Forms.ScrollableControl
    Friend WithEvents pnTengah As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents btPrint As System.Windows.Forms.Button
    Friend WithEvents PD As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents gbTransparansi As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbFullTransparan As System.Windows.Forms.RadioButton
    Friend WithEvents rbTidakTransparan As System.Windows.Forms.RadioButton
    Friend WithEvents rbSemiTransparan As System.Windows.Forms.RadioButton
    Friend WithEvents gbJudul As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtSumbuY As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtSumbuX As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtJudul1 As System.Windows.Forms.TextBox
    Friend WithEvents gbData As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents rbRelatif3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbRelatif1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbRelatif2 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents btRefresh As System.Windows.Forms.Button
End Class
