<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UCResultText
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
        Me.components = New System.ComponentModel.Container
        Me.pbNumber = New System.Windows.Forms.PictureBox
        Me.txtResult = New System.Windows.Forms.RichTextBox
        Me.cmsResultText = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.scLink = New System.Windows.Forms.ScrollableControl
        CType(Me.pbNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsResultText.SuspendLayout()
        Me.SuspendLayout()
        '
        'pbNumber
        '
        Me.pbNumber.BackColor = System.Drawing.Color.White
        Me.pbNumber.Dock = System.Windows.Forms.DockStyle.Left
        Me.pbNumber.Location = New System.Drawing.Point(0, 0)
        Me.pbNumber.Name = "pbNumber"
        Me.pbNumber.Size = New System.Drawing.Size(32, 300)
        Me.pbNumber.TabIndex = 3
        Me.pbNumber.TabStop = False
        '
        'txtResult
        '
        Me.txtResult.BackColor = System.Drawing.Color.White
        Me.txtResult.ContextMenuStrip = Me.cmsResultText
        Me.txtResult.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtResult.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResult.Location = New System.Drawing.Point(32, 0)
        Me.txtResult.Name = "txtResult"
        Me.txtResult.ReadOnly = True
        Me.txtResult.Size = New System.Drawing.Size(440, 300)
        Me.txtResult.TabIndex = 4
        Me.txtResult.Text = ""
        Me.txtResult.WordWrap = False
        '
        'cmsResultText
        '
        Me.cmsResultText.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripMenuItem})
        Me.cmsResultText.Name = "cmsResultText"
        Me.cmsResultText.Size = New System.Drawing.Size(145, 26)
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.ShortcutKeyDisplayString = "Ctrl C"
        Me.CopyToolStripMenuItem.ShortcutKeys = CType((Keys.Control Or Keys.C), System.Windows.Forms.Keys)
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.CopyToolStripMenuItem.Text = "&Copy"
        '
        'scLink
        '
        Me.scLink.AutoScroll = True
        Me.scLink.BackColor = System.Drawing.Color.White
        Me.scLink.Dock = System.Windows.Forms.DockStyle.Right
        Me.scLink.Location = New System.Drawing.Point(472, 0)
        Me.scLink.Name = "scLink"
        Me.scLink.Size = New System.Drawing.Size(10, 300)
        Me.scLink.TabIndex = 5
        Me.scLink.Text = "ScrollableControl1"
        '
        'UCResultText
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.txtResult)
        Me.Controls.Add(Me.scLink)
        Me.Controls.Add(Me.pbNumber)
        Me.Name = "UCResultText"
        Me.Size = New System.Drawing.Size(482, 300)
        CType(Me.pbNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsResultText.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pbNumber As System.Windows.Forms.PictureBox
    Friend WithEvents txtResult As System.Windows.Forms.RichTextBox
    Friend WithEvents cmsResultText As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents scLink As System.Windows.Forms.ScrollableControl

End Class
