<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormGrafikBatangHorisontal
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormGrafikBatangHorisontal))
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TxtJudul1 = New System.Windows.Forms.TextBox
        Me.btSend2 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtJudul2 = New System.Windows.Forms.TextBox
        Me.TxtSumbuY = New System.Windows.Forms.TextBox
        Me.TxtJudul3 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtSumbuX = New System.Windows.Forms.TextBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.myFlash = New AxShockwaveFlashObjects.AxShockwaveFlash
        Me.Panel4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.myFlash, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Panel4.Controls.Add(Me.GroupBox1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1028, 116)
        Me.Panel4.TabIndex = 4
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TxtJudul1)
        Me.GroupBox1.Controls.Add(Me.btSend2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TxtJudul2)
        Me.GroupBox1.Controls.Add(Me.TxtSumbuY)
        Me.GroupBox1.Controls.Add(Me.TxtJudul3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TxtSumbuX)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(13, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(685, 102)
        Me.GroupBox1.TabIndex = 26
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Judul"
        '
        'TxtJudul1
        '
        Me.TxtJudul1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtJudul1.Location = New System.Drawing.Point(52, 14)
        Me.TxtJudul1.MaxLength = 255
        Me.TxtJudul1.Name = "TxtJudul1"
        Me.TxtJudul1.Size = New System.Drawing.Size(279, 20)
        Me.TxtJudul1.TabIndex = 17
        '
        'btSend2
        '
        Me.btSend2.BackColor = System.Drawing.Color.OliveDrab
        Me.btSend2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btSend2.ForeColor = System.Drawing.Color.White
        Me.btSend2.Image = CType(resources.GetObject("btSend2.Image"), System.Drawing.Image)
        Me.btSend2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btSend2.Location = New System.Drawing.Point(598, 66)
        Me.btSend2.Name = "btSend2"
        Me.btSend2.Size = New System.Drawing.Size(78, 29)
        Me.btSend2.TabIndex = 24
        Me.btSend2.Text = "&OK"
        Me.btSend2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btSend2.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(341, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "Sumbu Y"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(8, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Judul :"
        '
        'TxtJudul2
        '
        Me.TxtJudul2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtJudul2.Location = New System.Drawing.Point(52, 40)
        Me.TxtJudul2.MaxLength = 255
        Me.TxtJudul2.Name = "TxtJudul2"
        Me.TxtJudul2.Size = New System.Drawing.Size(279, 20)
        Me.TxtJudul2.TabIndex = 19
        '
        'TxtSumbuY
        '
        Me.TxtSumbuY.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtSumbuY.Location = New System.Drawing.Point(397, 40)
        Me.TxtSumbuY.MaxLength = 255
        Me.TxtSumbuY.Name = "TxtSumbuY"
        Me.TxtSumbuY.Size = New System.Drawing.Size(279, 20)
        Me.TxtSumbuY.TabIndex = 23
        '
        'TxtJudul3
        '
        Me.TxtJudul3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtJudul3.Location = New System.Drawing.Point(52, 66)
        Me.TxtJudul3.MaxLength = 255
        Me.TxtJudul3.Name = "TxtJudul3"
        Me.TxtJudul3.Size = New System.Drawing.Size(279, 20)
        Me.TxtJudul3.TabIndex = 20
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(341, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Sumbu X"
        '
        'TxtSumbuX
        '
        Me.TxtSumbuX.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TxtSumbuX.Location = New System.Drawing.Point(397, 14)
        Me.TxtSumbuX.MaxLength = 255
        Me.TxtSumbuX.Name = "TxtSumbuX"
        Me.TxtSumbuX.Size = New System.Drawing.Size(279, 20)
        Me.TxtSumbuX.TabIndex = 21
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 556)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1028, 64)
        Me.Panel3.TabIndex = 5
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Olive
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 116)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(13, 440)
        Me.Panel1.TabIndex = 6
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Olive
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel2.Location = New System.Drawing.Point(1015, 116)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(13, 440)
        Me.Panel2.TabIndex = 7
        '
        'myFlash
        '
        Me.myFlash.Dock = System.Windows.Forms.DockStyle.Fill
        Me.myFlash.Enabled = True
        Me.myFlash.Location = New System.Drawing.Point(13, 116)
        Me.myFlash.Name = "myFlash"
        Me.myFlash.OcxState = CType(resources.GetObject("myFlash.OcxState"), System.Windows.Forms.AxHost.State)
        Me.myFlash.Size = New System.Drawing.Size(1002, 440)
        Me.myFlash.TabIndex = 8
        '
        'FormGrafikBatangHorisontal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1028, 620)
        Me.Controls.Add(Me.myFlash)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormGrafikBatangHorisontal"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Grafik Batang Horisontal"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.myFlash, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Private WithEvents myFlash As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents TxtJudul1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtJudul3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtJudul2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btSend2 As System.Windows.Forms.Button
    Friend WithEvents TxtSumbuY As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtSumbuX As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
