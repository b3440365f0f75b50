''' <summary>
''' Shows a family-tree diagram of heirs as a user control. Each relative is a count box, checkbox
''' or label placed on the surface, and Paint fills a gradient, optionally rounded background and
''' then draws connecting and arrow lines between them. SetNudTag gives the inputs numeric heir IDs,
''' and those IDs tie the controls to the rows that SetNudValue loads and to the reports sent out.
''' When a count or a reporting checkbox changes, whether through the user, SetValueForNud,
''' SetNudValue or the bulk buttons, the new value goes to the Acceptor2 delegate as an ID and text;
''' the spouse box reports 6 or 7 according to the chosen radio button. Only the constructors that
''' take a delegate set the caps and hook the shared ValueChanged handler, and only the AcceptedSub2
''' one gives reports a receiver.
''' </summary>
Public Class UCBaganKeturunan

    ''' <summary>
    ''' Designer constructor: it only tags the inputs. Maxima stay at their designer values, no
    ''' shared ValueChanged handler is hooked and both acceptors stay Nothing, so nothing is
    ''' reported from a control built this way.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        SetNudTag()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Callback types. AcceptedSub1 receives a form; AcceptedSub2 receives a form plus an heir ID
    ''' and its new value, both passed as text.
    ''' </summary>
    Public Delegate Sub AcceptedSub1(ByVal Formx As Form)
    Public Delegate Sub AcceptedSub2(ByVal Formx As Form, ByVal ID As String, ByVal Value As String)
    ''' <summary>
    ''' Whichever constructor was used sets one of these two; the other stays Nothing. Every report
    ''' checks Acceptor2 for Nothing first, so a control built with an AcceptedSub1 delegate reports
    ''' no value changes.
    ''' </summary>
    Private Acceptor1 As AcceptedSub1 = Nothing
    Private Acceptor2 As AcceptedSub2 = Nothing
    ''' <summary>
    ''' Form passed as the first argument of every Acceptor2 report. It stays Nothing until
    ''' AcceptSub1 or AcceptSub2 runs, and afterwards holds the last form either was given.
    ''' </summary>
    Private CallerForm As Form = Nothing

    ''' <summary>
    ''' The caps are set before SetEventForNud hooks the shared handler, so any designer count
    ''' lowered by a new cap is changed silently instead of being reported.
    ''' </summary>
    Public Sub New(ByVal acceptorx As AcceptedSub1)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Acceptor1 = acceptorx
        SetMaxValueForNud()
        SetNudTag()
        SetEventForNud()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Same steps as the AcceptedSub1 constructor. This is the only constructor that sets
    ''' Acceptor2, so it is the one under which value changes actually reach a receiver.
    ''' </summary>
    Public Sub New(ByVal acceptorx As AcceptedSub2)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Acceptor2 = acceptorx
        SetMaxValueForNud()
        SetNudTag()
        SetEventForNud()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Callback handed to every FormToolTip this control opens. The form it receives becomes
    ''' CallerForm for all later Acceptor2 reports and is then passed on to Acceptor1.
    ''' </summary>
    Private Sub AcceptSub1(ByVal Formx As Form)
        CallerForm = Formx
        If Not Acceptor1 Is Nothing Then
            Acceptor1(Formx)
        End If
    End Sub

    ''' <summary>
    ''' Records the form as CallerForm and forwards all three values to Acceptor2 unchanged.
    ''' </summary>
    Private Sub AcceptSub2(ByVal Formx As Form, ByVal ID As String, ByVal Value As String)
        CallerForm = Formx
        If Not Acceptor2 Is Nothing Then
            Acceptor2(Formx, ID, Value)
        End If
    End Sub

    ''' <summary>
    ''' Sets one heir input from outside by heir ID, clamps it to the control's Maximum and reports
    ''' the clamped value to Acceptor2. IDs 6 and 7 both go to the spouse box inside
    ''' gbSuamiAtauIstri, 13 to 15 go to the ancestor checkboxes, and any other ID goes to a count
    ''' box lying directly on this control with that Tag. An ID that matches nothing changes nothing
    ''' and reports nothing.
    ''' </summary>
    Public Sub SetValueForNud(ByVal TagID As Integer, ByVal Value As Integer)
        ' Only controls placed directly on this control are visited; boxes nested in a container
        ' are not, which is why the spouse box needs its own case.
        For Each ctrl As Control In Me.Controls
            Select Case TagID
                Case 6, 7
                    If TypeOf ctrl Is GroupBox Then
                        If ctrl.Name = "gbSuamiAtauIstri" Then
                            Dim objCountrol As NumericUpDown
                            ' Only the first NumericUpDown in the group box is handled, because
                            ' the Exit Sub below ends the whole method.
                            For Each crtlgb As Control In ctrl.Controls
                                If TypeOf crtlgb Is NumericUpDown Then
                                    objCountrol = CType(crtlgb, NumericUpDown)
                                    ' A count above 0 chooses the spouse of its row. A 0 in the
                                    ' row of the spouse that is not chosen changes nothing.
                                    If (TagID = 6) <> rbSuami.Checked Then
                                        If Value = 0 Then Exit Sub
                                        If TagID = 6 Then rbSuami.Checked = True Else rbIstri.Checked = True
                                    End If
                                    ' Resetting to 0 first means the next assignment raises
                                    ' ValueChanged, and so a report through nud_ValueChanged, even
                                    ' when Value equals the old count, as long as the new count is
                                    ' not 0.
                                    objCountrol.Value = 0
                                    If Value <= objCountrol.Maximum Then
                                        objCountrol.Value = Value
                                    Else
                                        ' The clamped assignment also raises ValueChanged, because
                                        ' the box was just set to 0 and Maximum is above 0.
                                        ' nud_ValueChanged therefore reports the same ID just
                                        ' before the explicit report below.
                                        objCountrol.Value = objCountrol.Maximum
                                        ' The radio already matches TagID, so Maximum is that
                                        ' spouse's limit. Example: SetValueForNud(6, 5) gives the
                                        ' value 1, and 6 with 1 is reported.
                                        If TagID = 6 Then
                                            If Not Acceptor2 Is Nothing Then Acceptor2(CallerForm, objCountrol.Tag, objCountrol.Maximum)
                                        Else
                                            ' Tag + 1 turns the box's 6 into the wife's ID 7.
                                            ' Example: with a wife chosen and a cap of 4,
                                            ' SetValueForNud(7, 6) leaves 4 and reports 7 with 4.
                                            If Not Acceptor2 Is Nothing Then Acceptor2(CallerForm, (objCountrol.Tag + 1), objCountrol.Maximum)
                                        End If
                                    End If
                                    ' There is only one spouse box to set, so the method ends here
                                    ' without visiting the remaining controls.
                                    Exit Sub
                                End If
                            Next
                        End If
                    End If
                Case Else
                    Select Case True
                        ' The three ancestor checkboxes take a presence flag, not a count. Any
                        ' Value above 0 checks the box; 0 or a negative value clears it.
                        Case (TagID = 13) Or (TagID = 14) Or (TagID = 15)
                            If TypeOf ctrl Is CheckBox Then
                                Dim objCountrol As CheckBox
                                objCountrol = CType(ctrl, CheckBox)
                                ' Unlike the count case, there is no Exit Sub here. Every checkbox
                                ' with this Tag is set, and the loop runs on over the remaining
                                ' controls.
                                If objCountrol.Tag = TagID Then
                                    If Value > 0 Then
                                        objCountrol.Checked = True
                                        ' This report goes out even when the box was already
                                        ' checked. When Checked does change, the box's
                                        ' CheckedChanged handler also reports the same ID.
                                        If Not Acceptor2 Is Nothing Then Acceptor2(CallerForm, objCountrol.Tag, CStr(1))
                                    Else
                                        objCountrol.Checked = False
                                        If Not Acceptor2 Is Nothing Then Acceptor2(CallerForm, objCountrol.Tag, CStr(0))
                                    End If
                                End If
                            End If

                        Case Else
                            If TypeOf ctrl Is NumericUpDown Then
                                Dim objCountrol As NumericUpDown
                                objCountrol = CType(ctrl, NumericUpDown)
                                ' Matches the Tag given by SetNudTag. TagID -2, for example,
                                ' reaches nudKakekDariIbu.
                                If objCountrol.Tag = TagID Then
                                    ' Example: nudAyah is capped at 1 in the delegate
                                    ' constructors, so a Value of 3 becomes 1 and 8 with 1 is
                                    ' reported. A Value under the box's Minimum is not clamped
                                    ' here, and NumericUpDown rejects it with an exception.
                                    If Value <= objCountrol.Maximum Then
                                        objCountrol.Value = Value
                                    Else
                                        objCountrol.Value = objCountrol.Maximum
                                        ' When the count actually changes, the assignment above
                                        ' also fires nud_ValueChanged, so this explicit report can
                                        ' follow one from that handler.
                                        If Not Acceptor2 Is Nothing Then Acceptor2(CallerForm, objCountrol.Tag, CStr(objCountrol.Maximum))
                                    End If
                                    Exit Sub
                                End If
                            End If
                    End Select
            End Select
        Next
    End Sub

    Private Sub UCBaganKeturunan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load


    End Sub

    ''' <summary>
    ''' Limits father, mother and the four grandparents to one person each. The tooltips built in
    ''' the MouseUp handlers read these maxima back.
    ''' </summary>
    Private Sub SetMaxValueForNud()
        nudAyah.Maximum = 1
        nudIbu.Maximum = 1
        nudKakekDariAyah.Maximum = 1
        nudKakekDariIbu.Maximum = 1
        nudNenekDariAyah.Maximum = 1
        nudNenekDariIbu.Maximum = 1
    End Sub

    ''' <summary>
    ''' Paints in three layers: the background fill shaped by GetPath, then the optional
    ''' BackgroundImage at the top-left corner, then the diagram lines. The lines therefore always
    ''' lie on top of both.
    ''' </summary>
    Private Sub UCBaganKeturunan_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim g As Graphics = e.Graphics
        Dim grBrush As Drawing2D.LinearGradientBrush = Nothing
        ' GetPath gives the fill its shape: either the full client rectangle or a rounded outline
        ' inset by half the border width.
        Dim grPath As Drawing2D.GraphicsPath = GetPath()
        Dim pnt1, pnt2 As PointF
        ' LinearHorisontal blends from the top edge to the bottom edge, LinearVertical from left
        ' to right, and LinearDiagonal from the top-left corner to the bottom-right. Any other
        ' mode falls back to the top-to-bottom blend.
        If _GradientMode = EnumGradientMode.LinearHorisontal Then
            pnt1 = New PointF(0, 0)
            pnt2 = New PointF(0, Me.Height)
            grBrush = New Drawing2D.LinearGradientBrush(pnt1, pnt2, BackgroundColor1, BackgroundColor2)
        ElseIf _GradientMode = EnumGradientMode.LinearVertical Then
            pnt1 = New PointF(0, 0)
            pnt2 = New PointF(Me.Width, 0)
            grBrush = New Drawing2D.LinearGradientBrush(pnt1, pnt2, BackgroundColor1, BackgroundColor2)
        ElseIf _GradientMode = EnumGradientMode.LinearDiagonal Then
            pnt1 = New PointF(0, 0)
            pnt2 = New PointF(Me.Width, Me.Height)
            grBrush = New Drawing2D.LinearGradientBrush(pnt1, pnt2, BackgroundColor1, BackgroundColor2)
        ElseIf _GradientMode = EnumGradientMode.None Then
            ' With None, BackColor is used at both ends of the brush, which gives a solid fill.
            pnt1 = New PointF(0, 0)
            pnt2 = New PointF(0, Me.Height)
            grBrush = New Drawing2D.LinearGradientBrush(pnt1, pnt2, BackColor, BackColor)
        Else
            pnt1 = New PointF(0, 0)
            pnt2 = New PointF(0, Me.Height)
            grBrush = New Drawing2D.LinearGradientBrush(pnt1, pnt2, BackgroundColor1, BackgroundColor2)
        End If

        g.FillPath(grBrush, grPath)
        grBrush.Dispose()
        grPath.Dispose()

        ' The image is drawn at its natural size after the fill, so it covers the gradient
        ' wherever it lies.
        If Me.BackgroundImage IsNot Nothing Then
            g.DrawImage(Me.BackgroundImage, New PointF(0, 0))
        End If

        ' Lines with IsStrongRelation False are drawn light green; these are the links through
        ' uncles, siblings, nephews and other maternal relatives. Grandparents to parents, parents
        ' to the deceased, spouse, children and grandchildren are drawn gray.
        DrawHierarchyLine(g, Me.lbSaudaraLakiLakiAyahYangSeayahSeibu, Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu, DiagramLineType.DiagonalInMiddle, False)
        DrawHierarchyLine(g, Me.lbSaudaraLakiLakiAyahYangSeayah, Me.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah, DiagramLineType.RightToTop, False)


        'Saudara - saudara dari almarhum / ti / pewaris.

        DrawHierarchyLine(g, Me.lbAyah, Me.nudSaudaraLakiLakiSeayahSeibu, DiagramLineType.Normal, False)
        DrawHierarchyLine(g, Me.lbIbu, Me.nudSaudaraLakiLakiSeayahSeibu, DiagramLineType.Normal, False)

        DrawHierarchyLine(g, Me.lbAyah, Me.nudSaudaraPerempuanSeayahSeibu, DiagramLineType.Normal, False)
        DrawHierarchyLine(g, Me.lbIbu, Me.nudSaudaraPerempuanSeayahSeibu, DiagramLineType.Normal, False)

        DrawHierarchyLine(g, Me.lbAyah, Me.nudSaudaraLakiLakiSeayah, DiagramLineType.StraightBottomToLeft, False)
        DrawHierarchyLine(g, Me.lbAyah, Me.nudSaudaraPerempuanSeayah, DiagramLineType.StraightBottomToLeft, False)
        DrawHierarchyLine(g, Me.lbIbu, Me.nudSaudaraLakiLakiAtauPerempuanSeibu, DiagramLineType.StraightBottomToLeft, False)

        DrawHierarchyLine(g, Me.lbSaudaraLakiLakiSeayahSeibu, Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu, DiagramLineType.StraightLeftToTop, False)
        DrawHierarchyLine(g, Me.lbSaudaraLakiLakiSeayah, Me.nudAnakLakiLakiDariSaudaraLakiLakiSeayah, DiagramLineType.StraightLeftToTop, False)


        'Nenek dan kakek dari ayah.

        DrawHierarchyLine(g, Me.lbKakekDariAyah, Me.nudSaudaraLakiLakiAyahYangSeayahSeibu, DiagramLineType.StraightBottomToTop, False)
        DrawHierarchyLine(g, Me.lbNenekDariAyah, Me.nudSaudaraLakiLakiAyahYangSeayahSeibu, DiagramLineType.StraightBottomToTop, False)

        DrawHierarchyLine(g, Me.lbKakekDariAyah, Me.nudSaudaraLakiLakiAyahYangSeayah, DiagramLineType.StraightBottomToLeft, False)

        'Nenek dari ibu.

        DrawHierarchyLine(g, Me.lbNenekDariIbu, Me.nudKerabatIbuYangLain, DiagramLineType.StraightBottomToTop, False)
        DrawHierarchyLine(g, Me.lbKakekDariIbu, Me.nudKerabatIbuYangLain, DiagramLineType.StraightBottomToTop, False)

        'Ayah dan ibu.

        DrawHierarchyLine(g, Me.lbKakekDariAyah, Me.nudAyah, DiagramLineType.DiagonalInMiddle, True)
        DrawHierarchyLine(g, Me.lbNenekDariAyah, Me.nudAyah, DiagramLineType.DiagonalInMiddle, True)

        DrawHierarchyLine(g, Me.lbKakekDariIbu, Me.nudIbu, DiagramLineType.StraightLeftToTop, True)
        DrawHierarchyLine(g, Me.lbNenekDariIbu, Me.nudIbu, DiagramLineType.DiagonalInMiddle, True)

        'Kakek - nenek pewaris.

        DrawArrowLine(g, Me.nudKakekDariAyah, Me.cbKakekDariAyahDiatasnya, DiagramLineType.Normal, True)
        DrawArrowLine(g, Me.nudNenekDariAyah, Me.cbNenekDariAyahDiatasnya, DiagramLineType.Normal, True)

        DrawArrowLine(g, Me.nudKakekDariIbu, Me.cbKakekDariIbuDiatasnya, DiagramLineType.Normal, True)
        DrawArrowLine(g, Me.nudNenekDariIbu, Me.cbNenekDariIbuDiatasnya, DiagramLineType.Normal, True)

        'Cucu 5 (Cicit) dari cucu laki-laki dari anak laki-laki dan seterusnya ke bawah.
        DrawArrowLine(g, Me.lbCucuLakiLakiDariAnakLakiLaki, Me.nudCicitdanDibawahnya, DiagramLineType.BottomLeftToTop, True)

        'Anak-anak.

        DrawHierarchyLine(g, Me.gbPewaris, Me.nudAnakLakiLaki, DiagramLineType.Normal, True)
        DrawHierarchyLine(g, Me.gbPewaris, Me.nudAnakPerempuan, DiagramLineType.Normal, True)
        'Cucu-cucu dari anak.

        DrawHierarchyLine(g, Me.lbAnakLakiLaki, Me.nudCucuPerempuanDariAnakLakiLaki, DiagramLineType.Normal, True)
        DrawHierarchyLine(g, Me.lbAnakLakiLaki, Me.nudCucuLakiLakiDariAnakLakiLaki, DiagramLineType.Normal, True)

        'Suami atau Istri, Ayah - ibu, dan anak - anak jika ada.

        DrawHierarchyLine(g, Me.gbPewaris, Me.gbSuamiAtauIstri, DiagramLineType.Normal, True)
        ' With the defaults, these two use Normal routing and a strong gray line.
        DrawHierarchyLine(g, Me.lbAyah, Me.gbPewaris)
        DrawHierarchyLine(g, Me.lbIbu, Me.gbPewaris)


    End Sub

    ''' <summary>
    ''' Builds the outline that Paint fills; the caller owns the path and disposes it. A plain
    ''' client rectangle is returned for border style None, for a zero curve, and whenever building
    ''' the rounded shape throws.
    ''' </summary>
    Protected Function GetPath() As Drawing2D.GraphicsPath
        Dim grPath As New Drawing2D.GraphicsPath()
        If _BorderStyle = EnumCustomBorderSyle.None Then
            grPath.AddRectangle(Me.ClientRectangle)
            Return grPath
        Else
            Try
                Dim Curve As Integer = 0
                Dim rect As Rectangle = ClientRectangle
                Dim BorderAdjust As Integer = 0
                Select Case _BorderStyle
                    Case EnumCustomBorderSyle.Curve
                        If _BorderWidth > 1 Then
                            ' Insets the outline by half the border width, rounded down:
                            ' BorderWidth 3 gives 1 and 4 gives 2. A width of 1 or less keeps the
                            ' full rectangle.
                            BorderAdjust = DoubleToInt(BorderWidth / 2)
                        End If
                        Curve = adjustedCurve
                    Case EnumCustomBorderSyle.None
                        Curve = adjustedCurve
                End Select

                ' Curve is 0 when CurveMode is None or Curvature is 0. The outline is then the
                ' client rectangle shrunk by BorderAdjust on each side.
                If Curve = 0 Then
                    grPath.AddRectangle(Rectangle.Inflate(rect, 0 - BorderAdjust, 0 - BorderAdjust))
                    Return grPath
                Else
                    ' Corners are added clockwise from the top-right, each as a quarter arc in a
                    ' square of side Curve * 2, and the path joins consecutive arcs with straight
                    ' edges. Example: a 200 x 100 client with Curvature 20 and BorderWidth 3 gives
                    ' BorderAdjust 1, TotalRight 198 and TotalBottom 98, and the top-right arc
                    ' sits in a 40 x 40 square at (158, 1).
                    Dim TotalRight As Integer = rect.Width - 1 - BorderAdjust
                    Dim TotalBottom As Integer = rect.Height - 1 - BorderAdjust
                    Dim CurveAmount As Integer = 1

                    If (_CurveMode And CornerCurveMode.TopRight) <> 0 Then
                        CurveAmount = Curve * 2
                    Else
                        ' A corner left out of CurveMode gets a 1-pixel arc, which shows as a
                        ' square corner.
                        CurveAmount = 1
                    End If
                    grPath.AddArc(TotalRight - CurveAmount, BorderAdjust, CurveAmount, CurveAmount, 270, 90)

                    If (_CurveMode And CornerCurveMode.BottomRight) <> 0 Then
                        CurveAmount = (Curve * 2)
                    Else
                        CurveAmount = 1
                    End If
                    grPath.AddArc(TotalRight - CurveAmount, TotalBottom - CurveAmount, CurveAmount, CurveAmount, 0, 90)

                    If (_CurveMode And CornerCurveMode.BottomLeft) <> 0 Then
                        CurveAmount = (Curve * 2)
                    Else
                        CurveAmount = 1
                    End If
                    grPath.AddArc(BorderAdjust, TotalBottom - CurveAmount, CurveAmount, CurveAmount, 90, 90)

                    If (_CurveMode And CornerCurveMode.TopLeft) <> 0 Then
                        CurveAmount = (Curve * 2)
                    Else
                        CurveAmount = 1
                    End If
                    grPath.AddArc(BorderAdjust, BorderAdjust, CurveAmount, CurveAmount, 180, 90)
                    ' Closing the figure adds the top edge, from the end of the top-left arc back
                    ' to the start of the top-right one.
                    grPath.CloseFigure()
                    Return grPath
                End If
            Catch ex As System.Exception
                grPath.AddRectangle(Me.ClientRectangle)
                Return grPath
            End Try
        End If

    End Function

    Public Enum EnumCustomBorderSyle
        None
        Curve
    End Enum
    ''' <summary>
    ''' With the default None, GetPath returns the plain client rectangle.
    ''' </summary>
    Private _BorderStyle As EnumCustomBorderSyle = EnumCustomBorderSyle.None
    <System.ComponentModel.Category("Appearance"), _
    System.ComponentModel.DefaultValue(GetType(EnumCustomBorderSyle), _
    "None"), _
    System.ComponentModel.Description("The border style used to paint the control.")> _
    Public Property CustomBorderSyle() As EnumCustomBorderSyle
        Get
            Return _BorderStyle
        End Get
        Set(ByVal Value As EnumCustomBorderSyle)
            _BorderStyle = Value
            ' This setter, like the other appearance setters, repaints only in the designer. At
            ' run time a new value shows at the next paint.
            If Me.DesignMode Then
                Me.Invalidate()
            End If
        End Set
    End Property

    Private _BorderColour As Color = System.Drawing.SystemColors.WindowFrame
    <System.ComponentModel.Category("Appearance"), _
    System.ComponentModel.DefaultValue(GetType(Color), _
    "WindowFrame"), _
    System.ComponentModel.Description("The border color used to paint the control.")> _
    Public Property BorderColor() As Color
        Get
            Return _BorderColour
        End Get
        Set(ByVal Value As Color)
            _BorderColour = Value
            If Me.DesignMode Then
                Me.Invalidate()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Requested corner radius. adjustedCurve limits the value that GetPath actually uses.
    ''' </summary>
    Private _Curvature As Integer = 0
    <System.ComponentModel.Category("Appearance"), _
    System.ComponentModel.DefaultValue(GetType(Int32), _
    "0"), _
    System.ComponentModel.Description("The radius of the curve used to paint the corners of the control.")> _
    Public Property Curvature() As Integer
        Get
            Return _Curvature
        End Get
        Set(ByVal Value As Integer)
            _Curvature = Value
            If Me.DesignMode Then
                Me.Invalidate()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Each corner is one bit: TopLeft 1, TopRight 2, BottomLeft 4 and BottomRight 8. The named
    ''' combinations are their sums, and GetPath tests each bit on its own. Example: 10 is
    ''' BottomRight plus TopRight, which rounds only the right side.
    ''' </summary>
    <Flags()> _
    Public Enum CornerCurveMode As Integer
        None = 0
        TopLeft = 1
        TopRight = 2
        TopLeft_TopRight = 3
        BottomLeft = 4
        TopLeft_BottomLeft = 5
        TopRight_BottomLeft = 6
        TopLeft_TopRight_BottomLeft = 7
        BottomRight = 8
        BottomRight_TopLeft = 9
        BottomRight_TopRight = 10
        BottomRight_TopLeft_TopRight = 11
        BottomRight_BottomLeft = 12
        BottomRight_TopLeft_BottomLeft = 13
        BottomRight_TopRight_BottomLeft = 14
        All = 15
    End Enum

    Private _CurveMode As CornerCurveMode = CornerCurveMode.All
    <System.ComponentModel.Category("Appearance"), _
     System.ComponentModel.DefaultValue(GetType(CornerCurveMode), _
     "All"), _
     System.ComponentModel.Description("The style of the curves to be drawn on the control.")> _
    Public Property CurveMode() As CornerCurveMode
        Get
            Return _CurveMode
        End Get
        Set(ByVal Value As CornerCurveMode)
            _CurveMode = Value
            If Me.DesignMode Then
                Me.Invalidate()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns Curvature clamped to half the client width and then to half the client height, or 0
    ''' when no corner is to be curved. Example: on a 200 x 100 client, Curvature 80 passes the
    ''' width test (it is under 100) and is then cut to 50 by the height test.
    ''' </summary>
    Private ReadOnly Property adjustedCurve() As Integer
        Get
            Dim Curve As Integer = 0
            If _CurveMode <> CornerCurveMode.None Then
                If _Curvature > Me.ClientRectangle.Width / 2 Then
                    Dim rect As Rectangle = ClientRectangle
                    Curve = DoubleToInt(rect.Width / 2)
                Else
                    Curve = _Curvature
                End If
                If Curve > Me.ClientRectangle.Height / 2 Then
                    Dim rect As Rectangle = ClientRectangle
                    Curve = DoubleToInt(rect.Height / 2)
                End If
            End If
            Return Curve
        End Get
    End Property

    ''' <summary>
    ''' Rounds down to an Integer by passing the value through its string form and Decimal, so 3.5
    ''' gives 3 and -2.5 gives -3. ToString and Decimal.Parse both use the current culture, so the
    ''' decimal separator matches on both sides of the round trip.
    ''' </summary>
    Public Shared Function DoubleToInt(ByVal value As Double) As Integer
        Return System.Decimal.ToInt32(System.Decimal.Floor(System.Decimal.Parse(value.ToString())))
    End Function

    <System.ComponentModel.Category("Appearance"), _
    System.ComponentModel.DefaultValue(GetType(Int32), _
    "1"), _
    System.ComponentModel.Description("The width of the border used to paint the control.")> _
    Public Property BorderWidth() As Integer
        Get
            Return _BorderWidth
        End Get
        Set(ByVal Value As Integer)
            _BorderWidth = Value
            If Me.DesignMode Then
                Me.Invalidate()
            End If
        End Set
    End Property
    ''' <summary>
    ''' Read by GetPath, which insets the outline by half this value.
    ''' </summary>
    Private _BorderWidth As Integer = 1
    Private _BackColor As Color = System.Drawing.SystemColors.Control
    Public Overrides Property BackColor() As Color
        Get
            Return _BackColor
        End Get
        Set(ByVal Value As Color)
            ' Setting BackColor also overwrites both gradient colours, so the gradient modes paint
            ' solid BackColor until BackgroundColor1 or BackgroundColor2 is set again. To keep a
            ' gradient, set those colours after BackColor.
            _BackColor = Value
            _BackgroundColor1 = Value
            _BackgroundColor2 = Value
            If Me.DesignMode Then
                Me.Invalidate()
            End If
        End Set
    End Property
    ''' <summary>
    ''' Gradient start colour, used at the top, left or top-left point chosen in Paint.
    ''' </summary>
    Private _BackgroundColor1 As Color = System.Drawing.SystemColors.Control
    <System.ComponentModel.Category("Appearance"), _
        System.ComponentModel.DefaultValue(GetType(Color), _
        "Control"), _
    System.ComponentModel.Description("The first background color used to paint the control.")> _
    Public Property BackgroundColor1() As Color
        Get
            Return _BackgroundColor1
        End Get
        Set(ByVal Value As Color)
            _BackgroundColor1 = Value
            If Me.DesignMode Then
                Me.Invalidate()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Gradient end colour, used at the opposite point chosen in Paint.
    ''' </summary>
    Private _BackgroundColor2 As Color = System.Drawing.SystemColors.Control
    <System.ComponentModel.Category("Appearance"), _
     System.ComponentModel.DefaultValue(GetType(Color), _
     "Control"), _
    System.ComponentModel.Description("The second background color used to paint the control.")> _
    Public Property BackgroundColor2() As Color
        Get
            Return _BackgroundColor2
        End Get
        Set(ByVal Value As Color)
            _BackgroundColor2 = Value
            If Me.DesignMode Then
                Me.Invalidate()
            End If
        End Set
    End Property

    Public Enum EnumGradientMode
        None
        LinearHorisontal
        LinearVertical
        LinearDiagonal
    End Enum
    Private _GradientMode As EnumGradientMode = EnumGradientMode.LinearHorisontal
    <System.ComponentModel.Category("Appearance"), _
    System.ComponentModel.DefaultValue(GetType(EnumGradientMode), _
    "LinearHorisontal"), _
     System.ComponentModel.Description("The gradient mode used to paint the control.")> _
    Public Property GradientMode() As EnumGradientMode
        Get
            Return _GradientMode
        End Get
        Set(ByVal Value As EnumGradientMode)
            _GradientMode = Value
            If Me.DesignMode Then
                Me.Invalidate()
            End If
        End Set
    End Property



    ''' <summary>
    ''' Routing styles read only by the Select Case in DrawHierarchyLine and DrawArrowLine.
    ''' DrawArrowLine draws something for Normal and BottomLeftToTop only.
    ''' </summary>
    Private Enum DiagramLineType
        BottomLeftToTopDiagonalInMiddle
        BottomLeftToTop
        DiagonalInMiddle
        Normal
        RightToTop
        StraightBottomToLeft
        StraightBottomToTop
        StraightLeftToTop
    End Enum

    Private heightDifferentControlTolerantion As Single = 30 'Toleransi perbedaan tinggi control, menghitung pada setengah ukuran tinggi.

    ''' <summary>
    ''' Membentuk garis antara dua buah control.
    ''' </summary>
    ''' <param name="g">Graphic variable</param>
    ''' <param name="control1">Control pertama</param>
    ''' <param name="control2">Control kedua</param>
    ''' <remarks></remarks>
    Private Sub DrawHierarchyLine(ByVal g As Graphics, ByVal control1 As Control, ByVal control2 As Control, Optional ByVal LineType As DiagramLineType = DiagramLineType.Normal, Optional ByVal IsStrongRelation As Boolean = True)
        ' IsStrongRelation chooses gray for strong links and light green for the others. The pen
        ' is disposed once the lines are drawn.
        Dim HL As Pen
        If IsStrongRelation Then
            HL = New Pen(Color.Gray, 1)
        Else
            HL = New Pen(Color.LightGreen, 1)
        End If

        Select Case LineType
            'From Bottom Left of control 1 to the top of control 2. Assume both control has different vertical position (top to bottom).
            Case DiagramLineType.Normal
                ' Vertical centres within 30 pixels of each other count as one row and get a
                ' single line between the facing sides. Example: centres at y 40 and y 60 differ
                ' by 20, so when control2 lies further right the line runs from control1's right
                ' edge to control2's left edge.
                If Math.Abs((control1.Top + control1.Bottom) / 2 - (control2.Top + control2.Bottom) / 2) <= heightDifferentControlTolerantion Then
                    If control2.Left - control1.Left >= 0 Then
                        g.DrawLine(HL, control1.Right, (control1.Top + control1.Bottom) \ 2, control2.Left, (control2.Top + control2.Bottom) \ 2)
                    Else
                        g.DrawLine(HL, control1.Left, (control1.Top + control1.Bottom) \ 2, control2.Right, (control2.Top + control2.Bottom) \ 2)
                    End If

                Else
                    ' Otherwise the route is a three-step elbow: a 10-pixel stub out of control1,
                    ' a horizontal run at that height to control2's centre, then a vertical
                    ' segment to control2's top. Example: control1 spanning y 10 to 30 above
                    ' control2 puts the run at y 40. When control1 sits lower, the stub rises from
                    ' its top instead, and the last step still ends at control2's top edge.
                    If control1.Top <= control2.Top Then
                        'Langkah 1:
                        g.DrawLine(HL, (control1.Left + control1.Right) \ 2, control1.Bottom, (control1.Left + control1.Right) \ 2, control1.Bottom + 10)
                        'Langkah 2:
                        g.DrawLine(HL, (control1.Left + control1.Right) \ 2, control1.Bottom + 10, (control2.Left + control2.Right) \ 2, control1.Bottom + 10)
                        'Langkah 3:
                        g.DrawLine(HL, (control2.Left + control2.Right) \ 2, control1.Bottom + 10, (control2.Left + control2.Right) \ 2, control2.Top)
                    Else
                        'Langkah 1:
                        g.DrawLine(HL, (control1.Left + control1.Right) \ 2, control1.Top, (control1.Left + control1.Right) \ 2, control1.Top - 10)
                        'Langkah 2:
                        g.DrawLine(HL, (control1.Left + control1.Right) \ 2, control1.Top - 10, (control2.Left + control2.Right) \ 2, control1.Top - 10)
                        'Langkah 3:
                        g.DrawLine(HL, (control2.Left + control2.Right) \ 2, control1.Top - 10, (control2.Left + control2.Right) \ 2, control2.Top)
                    End If
                End If

            Case DiagramLineType.StraightBottomToTop
                ' One straight segment from the bottom centre of control1 to the top centre of
                ' control2.
                g.DrawLine(HL, (control1.Left + control1.Right) \ 2, control1.Bottom, (control2.Left + control2.Right) \ 2, control2.Top)

            Case DiagramLineType.StraightBottomToLeft
                ' Ends at the vertical middle of control2's left edge.
                g.DrawLine(HL, (control1.Left + control1.Right) \ 2, control1.Bottom, control2.Left, control2.Top + (control2.Height) \ 2)

            Case DiagramLineType.StraightLeftToTop
                ' Both ends use control2's horizontal centre, which gives a vertical line from the
                ' level of control1's bottom down to control2's top. Control1's x position plays
                ' no part.
                g.DrawLine(HL, (control2.Left + control2.Right) \ 2, control1.Bottom, (control2.Left + control2.Right) \ 2, control2.Top)

            Case DiagramLineType.DiagonalInMiddle
                ' Two 10-pixel stubs, one down from control1 and one up from control2, joined by a
                ' diagonal between their ends.
                g.DrawLine(HL, (control1.Left + control1.Right) \ 2, control1.Bottom, (control1.Left + control1.Right) \ 2, control1.Bottom + 10)
                g.DrawLine(HL, (control2.Left + control2.Right) \ 2, control2.Top, (control2.Left + control2.Right) \ 2, control2.Top - 10)
                g.DrawLine(HL, (control1.Left + control1.Right) \ 2, control1.Bottom + 10, (control2.Left + control2.Right) \ 2, control2.Top - 10)

            Case DiagramLineType.RightToTop
                ' Like DiagonalInMiddle, except the first stub leaves control1 sideways, going 10
                ' pixels out from the middle of its right edge.
                g.DrawLine(HL, control1.Right, (control1.Top + control1.Height \ 2), control1.Right + 10, (control1.Top + control1.Height \ 2))
                g.DrawLine(HL, (control2.Left + control2.Right) \ 2, control2.Top, (control2.Left + control2.Right) \ 2, control2.Top - 10)
                g.DrawLine(HL, control1.Right + 10, (control1.Top + control1.Height \ 2), (control2.Left + control2.Right) \ 2, control2.Top - 10)

            Case DiagramLineType.BottomLeftToTopDiagonalInMiddle
                ' The offset on control1's side is half of nudSuamiAtauIstri's width, whatever
                ' controls are passed in.
                g.DrawLine(HL, (control2.Left + control2.Right) \ 2, control1.Bottom, control1.Left + nudSuamiAtauIstri.Width \ 2, control1.Bottom + 10)
                g.DrawLine(HL, (control2.Left + control2.Right) \ 2, control1.Bottom + 10, (control2.Left + control2.Right) \ 2, control1.Bottom + 10)
                g.DrawLine(HL, (control2.Left + control2.Right) \ 2, control2.Top, (control2.Left + control2.Right) \ 2, control1.Bottom + 10)
        End Select
        HL.Dispose()
    End Sub

    ''' <summary>
    ''' Membentuk garis anak panah antara dua buah control.
    ''' </summary>
    ''' <param name="g">Graphic variable</param>
    ''' <param name="control1">Control pertama</param>
    ''' <param name="control2">Control kedua</param>
    ''' <remarks></remarks>
    Private Sub DrawArrowLine(ByVal g As Graphics, ByVal control1 As Control, ByVal control2 As Control, Optional ByVal LineType As DiagramLineType = DiagramLineType.Normal, Optional ByVal IsStrongRelation As Boolean = True)
        Dim HL As Pen = Nothing

        If IsStrongRelation Then
            HL = New Pen(Color.Gray, 1)
        Else
            HL = New Pen(Color.Silver, 1)
        End If
        ' The arrowhead is drawn at the end point, which lies on control2 in both cases below.
        HL.EndCap = Drawing2D.LineCap.ArrowAnchor

        Select Case LineType
            Case DiagramLineType.Normal
                ' Direction depends only on the tops, and equal tops count as control2 being
                ' below.
                If control2.Top < control1.Top Then
                    g.DrawLine(HL, (control1.Left + control1.Right) \ 2, control1.Top, (control2.Left + control2.Right) \ 2, control2.Bottom)
                Else
                    g.DrawLine(HL, (control1.Left + control1.Right) \ 2, control1.Bottom, (control2.Left + control2.Right) \ 2, control2.Top)
                End If

            Case DiagramLineType.BottomLeftToTop
                ' A vertical arrow at control1.Left plus half the spouse box's width, running from
                ' control1's bottom to control2's top. It stays straight even when the two
                ' controls are not centred over each other.
                g.DrawLine(HL, control1.Left + nudSuamiAtauIstri.Width \ 2, control1.Bottom, control1.Left + nudSuamiAtauIstri.Width \ 2, control2.Top)

        End Select
        HL.Dispose()
    End Sub

#Region "Event procedure dan property procedure save value."

    ''' <summary>
    ''' Stores each input's heir ID in its Tag. The same numbers key the rows that SetNudValue reads
    ''' and are the IDs reported to Acceptor2. No control holds 7: the spouse box carries 6 and
    ''' reports 7 in its place when the wife radio is chosen.
    ''' </summary>
    Private Sub SetNudTag()
        cbKakekDariIbuDiatasnya.Tag = -3
        nudKakekDariIbu.Tag = -2
        lbPewaris.Tag = -1
        nudAnakLakiLaki.Tag = 1
        nudAnakPerempuan.Tag = 2
        nudCucuLakiLakiDariAnakLakiLaki.Tag = 3
        nudCucuPerempuanDariAnakLakiLaki.Tag = 4
        nudCicitdanDibawahnya.Tag = 5
        nudSuamiAtauIstri.Tag = 6
        nudAyah.Tag = 8
        nudIbu.Tag = 9
        nudKakekDariAyah.Tag = 10
        nudNenekDariAyah.Tag = 11
        nudNenekDariIbu.Tag = 12
        cbKakekDariAyahDiatasnya.Tag = 13
        cbNenekDariAyahDiatasnya.Tag = 14
        cbNenekDariIbuDiatasnya.Tag = 15

        nudSaudaraLakiLakiSeayahSeibu.Tag = 16
        nudSaudaraPerempuanSeayahSeibu.Tag = 17
        nudSaudaraLakiLakiSeayah.Tag = 18
        nudSaudaraPerempuanSeayah.Tag = 19
        nudSaudaraLakiLakiAtauPerempuanSeibu.Tag = 20
        nudAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu.Tag = 21
        nudAnakLakiLakiDariSaudaraLakiLakiSeayah.Tag = 22
        nudSaudaraLakiLakiAyahYangSeayahSeibu.Tag = 23
        nudSaudaraLakiLakiAyahYangSeayah.Tag = 24
        nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu.Tag = 25
        nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah.Tag = 26
        nudMutiqMutiqah.Tag = 27
        nudKerabatIbuYangLain.Tag = 28
    End Sub

    ''' <summary>
    ''' Set the value of all NUD based on record from the spesified sub case.
    ''' </summary>
    ''' <param name="SubCaseID">This Sub Case ID value.</param>
    ''' <remarks></remarks>
    Public Sub SetNudValue(ByVal SubCaseID As Integer)
        ' Loads the rows of this sub case as a table from heir ID to amount. Hashtable.Item
        ' returns Nothing for an ID missing from it, and VB converts that to 0 when it is assigned
        ' to a count, so an absent heir shows 0.
        Dim HT As Hashtable = GetNudValues("SELECT HeirsID,Amount FROM SubCaseDetail WHERE SubCaseID = " & SubCaseID)

        nudKakekDariIbu.Value = HT.Item(-3)
        nudKakekDariIbu.Value = HT.Item(-2)
        ' Each assignment that changes a count fires nud_ValueChanged, so loading a sub case
        ' reports every changed value to Acceptor2.
        nudAnakLakiLaki.Value = HT.Item(1)
        nudAnakPerempuan.Value = HT.Item(2)
        nudCucuLakiLakiDariAnakLakiLaki.Value = HT.Item(3)
        nudCucuPerempuanDariAnakLakiLaki.Value = HT.Item(4)
        nudCicitdanDibawahnya.Value = HT.Item(5)

        'Set value for gbSuamiAtauIstri
        nudSuamiAtauIstri.Value = CDec(0)
        ' The count is zeroed and the wife radio chosen by default. A row 6 then switches to
        ' husband, and row 7 is read last, so when both exist the wife's count wins. Each radio
        ' change sets the cap (1 or 4) before the count is assigned, so the stored count must fit
        ' it. Example: a table holding only {7: 3} leaves the wife chosen with 3.
        rbIstri.Checked = True
        If HT.ContainsKey(6) Then
            rbSuami.Checked = True
            nudSuamiAtauIstri.Value = HT.Item(6)
        End If
        If HT.ContainsKey(7) Then
            rbIstri.Checked = True
            nudSuamiAtauIstri.Value = HT.Item(7)
        End If

        nudAyah.Value = HT.Item(8)
        nudIbu.Value = HT.Item(9)

        'Set the value of kakek dari ayah, nenek dari ayah, and nenek cek jika dari ibu.
        nudKakekDariAyah.Value = HT.Item(10)
        nudNenekDariAyah.Value = HT.Item(11)
        nudNenekDariIbu.Value = HT.Item(12)

        ' The presence of the ID alone checks each box and the stored amount is not read, so even
        ' a row with amount 0 checks it.
        If HT.ContainsKey(13) Then
            cbKakekDariAyahDiatasnya.Checked = True
        Else
            cbKakekDariAyahDiatasnya.Checked = False
        End If
        If HT.ContainsKey(14) Then
            cbNenekDariAyahDiatasnya.Checked = True
        Else
            cbNenekDariAyahDiatasnya.Checked = False
        End If
        If HT.ContainsKey(15) Then
            cbNenekDariIbuDiatasnya.Checked = True
        Else
            cbNenekDariIbuDiatasnya.Checked = False
        End If

        nudSaudaraLakiLakiSeayahSeibu.Value = HT.Item(16)
        nudSaudaraPerempuanSeayahSeibu.Value = HT.Item(17)
        nudSaudaraLakiLakiSeayah.Value = HT.Item(18)
        nudSaudaraPerempuanSeayah.Value = HT.Item(19)
        nudSaudaraLakiLakiAtauPerempuanSeibu.Value = HT.Item(20)
        nudAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu.Value = HT.Item(21)
        nudAnakLakiLakiDariSaudaraLakiLakiSeayah.Value = HT.Item(22)
        nudSaudaraLakiLakiAyahYangSeayahSeibu.Value = HT.Item(23)
        nudSaudaraLakiLakiAyahYangSeayah.Value = HT.Item(24)
        nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu.Value = HT.Item(25)
        nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah.Value = HT.Item(26)
        nudMutiqMutiqah.Value = HT.Item(27)
        nudKerabatIbuYangLain.Value = HT.Item(28)
    End Sub

    ''' <summary>
    ''' Get Hash Table value, based on execute column 1 : ID and value from column 2
    ''' </summary>
    ''' <param name="SQLQuery">SQL Query for retrieve hashtable value</param>
    ''' <returns>Hash Table value</returns>
    ''' <remarks></remarks>
    Private Function GetNudValues(ByVal SQLQuery As String) As Hashtable
        Return CCommand.ExecDataReaderHT(0, SQLQuery)
    End Function

    ''' <summary>
    ''' Hooks nud_ValueChanged onto every count box lying directly on this control and onto the
    ''' spouse box inside gbSuamiAtauIstri. The per-control handlers declared with Handles still run
    ''' alongside it. Each call adds the handler again, so it has to run only once per instance, as
    ''' the constructors do.
    ''' </summary>
    Private Sub SetEventForNud()
        Dim nudX As NumericUpDown = Nothing
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is NumericUpDown Then
                nudX = ctrl
                AddHandler nudX.ValueChanged, AddressOf nud_ValueChanged
            End If
            If TypeOf ctrl Is GroupBox Then
                If ctrl.Name = "gbSuamiAtauIstri" Then
                    For Each ctrlgb As Control In ctrl.Controls
                        If TypeOf ctrlgb Is NumericUpDown Then
                            nudX = ctrlgb
                            AddHandler nudX.ValueChanged, AddressOf nud_ValueChanged
                        End If
                    Next
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shared report for all hooked count boxes. The Tag 6 spouse box reports 6 when a husband is
    ''' chosen and 7 when a wife is chosen. Example: with a wife chosen and the count changed to 3,
    ''' the report is (CallerForm, 7, "3").
    ''' </summary>
    Private Sub nud_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If sender.Tag = 6 Then
            If rbSuami.Checked Then
                If Not Acceptor2 Is Nothing Then Acceptor2(CallerForm, sender.Tag, sender.Value)
            Else
                If Not Acceptor2 Is Nothing Then Acceptor2(CallerForm, sender.Tag + 1, sender.Value)
            End If
        Else
            If Not Acceptor2 Is Nothing Then Acceptor2(CallerForm, sender.Tag, sender.Value)
        End If
    End Sub
#End Region

#Region "User Control Event Procedure"
    'Untuk set semua nilai nud menjadi 0 atau 1 atau secara acak.
    ''' <summary>
    ''' Set all NUD value to zero, one, or random
    ''' </summary>
    ''' <param name="Value"></param>
    ''' <remarks></remarks>
    Private Sub SetAllNudValues(ByVal Value As Integer)
        ' With 0 or 1, every count box on this control gets that value and the three ancestor
        ' checkboxes follow it. With -1, each box gets a random count. The spouse box is handled
        ' after the loop because it sits inside gbSuamiAtauIstri, out of the loop's reach.
        Dim nudX As NumericUpDown = Nothing
        Dim Random As New Random()
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is NumericUpDown Then
                nudX = CType(ctrl, NumericUpDown)
                If Not Value = -1 Then
                    nudX.Value = Value
                Else
                    ' Random.Next(0, 2) yields 0 or 1, read as False or True, so each level halves
                    ' the odds. A box becomes 0 with chance 1/2 and 1 with 1/4; it gets a value
                    ' from Minimum up to 5 with 1/8, up to 10 with 1/16 and up to 20 with 1/16,
                    ' never above its Maximum.
                    If Random.Next(0, 2) Then
                        If Random.Next(0, 2) Then
                            If Random.Next(0, 2) Then
                                If Random.Next(0, 2) Then
                                    If nudX.Maximum > 20 Then
                                        ' Next excludes its upper bound, hence 21 to allow at most
                                        ' 20, and Maximum + 1 to allow at most Maximum.
                                        nudX.Value = Random.Next(nudX.Minimum, 21)
                                    Else
                                        nudX.Value = Random.Next(nudX.Minimum, nudX.Maximum + 1)
                                    End If
                                Else
                                    If nudX.Maximum > 10 Then
                                        nudX.Value = Random.Next(nudX.Minimum, 11)
                                    Else
                                        nudX.Value = Random.Next(nudX.Minimum, nudX.Maximum + 1)
                                    End If
                                End If
                            Else
                                If nudX.Maximum > 5 Then
                                    nudX.Value = Random.Next(nudX.Minimum, 6)
                                Else
                                    nudX.Value = Random.Next(nudX.Minimum, nudX.Maximum + 1)
                                End If
                            End If
                        Else
                            nudX.Value = 1
                        End If
                    Else
                        nudX.Value = 0
                    End If
                End If
            End If
        Next
        If Not Value = -1 Then
            ' For fixed values, the spouse box takes the same count without changing the radio,
            ' and any non-zero value checks all three ancestor checkboxes.
            nudSuamiAtauIstri.Value = Value
            If Not Value = 0 Then
                cbKakekDariAyahDiatasnya.Checked = True
                cbNenekDariAyahDiatasnya.Checked = True
                cbNenekDariIbuDiatasnya.Checked = True
            Else
                cbKakekDariAyahDiatasnya.Checked = False
                cbNenekDariAyahDiatasnya.Checked = False
                cbNenekDariIbuDiatasnya.Checked = False
            End If
        Else
            If Random.Next(0, 2) Then
                rbSuami.Checked = True
            Else
                rbIstri.Checked = True
            End If
            ' Maximum follows the chosen radio through its CheckedChanged handler, so the random
            ' count stays within the chosen spouse's limit.
            nudSuamiAtauIstri.Value = Random.Next(nudSuamiAtauIstri.Minimum, nudSuamiAtauIstri.Maximum + 1)
            If rbSuami.Checked Then
                ' Reported explicitly as 6 for husband or 7 for wife. This comes on top of any
                ' report from nud_ValueChanged when the count changed.
                If Not Acceptor2 Is Nothing Then Acceptor2(CallerForm, nudSuamiAtauIstri.Tag, nudSuamiAtauIstri.Value)
            Else
                If Not Acceptor2 Is Nothing Then Acceptor2(CallerForm, nudSuamiAtauIstri.Tag + 1, nudSuamiAtauIstri.Value)
            End If
            ' Next(0, 2) converted to Boolean gives each checkbox an even chance. Each change is
            ' reported by that box's CheckedChanged handler.
            cbKakekDariAyahDiatasnya.Checked = Random.Next(0, 2)
            cbNenekDariAyahDiatasnya.Checked = Random.Next(0, 2)
            cbNenekDariIbuDiatasnya.Checked = Random.Next(0, 2)
        End If
    End Sub

    Private Sub btAllToZero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAllToZero.Click
        Me.Enabled = False
        ' Zero clears every count, including the spouse, and unchecks the three ancestor
        ' checkboxes.
        SetAllNudValues(0)
        Me.Enabled = True
    End Sub

    Private Sub btAllToOne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAllToOne.Click
        Me.Enabled = False
        ' Because the fixed value is non-zero, a count of 1 also checks the three ancestor
        ' checkboxes.
        SetAllNudValues(1)
        Me.Enabled = True
    End Sub

    Private Sub btRandom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRandom.Click
        Me.Enabled = False
        ' -1 selects the random mode of SetAllNudValues, which also picks husband or wife at
        ' random.
        SetAllNudValues(-1)
        Me.Enabled = True
    End Sub

    Private Sub btToolTipKakekDariAyahDiatasnya_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btToolTipKakekDariAyahDiatasnya.Click
        ' Opens a non-modal help window for the parent form with this item's text. AcceptSub1 is
        ' handed over as its callback, so if the window calls it, the form it passes becomes
        ' CallerForm.
        Dim FrmToolTip As New FormToolTip(Me.ParentForm, AddressOf AcceptSub1)
        FrmToolTip.SET_DATA("Cek jika ada ayah dari kakek dari ayah (kakek buyut), ayah dari kakek buyut, atau seterusnya ke atas, asalkan masih dalam satu garis keturunan laki-laki (Jika Kakek dari ayah tidak ada)")
        FrmToolTip.Show()
    End Sub

    Private Sub btToolTipNenekDariAyahDiatasnya_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btToolTipNenekDariAyahDiatasnya.Click
        Dim FrmToolTip As New FormToolTip(Me.ParentForm, AddressOf AcceptSub1)
        FrmToolTip.SET_DATA("Cek jika ada ibu dari nenek dari ayah (nenek buyut), ibu dari nenek buyut, atau seterusnya ke atas, asalkan masih satu garis keturunan laki-laki saja (tidak diselingi perempuan) atau perempuan saja (tidak diselingi laki-laki) (Jika nenek dari ayah tidak ada)")
        FrmToolTip.Show()
    End Sub

    Private Sub btToolTipKakekDariIbuDiatasnya_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btToolTipKakekDariIbuDiatasnya.Click
        Dim FrmToolTip As New FormToolTip(Me.ParentForm, AddressOf AcceptSub1)
        ' Help text only: the matching checkbox reports nothing, because its CheckedChanged
        ' handler is empty.
        FrmToolTip.SET_DATA("Di-disable/Tidak digunakan, karena kakek dari ibu atau yang diatasnya tidak mendapatkan hak bagian waris")
        FrmToolTip.Show()
    End Sub

    Private Sub btToolTipNenekDariIbuDiatasnya_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btToolTipNenekDariIbuDiatasnya.Click
        Dim FrmToolTip As New FormToolTip(Me.ParentForm, AddressOf AcceptSub1)
        FrmToolTip.SET_DATA("Cek jika ada ibu dari nenek dari ibu (nenek buyut), ibu dari nenek buyut, atau seterusnya ke atas, asalkan masih dalam satu garis keturunan ibu (Jika nenek dari ibu tidak ada)")
        FrmToolTip.Show()
    End Sub

    Private Sub btToolTipCucuLakiLakiDariAnakLakiLakiKeBawah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btToolTipCucuLakiLakiDariAnakLakiLakiKeBawah.Click
        Dim FrmToolTip As New FormToolTip(Me.ParentForm, AddressOf AcceptSub1)
        FrmToolTip.SET_DATA("Cek jika ada anak dari cucu laki-laki dari anak laki-laki (cicit), atau seterusnya ke bawah, asalkan masih dalam satu garis keturunan laki-laki (Jika cucu laki-laki dari anak laki-laki tidak ada)")
        FrmToolTip.Show()
    End Sub

    Private Sub btToolTipMutiMutiqah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btToolTipMutiMutiqah.Click
        Dim FrmToolTip As New FormToolTip(Me.ParentForm, AddressOf AcceptSub1)
        FrmToolTip.SET_DATA("Pria / Wanita yang memerdekakan budak atau sebaliknya budak yang dimerdekakan")
        FrmToolTip.Show()
    End Sub

    ''' <summary>
    ''' Husband chosen: at most one. Lowering Maximum to 1 first pulls a larger count down to 1,
    ''' which nud_ValueChanged reports as 6; the explicit report then sends 6 with the current
    ''' count.
    ''' </summary>
    Private Sub rbSuami_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSuami.CheckedChanged
        If rbSuami.Checked Then
            nudSuamiAtauIstri.Maximum = CDec(1)
            If Not Acceptor2 Is Nothing Then Acceptor2(CallerForm, nudSuamiAtauIstri.Tag, nudSuamiAtauIstri.Value)
        End If
    End Sub

    ''' <summary>
    ''' Wife chosen: up to four, and the current count is reported under ID 7. The radio being
    ''' unchecked also raises CheckedChanged, but its If skips the work, so the pair produces only
    ''' one report per switch.
    ''' </summary>
    Private Sub rbIstri_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbIstri.CheckedChanged
        If rbIstri.Checked Then
            nudSuamiAtauIstri.Maximum = CDec(4)
            If Not Acceptor2 Is Nothing Then Acceptor2(CallerForm, nudSuamiAtauIstri.Tag + 1, nudSuamiAtauIstri.Value)

        End If
    End Sub


#End Region

#Region "Event only, no code found."

    Private Sub nudKakekDariAyah_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles nudKakekDariAyah.MouseUp
        ' The tooltip text is rebuilt on every mouse-up from the current Maximum, so it shows the
        ' cap set by SetMaxValueForNud.
        ToolTip1.SetToolTip(nudKakekDariAyah, "Jumlah kakek dari ayah. Maksimum dibatasi " & nudKakekDariAyah.Maximum & " orang")
    End Sub

    Private Sub nudKakekDariAyah_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nudKakekDariAyah.ValueChanged

    End Sub

    Private Sub nudNenekDariAyah_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles nudNenekDariAyah.MouseUp
        ToolTip1.SetToolTip(nudNenekDariAyah, "Jumlah nenek dari ayah. Maksimum dibatasi " & nudNenekDariAyah.Maximum & " orang")
    End Sub

    Private Sub nudNenekDariAyah_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nudNenekDariAyah.ValueChanged

    End Sub

    Private Sub nudAyah_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles nudAyah.MouseUp
        ToolTip1.SetToolTip(nudAyah, "Jumlah ayah. Maksimum dibatasi " & nudAyah.Maximum & " orang")
    End Sub

    Private Sub nudAyah_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nudAyah.ValueChanged

    End Sub

    Private Sub nudIbu_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles nudIbu.MouseUp
        ToolTip1.SetToolTip(nudIbu, "Jumlah ibu. Maksimum dibatasi " & nudIbu.Maximum & " orang")
    End Sub

    Private Sub nudIbu_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nudIbu.ValueChanged

    End Sub

    Private Sub nudSuamiAtauIstri_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles nudSuamiAtauIstri.MouseUp
        ' Names husband or wife according to the radio, and reads the Maximum (1 or 4) at that
        ' moment.
        If rbSuami.Checked Then
            ToolTip1.SetToolTip(nudSuamiAtauIstri, "Jumlah suami. Maksimum dibatasi " & nudSuamiAtauIstri.Maximum & " orang")
        Else
            ToolTip1.SetToolTip(nudSuamiAtauIstri, "Jumlah istri. Maksimum dibatasi " & nudSuamiAtauIstri.Maximum & " orang")
        End If
    End Sub

    Private Sub nudSuamiAtauIstri_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nudSuamiAtauIstri.ValueChanged

    End Sub

    Private Sub nudNenekDariIbu_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles nudNenekDariIbu.MouseUp
        ToolTip1.SetToolTip(nudNenekDariIbu, "Jumlah nenek dari ibu. Maksimum dibatasi " & nudNenekDariIbu.Maximum & " orang")
    End Sub

    Private Sub nudNenekDariIbu_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nudNenekDariIbu.ValueChanged

    End Sub

    Private Sub nudKakekDariIbu_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nudKakekDariIbu.ValueChanged

    End Sub
#End Region

#Region "Show tooltip and base on the control value."

    Private Sub btAllToZero_MouseHover(sender As Object, e As System.EventArgs) Handles btAllToZero.MouseHover
        ToolTip1.SetToolTip(btAllToZero, "Membuat semua input jumlah ahli waris menjadi 0 (Nol)")
    End Sub

    Private Sub btAllToOne_MouseHover(sender As Object, e As System.EventArgs) Handles btAllToOne.MouseHover
        ToolTip1.SetToolTip(btAllToOne, "Membuat semua input jumlah ahli waris menjadi 1 (Satu)")
    End Sub

    Private Sub btRandom_MouseHover(sender As Object, e As System.EventArgs) Handles btRandom.MouseHover
        ToolTip1.SetToolTip(btRandom, "Membuat semua input jumlah ahli waris otomatis secara acak")
    End Sub

    Private Sub btToolTipKakekDariAyahDiatasnya_MouseHover(sender As Object, e As System.EventArgs) Handles btToolTipKakekDariAyahDiatasnya.MouseHover
        ToolTip1.SetToolTip(CType(sender, Control), "Klik tombol ini untuk melihat bantuan keterangan mengenai hal disampingnya")
    End Sub

    Private Sub btToolTipNenekDariAyahDiatasnya_MouseHover(sender As Object, e As System.EventArgs) Handles btToolTipNenekDariAyahDiatasnya.MouseHover
        ToolTip1.SetToolTip(CType(sender, Control), "Klik tombol ini untuk melihat bantuan keterangan mengenai hal disampingnya")
    End Sub

    Private Sub btToolTipKakekDariIbuDiatasnya_MouseHover(sender As Object, e As System.EventArgs) Handles btToolTipKakekDariIbuDiatasnya.MouseHover
        ToolTip1.SetToolTip(CType(sender, Control), "Klik tombol ini untuk melihat bantuan keterangan mengenai hal disampingnya")
    End Sub

    Private Sub btToolTipNenekDariIbuDiatasnya_MouseHover(sender As Object, e As System.EventArgs) Handles btToolTipNenekDariIbuDiatasnya.MouseHover
        ToolTip1.SetToolTip(CType(sender, Control), "Klik tombol ini untuk melihat bantuan keterangan mengenai hal disampingnya")
    End Sub

    Private Sub btToolTipCucuLakiLakiDariAnakLakiLakiKeBawah_MouseHover(sender As Object, e As System.EventArgs) Handles btToolTipCucuLakiLakiDariAnakLakiLakiKeBawah.MouseHover
        ToolTip1.SetToolTip(CType(sender, Control), "Klik tombol ini untuk melihat bantuan keterangan mengenai hal disampingnya")
    End Sub

    Private Sub btToolTipMutiMutiqah_MouseHover(sender As Object, e As System.EventArgs) Handles btToolTipMutiMutiqah.MouseHover
        ToolTip1.SetToolTip(CType(sender, Control), "Klik tombol ini untuk melihat bantuan keterangan mengenai hal disampingnya")
    End Sub

    ''' <summary>
    ''' Reports the box's Tag, 13, with "1" when checked and "0" when cleared. SetValueForNud,
    ''' SetNudValue and SetAllNudValues trigger it too whenever they change the box.
    ''' </summary>
    Private Sub cbKakekDariAyahDiatasnya_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbKakekDariAyahDiatasnya.CheckedChanged
        If cbKakekDariAyahDiatasnya.Checked Then
            If Not Acceptor2 Is Nothing Then Acceptor2(CallerForm, sender.Tag, CStr(1))
        Else
            If Not Acceptor2 Is Nothing Then Acceptor2(CallerForm, sender.Tag, CStr(0))
        End If
    End Sub

    Private Sub cbKakekDariAyahDiatasnya_MouseHover(sender As Object, e As System.EventArgs) Handles cbKakekDariAyahDiatasnya.MouseHover
        ToolTip1.SetToolTip(cbKakekDariAyahDiatasnya, "Cek jika terdapat kakek dari ayah keatas dari nasab laki-laki")
    End Sub

    ''' <summary>
    ''' Same report as the paternal grandfather box, under ID 14.
    ''' </summary>
    Private Sub cbNenekDariAyahDiatasnya_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbNenekDariAyahDiatasnya.CheckedChanged
        If cbNenekDariAyahDiatasnya.Checked Then
            If Not Acceptor2 Is Nothing Then Acceptor2(CallerForm, sender.Tag, CStr(1))
        Else
            If Not Acceptor2 Is Nothing Then Acceptor2(CallerForm, sender.Tag, CStr(0))
        End If
    End Sub

    Private Sub cbNenekDariAyahDiatasnya_MouseHover(sender As Object, e As System.EventArgs) Handles cbNenekDariAyahDiatasnya.MouseHover
        ToolTip1.SetToolTip(cbNenekDariAyahDiatasnya, "Cek jika terdapat nenek dari ayah keatas dari nasab perempuan")
    End Sub

    Private Sub cbKakekDariIbuDiatasnya_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbKakekDariIbuDiatasnya.CheckedChanged

    End Sub

    Private Sub cbKakekDariIbuDiatasnya_MouseHover(sender As Object, e As System.EventArgs) Handles cbKakekDariIbuDiatasnya.MouseHover

    End Sub

    ''' <summary>
    ''' Same report under ID 15.
    ''' </summary>
    Private Sub cbNenekDariIbuDiatasnya_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbNenekDariIbuDiatasnya.CheckedChanged
        If cbNenekDariIbuDiatasnya.Checked Then
            If Not Acceptor2 Is Nothing Then Acceptor2(CallerForm, sender.Tag, CStr(1))
        Else
            If Not Acceptor2 Is Nothing Then Acceptor2(CallerForm, sender.Tag, CStr(0))
        End If
    End Sub

    Private Sub cbNenekDariIbuDiatasnya_MouseHover(sender As Object, e As System.EventArgs) Handles cbNenekDariIbuDiatasnya.MouseHover
        ToolTip1.SetToolTip(cbNenekDariIbuDiatasnya, "Cek jika terdapat nenek dari ibu keatas dari nasab perempuan")
    End Sub

    Private Sub rbSuami_MouseHover(sender As Object, e As System.EventArgs) Handles rbSuami.MouseHover
        ' Both radios show the same hint text.
        ToolTip1.SetToolTip(CType(sender, Control), "Pilih suami jika pewaris adalah perempuan. Dan sebaliknya pilih istri jika pewaris adalah laki-laki")
    End Sub

    Private Sub rbIstri_MouseHover(sender As Object, e As System.EventArgs) Handles rbIstri.MouseHover
        ToolTip1.SetToolTip(CType(sender, Control), "Pilih suami jika pewaris adalah perempuan. Dan sebaliknya pilih istri jika pewaris adalah laki-laki")
    End Sub

    Private Sub lbPewaris_Click(sender As System.Object, e As System.EventArgs) Handles lbPewaris.Click

    End Sub

    Private Sub lbPewaris_MouseHover(sender As Object, e As System.EventArgs) Handles lbPewaris.MouseHover
        ToolTip1.SetToolTip(CType(sender, Control), "Muwarris. Orang yang meninggal dunia dan meninggalkan sejumlah harta waris. Orang yang harta warisnya akan dibagikan ke ahli warisnya")
    End Sub

#End Region


End Class
