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

    ''' <summary>
    ''' Gives the chart form the data and titles, shows it and hands it to the caller. A chart
    ''' drawn on its panel is not kept, so it is drawn each time the panel is painted, the first
    ''' paint included; drawing refreshes the panel itself, which must not start another drawing.
    ''' The Flash chart draws itself.
    ''' </summary>
    Private Sub OpenChart(ByVal child As Object, ByVal draw As Boolean)
        child.DATAKIRIMAN(dtGrafik, Judul, JudulSbX, JudulSbY)
        Dim drawing As Boolean = False
        If draw Then AddHandler CType(child, Form).Controls.Find("pnTengah", True)(0).Paint, Sub()
                                                                                         If drawing Then Return
                                                                                         drawing = True
                                                                                         child.EXEC_GRAFIK()
                                                                                         drawing = False
                                                                                     End Sub
        child.Show()
        Acceptor(child)
    End Sub

    Private Sub btGrafikPie_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btGrafikPie.Click
        OpenChart(New FormGrafikPie(CallerForm), True)
    End Sub

    Private Sub btGrafikBatangVertikal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btGrafikBatangVertikal.Click
        OpenChart(New FormGrafikBatangVertikal(CallerForm), True)
    End Sub

    Private Sub btGrafikGarisVertikal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btGrafikGarisVertikal.Click
        OpenChart(New FormGrafikGarisVertikal(CallerForm), True)
    End Sub

    Private Sub btGrafikBatangHorisontal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btGrafikBatangHorisontal.Click
        OpenChart(New FormGrafikBatangHorisontal(CallerForm), False)
    End Sub
End Class
