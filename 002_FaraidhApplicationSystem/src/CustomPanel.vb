Imports System.Drawing.Drawing2D

Namespace Global.LibCustomControl.UICustomPanel

    ''' <summary>
    ''' A panel that paints its background from BackgroundColor1 into BackgroundColor2 by
    ''' GradientMode, and its edge in BorderColor when one is set.
    ''' </summary>
    Public Class CustomPanel
        Inherits Panel

        ''' <summary>
        ''' None hands painting back to the base Panel. Vertical keeps the default brush direction,
        ''' Horizontal and HorizontalCenter both use a horizontal brush, and Diagonal uses a forward
        ''' diagonal.
        ''' </summary>
        Public Enum EnumGradientMode
            None
            Vertical
            Horizontal
            HorizontalCenter
            Diagonal
        End Enum

        Private _BackgroundColor1 As Color = SystemColors.Control
        Private _BackgroundColor2 As Color = SystemColors.Control
        Private _GradientMode As EnumGradientMode = EnumGradientMode.None
        ''' <summary>
        ''' Color.Empty means no border at all, because OnPaint draws the edge only when IsEmpty is
        ''' false.
        ''' </summary>
        Private _BorderColor As Color = Color.Empty

        Public Sub New()
            ' ResizeRedraw repaints the whole panel on every resize, so the gradient stretches to
            ' the new size instead of only the newly exposed strip being painted.
            ' OptimizedDoubleBuffer with AllPaintingInWmPaint paints background and foreground in
            ' one buffered pass to reduce flicker.
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
        End Sub

        ''' <summary>
        ''' Each setter calls Invalidate, so a change to any of the four appearance properties shows
        ''' at the next repaint without further calls.
        ''' </summary>
        Public Property BackgroundColor1() As Color
            Get
                Return _BackgroundColor1
            End Get
            Set(ByVal Value As Color)
                _BackgroundColor1 = Value
                Invalidate()
            End Set
        End Property

        Public Property BackgroundColor2() As Color
            Get
                Return _BackgroundColor2
            End Get
            Set(ByVal Value As Color)
                _BackgroundColor2 = Value
                Invalidate()
            End Set
        End Property

        Public Property GradientMode() As EnumGradientMode
            Get
                Return _GradientMode
            End Get
            Set(ByVal Value As EnumGradientMode)
                _GradientMode = Value
                Invalidate()
            End Set
        End Property

        Public Property BorderColor() As Color
            Get
                Return _BorderColor
            End Get
            Set(ByVal Value As Color)
                _BorderColor = Value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
            Dim rect As Rectangle = ClientRectangle
            ' A zero-width or zero-height client area also falls back to the base painting, since
            ' a LinearGradientBrush cannot be built over an empty rectangle.
            If _GradientMode = EnumGradientMode.None OrElse rect.Width = 0 OrElse rect.Height = 0 Then
                MyBase.OnPaintBackground(e)
                Return
            End If
            ' Vertical is the starting value, so Vertical mode needs no Case of its own.
            Dim mode As LinearGradientMode = LinearGradientMode.Vertical
            Select Case _GradientMode
                Case EnumGradientMode.Horizontal, EnumGradientMode.HorizontalCenter
                    mode = LinearGradientMode.Horizontal
                Case EnumGradientMode.Diagonal
                    mode = LinearGradientMode.ForwardDiagonal
            End Select
            Using grBrush As New LinearGradientBrush(rect, _BackgroundColor1, _BackgroundColor2, mode)
                ' HorizontalCenter runs from the first colour at both edges to the second in the
                ' middle.
                If _GradientMode = EnumGradientMode.HorizontalCenter Then
                    grBrush.SetBlendTriangularShape(0.5F)
                End If
                e.Graphics.FillRectangle(grBrush, rect)
            End Using
            ' The background image is drawn over the gradient at its own size from the top-left
            ' corner, so BackgroundImageLayout has no effect here.
            If BackgroundImage IsNot Nothing Then
                e.Graphics.DrawImage(BackgroundImage, New PointF(0, 0))
            End If
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            ' The base OnPaint runs first, so anything drawn by Paint handlers lies under the
            ' border.
            MyBase.OnPaint(e)
            If Not _BorderColor.IsEmpty Then
                Using pen As New Pen(_BorderColor)
                    ' One is taken off each side because a one-pixel pen covers width plus one
                    ' pixels; a 100 by 50 panel is outlined from 0,0 to 99,49, keeping the right
                    ' and bottom edges inside the panel.
                    e.Graphics.DrawRectangle(pen, 0, 0, ClientSize.Width - 1, ClientSize.Height - 1)
                End Using
            End If
        End Sub
    End Class

End Namespace
