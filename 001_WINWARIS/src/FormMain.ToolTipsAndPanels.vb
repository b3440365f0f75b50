' Sets hover tooltips on the help and process buttons of the heir-count input view, collapses and
' restores that view's left input panel, and opens the help drop-down and an about form. Each
' hover handler reassigns ToolTip1's text for whichever control raised the event. The hide and
' show handlers always keep Panel1Collapsed and cpPanelInputLeft.Visible opposite to each other.
Option Explicit On

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

#Region "Main Declaration"

    Private Enum EResultType As Integer
        Main = 0
        Sederhana = 1
        Detail = 2
        Process = 3
    End Enum

#End Region

#Region "ToolTips Bantuan Pada Form InputJumlahAhliWaris"

    Private Sub btTooltipJumlahHartaWaris_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btTooltipJumlahHartaWaris.MouseHover
        ToolTip1.SetToolTip(sender, "Klik tombol ini untuk melihat bantuan keterangan mengenai hal disampingnya")
    End Sub

    Private Sub btToolTipHutangDanBiayaLain_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btToolTipHutangDanBiayaLain.MouseHover
        ToolTip1.SetToolTip(sender, "Klik tombol ini untuk melihat bantuan keterangan mengenai hal disampingnya")
    End Sub

    Private Sub btToolTip5_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btToolTip5.MouseHover
        ToolTip1.SetToolTip(sender, "Klik tombol ini untuk melihat bantuan keterangan mengenai hal disampingnya")
    End Sub

    Private Sub btTampilkanSettingLainnya_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs)
        ToolTip1.SetToolTip(sender, "Klik tombol ini jika ingin merubah setting Ar-Rad, memasukkan jumlah harta waris, atau memasukkan jumlah wasiat waris")
    End Sub

    Private Sub btProcess_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btProcess.MouseHover
        ToolTip1.SetToolTip(sender, "Klik tombol ini melakukan proses perhitungan bagian waris")
    End Sub

    Private Sub btHidePanelInput_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btHidePanelInput.Click
        ' Collapsing Panel1 gives the whole split container to the other panel, and
        ' cpPanelInputLeft is shown in its place.
        SCInputJumlahAhliWaris.Panel1Collapsed = True
        cpPanelInputLeft.Visible = True
    End Sub

    Private Sub btShowPanelInput_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btShowPanelInput.Click
        SCInputJumlahAhliWaris.Panel1Collapsed = False
        cpPanelInputLeft.Visible = False
        ' This is set after uncollapsing, so every show resets the input panel to 260 pixels and
        ' discards any width the user dragged.
        SCInputJumlahAhliWaris.SplitterDistance = 260
    End Sub

    Private Sub tspHelp_ButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles tspHelp.ButtonClick
        ' Clicking the main part of the split button opens the same menu as its arrow.
        tspHelp.ShowDropDown()
    End Sub

#End Region

#Region "Definisi Dalam Hukum Islam"

    Private Sub llbDEFA_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbDEFA.LinkClicked
        ' Each click opens a new non-modal instance, and _currentChildForm is overwritten with the
        ' latest one.
        Dim frmAboutMe As New FormAboutMe(Me)
        frmAboutMe.Show()
        _currentChildForm = frmAboutMe
    End Sub


#End Region
End Class
