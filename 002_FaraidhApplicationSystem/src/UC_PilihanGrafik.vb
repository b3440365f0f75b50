''' <summary>
''' The chart choice on the Grafik tab: each button opens one of the four chart forms with the data
''' and titles given by DATAKIRIMAN, and hands the opened form to the caller through AcceptedSub.
''' </summary>
Public Class UC_PilihanGrafik
    Inherits UserControl

    Public Delegate Sub AcceptedSub(ByVal Formx As Form)

    Private CallerForm As Form
    Private Acceptor As AcceptedSub
    Private dtGrafik As New DataTable
    Private Judul, JudulSbX, JudulSbY As String
    Friend WithEvents btGrafikPie, btGrafikBatangVertikal, btGrafikGarisVertikal, btGrafikBatangHorisontal As Button

    Sub New(ByVal callerformx As Form, ByVal acceptorx As AcceptedSub)
        CallerForm = callerformx
        Acceptor = acceptorx
        btGrafikPie = AddButton("Grafik Pie")
        btGrafikBatangVertikal = AddButton("Grafik Batang Vertikal")
        btGrafikGarisVertikal = AddButton("Grafik Garis Vertikal")
        btGrafikBatangHorisontal = AddButton("Grafik Batang Horisontal")
    End Sub

    Private Function AddButton(ByVal text As String) As Button
        Dim bt As New Button With {.Text = text, .Size = New Size(200, 30), .Location = New Point(10, 10 + Controls.Count * 40)}
        Controls.Add(bt)
        Return bt
    End Function

    Public Sub DATAKIRIMAN(ByVal dtx As DataTable, ByVal judulx As String, ByVal judulsumbux As String, ByVal judulsumbuy As String)
        dtGrafik = dtx
        Judul = judulx
        JudulSbX = judulsumbux
        JudulSbY = judulsumbuy
    End Sub

    Private Sub btGrafikPie_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btGrafikPie.Click
        Dim child As New FormGrafikPie(CallerForm)
        child.DATAKIRIMAN(dtGrafik, Judul, JudulSbX, JudulSbY)
        child.Show()
        child.EXEC_GRAFIK()
        Acceptor(child)
    End Sub

    Private Sub btGrafikBatangVertikal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btGrafikBatangVertikal.Click
        Dim child As New FormGrafikBatangVertikal(CallerForm)
        child.DATAKIRIMAN(dtGrafik, Judul, JudulSbX, JudulSbY)
        child.Show()
        child.EXEC_GRAFIK()
        Acceptor(child)
    End Sub

    Private Sub btGrafikGarisVertikal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btGrafikGarisVertikal.Click
        Dim child As New FormGrafikGarisVertikal(CallerForm)
        child.DATAKIRIMAN(dtGrafik, Judul, JudulSbX, JudulSbY)
        child.Show()
        child.EXEC_GRAFIK()
        Acceptor(child)
    End Sub

    Private Sub btGrafikBatangHorisontal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btGrafikBatangHorisontal.Click
        Dim child As New FormGrafikBatangHorisontal(CallerForm)
        child.DATAKIRIMAN(dtGrafik, Judul, JudulSbX, JudulSbY)
        child.Show()
        Acceptor(child)
    End Sub
End Class
