''' <summary>
''' Draws connector lines between pairs of labels, group boxes and numeric inputs on the right panel
''' of a split container, making a tree diagram. The panel's Paint handler draws nothing until the
''' Shown handler sets isDrawPanel. After that, every paint passes fixed control pairs to
''' DrawHierarchyLine. DrawHierarchyLine draws a straight horizontal line when the two controls'
''' vertical centres lie within heightControlTolerance of each other. Otherwise it draws a
''' three-segment elbow from control1's bottom or top edge to control2's top.
''' </summary>
Public Class Form1
    Dim isDrawPanel As Boolean = False
    ''' <summary>
    ''' Largest gap in pixels between the two controls' vertical centres that still counts as the
    ''' same row. For example, centres at 100 and 108 differ by 8, which is at most 10, so the line
    ''' is horizontal.
    ''' </summary>
    Dim heightControlTolerance As Single = 10

    ''' <summary>
    ''' Control bounds are in their parent's coordinates, so lines line up only for controls placed
    ''' directly on this panel. Argument order matters, because the elbow always starts at the first
    ''' control.
    ''' </summary>
    Private Sub SplitContainer1_Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SplitContainer1.Panel2.Paint
        If isDrawPanel = True Then
            Dim g As Graphics = e.Graphics
            DrawHierarchyLine(g, lbPewaris, nudAnakLakiLaki)
            DrawHierarchyLine(g, lbPewaris, nudAnakPerempuan)
            DrawHierarchyLine(g, lbAnakLakiLaki, nudCucuLakiLakiDariAnakLakiLaki)
            DrawHierarchyLine(g, lbAnakLakiLaki, nudCucuPerempuanDariAnakLakiLaki)
            DrawHierarchyLine(g, lbPewaris, gbSuamiAtauIstri)
            DrawHierarchyLine(g, lbPewaris, lbAyah)
            DrawHierarchyLine(g, lbPewaris, lbIbu)
            DrawHierarchyLine(g, nudAyah, lbKakekDariAyah)
            DrawHierarchyLine(g, nudAyah, lbNenekDariAyah)
            DrawHierarchyLine(g, nudIbu, lbKakekDariIbu)
            DrawHierarchyLine(g, nudIbu, lbNenekDariIbu)
            DrawHierarchyLine(g, lbSaudaraLakiLakiSeayahSeibu, lbPewaris)
            DrawHierarchyLine(g, lbSaudaraPerempuanSeayahSeibu, lbPewaris)
            DrawHierarchyLine(g, nudSaudaraLakiLakiSeayah, lbPewaris)
            DrawHierarchyLine(g, nudSaudaraPerempuanSeayah, lbPewaris)
            DrawHierarchyLine(g, lbPewaris, nudSaudaraLakiLakiAtauPerempuanSeibu)
            DrawHierarchyLine(g, lbSaudaraLakiLakiSeayahSeibu, nudAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu)
            DrawHierarchyLine(g, lbSaudaraLakiLakiSeayah, nudAnakLakiLakiDariSaudaraLakiLakiSeayah)
            DrawHierarchyLine(g, nudAyah, nudSaudaraLakiLakiAyahYangSeayahSeibu)
            DrawHierarchyLine(g, nudAyah, nudSaudaraLakiLakiAyahYangSeayah)
            DrawHierarchyLine(g, nudSaudaraLakiLakiAyahYangSeayahSeibu, nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu)
            DrawHierarchyLine(g, lbSaudaraLakiLakiAyahYangSeayah, nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah)
            DrawHierarchyLine(g, nudIbu, nudKerabatIbuYangLain)
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub Form1_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Setting the flag does not repaint by itself, so lines appear on the panel's next paint.
        isDrawPanel = True
    End Sub

    Private Sub DrawHierarchyLine(g As Graphics, control1 As Control, control2 As Control)
        Dim pen As New Pen(Color.Black, 1)

        If Math.Abs(CSng((control1.Top + control1.Bottom) / 2) - CSng((control2.Top + control2.Bottom) / 2)) <= heightControlTolerance Then     ' garis horizontal

            ' If control2 is level with or right of control1, the line runs from control1's right
            ' edge to control2's left edge. Otherwise it runs from control1's left edge to
            ' control2's right edge.
            If control2.Left - control1.Left >= 0 Then
                g.DrawLine(pen, CSng(control1.Right), CSng((control1.Top + control1.Bottom) / 2), CSng(control2.Left), CSng((control2.Top + control2.Bottom) / 2))
            Else
                g.DrawLine(pen, CSng(control1.Left), CSng((control1.Top + control1.Bottom) / 2), CSng(control2.Right), CSng((control2.Top + control2.Bottom) / 2))
            End If
        ElseIf control1.Top <= control2.Top Then
            g.DrawLine(pen, CSng((control1.Left + control1.Right) / 2), CSng(control1.Bottom + 2), CSng((control1.Left + control1.Right) / 2), control1.Bottom + 10)
            g.DrawLine(pen, CSng((control1.Left + control1.Right) / 2), control1.Bottom + 10, CSng((control2.Left + control2.Right) / 2), control1.Bottom + 10)
            g.DrawLine(pen, CSng((control2.Left + control2.Right) / 2), control1.Bottom + 10, CSng((control2.Left + control2.Right) / 2), CSng(control2.Top))

        Else
            ' When control1 is lower, the crossbar sits 10 px above control1's top instead.
            g.DrawLine(pen, CSng((control1.Left + control1.Right) / 2), CSng(control1.Top - 2), CSng((control1.Left + control1.Right) / 2), control1.Top - 10)
            g.DrawLine(pen, CSng((control1.Left + control1.Right) / 2), control1.Top - 10, CSng((control2.Left + control2.Right) / 2), control1.Top - 10)
            g.DrawLine(pen, CSng((control2.Left + control2.Right) / 2), control1.Top - 10, CSng((control2.Left + control2.Right) / 2), CSng(control2.Top))

        End If
        ' A new pen is created on each call, so it is disposed here.
        pen.Dispose()

    End Sub

End Class
