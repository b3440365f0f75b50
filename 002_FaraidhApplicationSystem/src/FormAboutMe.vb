''' <summary>
''' "Tentang Pembuat": the program's title and version. Like the other child windows it keeps the
''' form that opened it disabled until it closes.
''' </summary>
Public Class FormAboutMe
    Inherits Form

    Private CallerForm As Form
    Friend WithEvents lbInfo As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}
    Friend WithEvents btClose As New Button With {.Text = "Tutup", .Dock = DockStyle.Bottom}

    Sub New(ByVal callerformx As Form)
        Text = "Tentang Pembuat"
        Size = New Size(360, 200)
        StartPosition = FormStartPosition.CenterParent
        lbInfo.Text = My.Application.Info.Title & vbNewLine & "Versi " & My.Application.Info.Version.ToString
        Controls.Add(lbInfo)
        Controls.Add(btClose)
        CallerForm = callerformx
        CallerForm.Enabled = False
    End Sub

    Private Sub FormAboutMe_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        CallerForm.Enabled = True
        CallerForm.BringToFront()
    End Sub

    Private Sub btClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btClose.Click
        Close()
    End Sub
End Class
