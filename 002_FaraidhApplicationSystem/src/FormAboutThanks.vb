''' <summary>
''' "Ucapan Terima Kasih": a window under the program's title and version.
''' </summary>
Public Class FormAboutThanks
    Inherits Form

    Friend WithEvents lbInfo As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}
    Friend WithEvents btClose As New Button With {.Text = "Tutup", .Dock = DockStyle.Bottom}

    ''' <summary>
    ''' Unlike FormAboutMe it takes no caller, disables no other form and centres on the screen
    ''' rather than on a parent.
    ''' </summary>
    Sub New()
        Text = "Ucapan Terima Kasih"
        Size = New Size(360, 200)
        StartPosition = FormStartPosition.CenterScreen
        ' The title and version come from the assembly information.
        lbInfo.Text = My.Application.Info.Title & vbNewLine & "Versi " & My.Application.Info.Version.ToString
        Controls.Add(lbInfo)
        Controls.Add(btClose)
    End Sub

    Private Sub btClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btClose.Click
        Close()
    End Sub
End Class
