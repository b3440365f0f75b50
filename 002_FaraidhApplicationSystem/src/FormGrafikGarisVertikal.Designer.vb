<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormGrafikGarisVertikal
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormGrafikGarisVertikal))
    Me.Panel1 = New System.Windows.Forms.Panel
    Me.gbData = New System.Windows.Forms.GroupBox
    Me.GroupBox5 = New System.Windows.Forms.GroupBox
    Me.rbRelatif3 = New System.Windows.Forms.RadioButton
    Me.rbRelatif1 = New System.Windows.Forms.RadioButton
    Me.rbRelatif2 = New System.Windows.Forms.RadioButton
    Me.GroupBox1 = New System.Windows.Forms.GroupBox
    Me.Label2 = New System.Windows.Forms.Label
    Me.TxtJudul1 = New System.Windows.Forms.TextBox
    Me.gbJudul = New System.Windows.Forms.GroupBox
    Me.LLBGColor = New System.Windows.Forms.LinkLabel
    Me.Panel6 = New System.Windows.Forms.Panel
    Me.LLSettingLainnya = New System.Windows.Forms.LinkLabel
    Me.btRefresh = New System.Windows.Forms.Button
    Me.Panel2 = New System.Windows.Forms.Panel
    Me.btPrint = New System.Windows.Forms.Button
    Me.Panel5 = New System.Windows.Forms.Panel
    Me.Panel3 = New System.Windows.Forms.Panel
    Me.Panel4 = New System.Windows.Forms.Panel
    Me.SC = New System.Windows.Forms.ScrollableControl
    Me.pnTengah = New System.Windows.Forms.Panel
    Me.PD = New System.Drawing.Printing.PrintDocument
    Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
    Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
    Me.Panel1.SuspendLayout()
    Me.gbData.SuspendLayout()
    Me.GroupBox5.SuspendLayout()
    Me.GroupBox1.SuspendLayout()
    Me.gbJudul.SuspendLayout()
    Me.Panel6.SuspendLayout()
    Me.Panel2.SuspendLayout()
    Me.SC.SuspendLayout()
    Me.SuspendLayout()
    '
    'Panel1
    '
    Me.Panel1.BackColor = System.Drawing.Color.DarkOliveGreen
    Me.Panel1.Controls.Add(Me.gbData)
    Me.Panel1.Controls.Add(Me.GroupBox1)
    Me.Panel1.Controls.Add(Me.gbJudul)
    Me.Panel1.Controls.Add(Me.Panel6)
    Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
    Me.Panel1.Location = New System.Drawing.Point(0, 0)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(1028, 108)
    Me.Panel1.TabIndex = 0
    '
    'gbData
    '
    Me.gbData.Controls.Add(Me.GroupBox5)
    Me.gbData.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.gbData.Location = New System.Drawing.Point(529, 3)
    Me.gbData.Name = "gbData"
    Me.gbData.Size = New System.Drawing.Size(227, 97)
    Me.gbData.TabIndex = 37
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
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.Label2)
    Me.GroupBox1.Controls.Add(Me.TxtJudul1)
    Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.GroupBox1.Location = New System.Drawing.Point(10, 3)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(350, 97)
    Me.GroupBox1.TabIndex = 36
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Judul"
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
    'gbJudul
    '
    Me.gbJudul.Controls.Add(Me.LLBGColor)
    Me.gbJudul.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.gbJudul.Location = New System.Drawing.Point(366, 3)
    Me.gbJudul.Name = "gbJudul"
    Me.gbJudul.Size = New System.Drawing.Size(157, 97)
    Me.gbJudul.TabIndex = 35
    Me.gbJudul.TabStop = False
    Me.gbJudul.Text = "Color"
    '
    'LLBGColor
    '
    Me.LLBGColor.AutoSize = True
    Me.LLBGColor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LLBGColor.LinkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
    Me.LLBGColor.Location = New System.Drawing.Point(6, 16)
    Me.LLBGColor.Name = "LLBGColor"
    Me.LLBGColor.Size = New System.Drawing.Size(143, 13)
    Me.LLBGColor.TabIndex = 33
    Me.LLBGColor.TabStop = True
    Me.LLBGColor.Text = "Ubah &Background Color"
    '
    'Panel6
    '
    Me.Panel6.Controls.Add(Me.LLSettingLainnya)
    Me.Panel6.Controls.Add(Me.btRefresh)
    Me.Panel6.Dock = System.Windows.Forms.DockStyle.Right
    Me.Panel6.Location = New System.Drawing.Point(872, 0)
    Me.Panel6.Name = "Panel6"
    Me.Panel6.Size = New System.Drawing.Size(156, 108)
    Me.Panel6.TabIndex = 34
    '
    'LLSettingLainnya
    '
    Me.LLSettingLainnya.AutoSize = True
    Me.LLSettingLainnya.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LLSettingLainnya.LinkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
    Me.LLSettingLainnya.Location = New System.Drawing.Point(54, 87)
    Me.LLSettingLainnya.Name = "LLSettingLainnya"
    Me.LLSettingLainnya.Size = New System.Drawing.Size(92, 13)
    Me.LLSettingLainnya.TabIndex = 32
    Me.LLSettingLainnya.TabStop = True
    Me.LLSettingLainnya.Text = "Setting lainnya"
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
    'Panel2
    '
    Me.Panel2.BackColor = System.Drawing.Color.DarkOliveGreen
    Me.Panel2.Controls.Add(Me.btPrint)
    Me.Panel2.Controls.Add(Me.Panel5)
    Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.Panel2.Location = New System.Drawing.Point(0, 405)
    Me.Panel2.Name = "Panel2"
    Me.Panel2.Size = New System.Drawing.Size(1028, 80)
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
    Me.Panel5.Location = New System.Drawing.Point(785, 0)
    Me.Panel5.Name = "Panel5"
    Me.Panel5.Size = New System.Drawing.Size(243, 80)
    Me.Panel5.TabIndex = 1
    '
    'Panel3
    '
    Me.Panel3.BackColor = System.Drawing.Color.Olive
    Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
    Me.Panel3.Location = New System.Drawing.Point(0, 108)
    Me.Panel3.Name = "Panel3"
    Me.Panel3.Size = New System.Drawing.Size(10, 297)
    Me.Panel3.TabIndex = 2
    '
    'Panel4
    '
    Me.Panel4.BackColor = System.Drawing.Color.Olive
    Me.Panel4.Dock = System.Windows.Forms.DockStyle.Right
    Me.Panel4.Location = New System.Drawing.Point(1018, 108)
    Me.Panel4.Name = "Panel4"
    Me.Panel4.Size = New System.Drawing.Size(10, 297)
    Me.Panel4.TabIndex = 3
    '
    'SC
    '
    Me.SC.AutoScroll = True
    Me.SC.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.SC.Controls.Add(Me.pnTengah)
    Me.SC.Dock = System.Windows.Forms.DockStyle.Fill
    Me.SC.Location = New System.Drawing.Point(10, 108)
    Me.SC.Name = "SC"
    Me.SC.Size = New System.Drawing.Size(1008, 297)
    Me.SC.TabIndex = 4
    Me.SC.Text = "ScrollableControl1"
    '
    'pnTengah
    '
    Me.pnTengah.BackColor = System.Drawing.Color.White
    Me.pnTengah.Dock = System.Windows.Forms.DockStyle.Top
    Me.pnTengah.Location = New System.Drawing.Point(0, 0)
    Me.pnTengah.Name = "pnTengah"
    Me.pnTengah.Size = New System.Drawing.Size(1008, 297)
    Me.pnTengah.TabIndex = 0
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
    'FormGrafikGarisVertikal
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
    Me.ClientSize = New System.Drawing.Size(1028, 485)
    Me.Controls.Add(Me.SC)
    Me.Controls.Add(Me.Panel4)
    Me.Controls.Add(Me.Panel3)
    Me.Controls.Add(Me.Panel2)
    Me.Controls.Add(Me.Panel1)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "FormGrafikGarisVertikal"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Grafik Garis Vertikal"
    Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
    Me.Panel1.ResumeLayout(False)
    Me.gbData.ResumeLayout(False)
    Me.GroupBox5.ResumeLayout(False)
    Me.GroupBox5.PerformLayout()
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.gbJudul.ResumeLayout(False)
    Me.gbJudul.PerformLayout()
    Me.Panel6.ResumeLayout(False)
    Me.Panel6.PerformLayout()
    Me.Panel2.ResumeLayout(False)
    Me.SC.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Friend WithEvents Panel2 As System.Windows.Forms.Panel
  Friend WithEvents Panel3 As System.Windows.Forms.Panel
  Friend WithEvents Panel4 As System.Windows.Forms.Panel
  Friend WithEvents SC As System.Windows.Forms.ScrollableControl
  Friend WithEvents pnTengah As System.Windows.Forms.Panel
  Friend WithEvents Panel5 As System.Windows.Forms.Panel
  Friend WithEvents btPrint As System.Windows.Forms.Button
  Friend WithEvents PD As System.Drawing.Printing.PrintDocument
  Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
  Friend WithEvents LLSettingLainnya As System.Windows.Forms.LinkLabel
  Friend WithEvents btRefresh As System.Windows.Forms.Button
  Friend WithEvents gbJudul As System.Windows.Forms.GroupBox
  Friend WithEvents Panel6 As System.Windows.Forms.Panel
  Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
  Friend WithEvents LLBGColor As System.Windows.Forms.LinkLabel
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents TxtJudul1 As System.Windows.Forms.TextBox
  Friend WithEvents gbData As System.Windows.Forms.GroupBox
  Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
  Friend WithEvents rbRelatif3 As System.Windows.Forms.RadioButton
  Friend WithEvents rbRelatif1 As System.Windows.Forms.RadioButton
  Friend WithEvents rbRelatif2 As System.Windows.Forms.RadioButton
End Class
