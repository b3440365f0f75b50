Imports Aplikasi_Sistem_Waris_Islam

Public Class TreeTests
    <Fact>
    Public Sub Form1DrawsTheRelationLinesOnceShown()
        Dim form As New Form1()
        form.Show()
        ' Pumping messages lets the shown form lay out and paint before Panel2 is drawn to the
        ' bitmap.
        Application.DoEvents()
        Dim panel = form.SplitContainer1.Panel2
        Dim bmp As New Bitmap(panel.Width, panel.Height)
        panel.DrawToBitmap(bmp, New Rectangle(0, 0, panel.Width, panel.Height))
        form.Close()
        ' The elbow from lbPewaris down to nudAnakLakiLaki runs level 10 pixels below lbPewaris.
        Dim x = ((form.lbPewaris.Left + form.lbPewaris.Right) \ 2 + (form.nudAnakLakiLaki.Left + form.nudAnakLakiLaki.Right) \ 2) \ 2
        ' x averages the two controls' horizontal centres, so it falls midway along the level run.
        Dim pixel = bmp.GetPixel(x, form.lbPewaris.Bottom + 10)
        ' Any brightness under 0.3 counts as the line's dark colour; the message reports x and the
        ' colour read.
        Assert.True(pixel.GetBrightness() < 0.3F, "no line at " & x & ": " & pixel.ToString())
    End Sub
End Class
