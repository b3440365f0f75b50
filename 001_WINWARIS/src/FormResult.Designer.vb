<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormResult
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.pnResultText = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.btExcelText = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.pnResultHTML = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.btWordResultHTML = New System.Windows.Forms.Button()
        Me.btExcelResultHTML = New System.Windows.Forms.Button()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.pnResultTable = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.btExcelTable = New System.Windows.Forms.Button()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPageGrafik = New System.Windows.Forms.TabPage()
        Me.pnResultGrafik = New System.Windows.Forms.Panel()
        Me.pnResultHTMLTable = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.btWordSummary = New System.Windows.Forms.Button()
        Me.btExcelSummary = New System.Windows.Forms.Button()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.pnResultText.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.pnResultHTML.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.pnResultTable.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.pnResultHTMLTable.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPageGrafik)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Verdana", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(808, 409)
        Me.TabControl1.TabIndex = 5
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
        Me.TabPage2.Size = New System.Drawing.Size(800, 384)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Hasil (Teks)"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'pnResultText
        '
        Me.pnResultText.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnResultText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnResultText.Controls.Add(Me.Label2)
        Me.pnResultText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnResultText.Location = New System.Drawing.Point(14, 18)
        Me.pnResultText.Name = "pnResultText"
        Me.pnResultText.Size = New System.Drawing.Size(773, 328)
        Me.pnResultText.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(15, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(489, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Belum ada hasil yang ditampilkan. Klik tombol Proses untuk melakukan perhitungan"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.MintCream
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel8.Location = New System.Drawing.Point(787, 18)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(10, 328)
        Me.Panel8.TabIndex = 3
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.MintCream
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel7.Location = New System.Drawing.Point(3, 18)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(11, 328)
        Me.Panel7.TabIndex = 2
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.MintCream
        Me.Panel6.Controls.Add(Me.btExcelText)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(3, 346)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(794, 35)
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
        Me.Panel5.Size = New System.Drawing.Size(794, 15)
        Me.Panel5.TabIndex = 0
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.pnResultHTML)
        Me.TabPage5.Controls.Add(Me.Panel3)
        Me.TabPage5.Controls.Add(Me.Panel4)
        Me.TabPage5.Controls.Add(Me.Panel14)
        Me.TabPage5.Controls.Add(Me.Panel23)
        Me.TabPage5.Location = New System.Drawing.Point(4, 21)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(800, 384)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Hasil HTML"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'pnResultHTML
        '
        Me.pnResultHTML.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnResultHTML.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnResultHTML.Controls.Add(Me.Label7)
        Me.pnResultHTML.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnResultHTML.Location = New System.Drawing.Point(11, 15)
        Me.pnResultHTML.Name = "pnResultHTML"
        Me.pnResultHTML.Size = New System.Drawing.Size(779, 334)
        Me.pnResultHTML.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(15, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(489, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Belum ada hasil yang ditampilkan. Klik tombol Proses untuk melakukan perhitungan"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.MintCream
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(790, 15)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(10, 334)
        Me.Panel3.TabIndex = 8
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.MintCream
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(0, 15)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(11, 334)
        Me.Panel4.TabIndex = 7
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.MintCream
        Me.Panel14.Controls.Add(Me.btWordResultHTML)
        Me.Panel14.Controls.Add(Me.btExcelResultHTML)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel14.Location = New System.Drawing.Point(0, 349)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(800, 35)
        Me.Panel14.TabIndex = 6
        '
        'btWordResultHTML
        '
        Me.btWordResultHTML.BackColor = System.Drawing.Color.LightYellow
        Me.btWordResultHTML.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btWordResultHTML.ForeColor = System.Drawing.Color.Black
        Me.btWordResultHTML.Location = New System.Drawing.Point(11, 3)
        Me.btWordResultHTML.Name = "btWordResultHTML"
        Me.btWordResultHTML.Size = New System.Drawing.Size(75, 29)
        Me.btWordResultHTML.TabIndex = 1
        Me.btWordResultHTML.Text = "&Word"
        Me.btWordResultHTML.UseVisualStyleBackColor = False
        '
        'btExcelResultHTML
        '
        Me.btExcelResultHTML.BackColor = System.Drawing.Color.LightYellow
        Me.btExcelResultHTML.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExcelResultHTML.ForeColor = System.Drawing.Color.Black
        Me.btExcelResultHTML.Location = New System.Drawing.Point(92, 3)
        Me.btExcelResultHTML.Name = "btExcelResultHTML"
        Me.btExcelResultHTML.Size = New System.Drawing.Size(75, 29)
        Me.btExcelResultHTML.TabIndex = 0
        Me.btExcelResultHTML.Text = "E&xcel"
        Me.btExcelResultHTML.UseVisualStyleBackColor = False
        Me.btExcelResultHTML.Visible = False
        '
        'Panel23
        '
        Me.Panel23.BackColor = System.Drawing.Color.MintCream
        Me.Panel23.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel23.Location = New System.Drawing.Point(0, 0)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(800, 15)
        Me.Panel23.TabIndex = 5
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
        Me.TabPage3.Size = New System.Drawing.Size(800, 384)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Hasil (Tabel)"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'pnResultTable
        '
        Me.pnResultTable.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnResultTable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnResultTable.Controls.Add(Me.Label5)
        Me.pnResultTable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnResultTable.Location = New System.Drawing.Point(11, 15)
        Me.pnResultTable.Name = "pnResultTable"
        Me.pnResultTable.Size = New System.Drawing.Size(779, 334)
        Me.pnResultTable.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(16, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(489, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Belum ada hasil yang ditampilkan. Klik tombol Proses untuk melakukan perhitungan"
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.MintCream
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel15.Location = New System.Drawing.Point(790, 15)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(10, 334)
        Me.Panel15.TabIndex = 8
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.MintCream
        Me.Panel16.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel16.Location = New System.Drawing.Point(0, 15)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(11, 334)
        Me.Panel16.TabIndex = 7
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.MintCream
        Me.Panel17.Controls.Add(Me.btExcelTable)
        Me.Panel17.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel17.Location = New System.Drawing.Point(0, 349)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(800, 35)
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
        Me.Panel18.Size = New System.Drawing.Size(800, 15)
        Me.Panel18.TabIndex = 5
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.pnResultHTMLTable)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Controls.Add(Me.Panel9)
        Me.TabPage1.Controls.Add(Me.Panel10)
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(800, 384)
        Me.TabPage1.TabIndex = 5
        Me.TabPage1.Text = "Summary"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPageGrafik
        '
        Me.TabPageGrafik.Controls.Add(Me.pnResultGrafik)
        Me.TabPageGrafik.Name = "TabPageGrafik"
        Me.TabPageGrafik.Size = New System.Drawing.Size(800, 384)
        Me.TabPageGrafik.TabIndex = 6
        Me.TabPageGrafik.Text = "Hasil (Grafik)"
        Me.TabPageGrafik.UseVisualStyleBackColor = True
        '
        'pnResultGrafik
        '
        Me.pnResultGrafik.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnResultGrafik.Name = "pnResultGrafik"
        '
        'pnResultHTMLTable
        '
        Me.pnResultHTMLTable.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnResultHTMLTable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnResultHTMLTable.Controls.Add(Me.Label1)
        Me.pnResultHTMLTable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnResultHTMLTable.Location = New System.Drawing.Point(11, 15)
        Me.pnResultHTMLTable.Name = "pnResultHTMLTable"
        Me.pnResultHTMLTable.Size = New System.Drawing.Size(779, 334)
        Me.pnResultHTMLTable.TabIndex = 13
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(16, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(489, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Belum ada hasil yang ditampilkan. Klik tombol Proses untuk melakukan perhitungan"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.MintCream
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(790, 15)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(10, 334)
        Me.Panel1.TabIndex = 12
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.MintCream
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 15)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(11, 334)
        Me.Panel2.TabIndex = 11
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.MintCream
        Me.Panel9.Controls.Add(Me.btWordSummary)
        Me.Panel9.Controls.Add(Me.btExcelSummary)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel9.Location = New System.Drawing.Point(0, 349)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(800, 35)
        Me.Panel9.TabIndex = 10
        '
        'btWordSummary
        '
        Me.btWordSummary.BackColor = System.Drawing.Color.LightYellow
        Me.btWordSummary.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btWordSummary.ForeColor = System.Drawing.Color.Black
        Me.btWordSummary.Location = New System.Drawing.Point(92, 3)
        Me.btWordSummary.Name = "btWordSummary"
        Me.btWordSummary.Size = New System.Drawing.Size(75, 29)
        Me.btWordSummary.TabIndex = 2
        Me.btWordSummary.Text = "&Word"
        Me.btWordSummary.UseVisualStyleBackColor = False
        '
        'btExcelSummary
        '
        Me.btExcelSummary.BackColor = System.Drawing.Color.LightYellow
        Me.btExcelSummary.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExcelSummary.ForeColor = System.Drawing.Color.Black
        Me.btExcelSummary.Location = New System.Drawing.Point(11, 3)
        Me.btExcelSummary.Name = "btExcelSummary"
        Me.btExcelSummary.Size = New System.Drawing.Size(75, 30)
        Me.btExcelSummary.TabIndex = 0
        Me.btExcelSummary.Text = "E&xcel"
        Me.btExcelSummary.UseVisualStyleBackColor = False
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.MintCream
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel10.Location = New System.Drawing.Point(0, 0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(800, 15)
        Me.Panel10.TabIndex = 9
        '
        'FormResult
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(808, 409)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "FormResult"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hasil Perhitungan Pembagian Waris"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.pnResultText.ResumeLayout(False)
        Me.pnResultText.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.pnResultHTML.ResumeLayout(False)
        Me.pnResultHTML.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.pnResultTable.ResumeLayout(False)
        Me.pnResultTable.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.pnResultHTMLTable.ResumeLayout(False)
        Me.pnResultHTMLTable.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents pnResultText As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents btExcelText As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents pnResultHTML As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents btWordResultHTML As System.Windows.Forms.Button
    Friend WithEvents btExcelResultHTML As System.Windows.Forms.Button
    Friend WithEvents Panel23 As System.Windows.Forms.Panel
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents pnResultTable As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents btExcelTable As System.Windows.Forms.Button
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPageGrafik As System.Windows.Forms.TabPage
    Friend WithEvents pnResultGrafik As System.Windows.Forms.Panel
    Friend WithEvents pnResultHTMLTable As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents btExcelSummary As System.Windows.Forms.Button
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents btWordSummary As System.Windows.Forms.Button

End Class
