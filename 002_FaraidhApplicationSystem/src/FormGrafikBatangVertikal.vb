''' <summary>
''' Shows a data table as a chart of horizontal bars, one category per row, on a scrollable panel,
''' and prints the same chart in landscape through a preview dialog. The caller passes itself to the
''' constructor, which disables it. It then hands over the rows and titles with DATAKIRIMAN, which
''' totals the values and measures the labels, and calls EXEC_GRAFIK, which draws once and unlocks
''' redrawing. GAMBARGRAFIK paints straight onto the panel with CreateGraphics, so the activation,
''' scroll, wheel, resize, text, option and preview handlers all paint it again, and most of them
''' wait for OK_SCROLL so nothing is drawn before EXEC_GRAFIK. PRINT_GRAFIK repeats the layout on
''' the printer page, and closing the form re-enables the caller.
''' </summary>
Public Class FormGrafikBatangVertikal
    ''' <summary>
    ''' Character counts of the X axis title and of the longest row label; both shrink the bar area
    ''' or widen the left margin in pixels.
    ''' </summary>
    Dim PanjangJudulSumbuX, PanjangJudulSumbuY As Long
    ''' <summary>
    ''' Largest value and sum of column 1 over all rows, set by DATAKIRIMAN and used as the X scale
    ''' maximum by two of the scale options.
    ''' </summary>
    Dim MaksData, JumlahTotalData As Long
    ''' <summary>
    ''' Scroll limits taken from the scroll container after each draw, plus the wheel position
    ''' worked out from them.
    ''' </summary>
    Dim MaksScroll, MinScroll, ScrollValue As Single
    ''' <summary>
    ''' Filled from CGeneral.NilaiMaks on column 1 and used only by the scale option that passes it
    ''' through NilaiIntegerTerdekatAtas.
    ''' </summary>
    Dim MaksValue As Long

    ''' <summary>
    ''' Stays True until EXEC_GRAFIK, so the transparency option handlers ignore changes made while
    ''' the form is being set up.
    ''' </summary>
    Dim FirstFormLoad As Boolean
    ''' <summary>
    ''' Private copy of the caller's rows that every redraw and print page reads.
    ''' </summary>
    Dim dtGrafik As New DataTable
    ''' <summary>
    ''' Becomes True in EXEC_GRAFIK; until then the redraw handlers do nothing, since the data may
    ''' not have arrived yet.
    ''' </summary>
    Dim OK_SCROLL As Boolean = False

    Dim ChildForm As Form
    ''' <summary>
    ''' The form that opened this one; it is disabled while this form is open and re-enabled when it
    ''' closes.
    ''' </summary>
    Dim CallerForm As Form

    Public Sub New(ByVal WhosCall As Form)
        PanjangJudulSumbuX = 0
        PanjangJudulSumbuY = 0

        MaksData = 0
        JumlahTotalData = 0

        MaksScroll = 0
        MinScroll = 0
        ScrollValue = 0
        MaksValue = 0

        FirstFormLoad = True

        InitializeComponent()

        ' Disabling the caller makes this form behave as a modal window while still being shown
        ' without ShowDialog.
        CallerForm = WhosCall
        CallerForm.Enabled = False
    End Sub

    ''' <summary>
    ''' Whatever was drawn with CreateGraphics is lost when the window is covered, so the chart is
    ''' drawn again whenever the form is activated.
    ''' </summary>
    Private Sub FormGrafikBatangVertikal_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If OK_SCROLL Then
            GAMBARGRAFIK()
        End If
        If PrintPreviewDialog1 IsNot Nothing Then PrintPreviewDialog1.Activate()

        If ChildForm IsNot Nothing Then
            ChildForm.Activate()
            ChildForm.BringToFront()
        End If
    End Sub

    Private Sub FormGrafikBatangVertikal_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Undoes the disabling done in the constructor, so the caller can be used again once this
        ' form is gone.
        If CallerForm IsNot Nothing Then
            CallerForm.Enabled = True
            CallerForm.BringToFront()
        End If
    End Sub


    Private Sub FormGrafikBatangVertikal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' The sum and maxima start again from zero on each call.
    ''' </summary>
    Public Sub DATAKIRIMAN(ByVal dtx As DataTable, ByVal judulx As String, ByVal judulsumbux As String, ByVal judulsumbuy As String)
        TxtJudul1.Text = judulx
        TxtSumbuX.Text = judulsumbux
        TxtSumbuY.Text = judulsumbuy

        ' Copying decouples the chart from later edits to the caller's table, because every redraw
        ' reads this copy.
        dtGrafik = dtx.Copy()

        MaksValue = CGeneral.NilaiMaks(dtx, 1)
        JumlahTotalData = 0
        MaksData = 0
        PanjangJudulSumbuY = 0

        ' Column 0 holds the label and column 1 the numeric value for each bar; a table with no
        ' rows leaves the sum, maximum and label length at zero.
        For i As Integer = 0 To dtx.Rows.Count - 1
            JumlahTotalData += dtx.Rows(i)(1)

            If MaksData < dtx.Rows(i)(1) Then
                MaksData = dtx.Rows(i)(1)
            End If

            ' The longest label sets the left margin at 8 px per character, e.g. a 12-character
            ' label gives a 96 px margin.
            If PanjangJudulSumbuY < dtx.Rows(i)(0).ToString().Length Then
                PanjangJudulSumbuY = dtx.Rows(i)(0).ToString().Length
            End If

        Next

        PanjangJudulSumbuX = judulsumbux.Length

        ' When data is sent again after EXEC_GRAFIK the chart is redrawn at once; before that,
        ' drawing waits for EXEC_GRAFIK.
        If OK_SCROLL Then
            GAMBARGRAFIK()
        End If
    End Sub

    Private Sub GAMBARGRAFIK()
        ' Refresh repaints the panel's background, wiping the previous CreateGraphics drawing
        ' before the new one is laid over it.
        pnTengah.Refresh()

        Dim JumlahTampilanData As Integer = dtGrafik.Rows.Count

        Dim PanjangMargin As Integer = 3
        Dim TinggiSatuan As Integer = 20
        ' 20 / 2 gives 10, the half-height of a bar, so each bar is 20 px tall within its 50 px
        ' row.
        TinggiSatuan = TinggiSatuan / 2

        Dim TopMarginFirstBar As Single = TinggiSatuan / 2
        Dim RightMarginTeks As Single = 2

        Dim TinggiJudulSumbuX As Integer = 150
        Dim fnt As New Font("Verdana", 10, FontStyle.Bold)

        Dim MarginKiri As Integer = (8 * PanjangJudulSumbuY) + (50 * 0)

        ' Width left for the ten grid steps after the label margin, the X title (10 px per
        ' character at font size 10) and a 100 px reserve. Example: container 800, margin 96,
        ' title of 6 characters: 800 - 96 - 1.5 - 2 - 60 - 100 = 540.5, stored as 540 after
        ' rounding to even.
        Dim LebarBar As Integer = SC.Width - MarginKiri - (PanjangMargin / 2) - RightMarginTeks - (fnt.Size * PanjangJudulSumbuX) - 100
        Dim JumlahJarakSumbuX As Integer = 10
        Dim MaksDatatoSumbuX As Long = 0

        ' The scale maximum is the sum of all values, the rounded-up value from CGeneral, or the
        ' largest value; with no option checked it stays 0 and no bars are drawn.
        If rbRelatif1.Checked Then
            MaksDatatoSumbuX = JumlahTotalData
        ElseIf rbRelatif2.Checked Then
            MaksDatatoSumbuX = CGeneral.NilaiIntegerTerdekatAtas(MaksValue)
        ElseIf rbRelatif3.Checked Then
            MaksDatatoSumbuX = MaksData
        End If


        ' Ten equal steps: with a maximum of 100 each gridline stands for 10, and with a 540 px
        ' bar area each step is 54 px wide.
        Dim AngkaDatatoSumbuX As Double = MaksDatatoSumbuX / JumlahJarakSumbuX
        Dim LebarSatuanSumbuX As Long = LebarBar / JumlahJarakSumbuX
        Dim TinggiSatuanSumbuY As Integer = 50

        Dim TinggiBar As Integer = TinggiSatuanSumbuY * (JumlahTampilanData + 1)
        Dim PosisiXAwalGrafik As Integer = MarginKiri
        ' Y of the X axis: one 50 px row per data row plus one spare, below the 150 px title band.
        ' With 3 rows this is 50 * 4 + 150 = 350, and rows sit at 300, 250 and 200.
        Dim PosisiYAwalGrafik As Integer = TinggiSatuanSumbuY * (JumlahTampilanData + 1) + (50 * 0) + TinggiJudulSumbuX

        ' The panel is sized to the title band above and below the bars (3 rows: 300 + 200 = 500)
        ' so the container can scroll, and the scroll limit is read after this resize.
        pnTengah.Height = (2 * TinggiJudulSumbuX) + TinggiBar
        MaksScroll = SC.VerticalScroll.Maximum - SC.Height
        MinScroll = SC.VerticalScroll.Minimum


        'Gambar Garis Perpotongan X-Y dan Label Angka
        Dim Pen_Default As Pen = Pens.Black
        Dim g As Graphics
        ' Graphics made this way draw directly on the screen and are not kept by the panel, which
        ' is why so many events call this method again.
        g = pnTengah.CreateGraphics()
        Dim sf As New StringFormat

        sf.Alignment = StringAlignment.Center
        fnt.Dispose()
        fnt = New Font("Verdana", 10, FontStyle.Bold)
        ' Chart title, centred over the middle of the bar area a third of the way down the title
        ' band.
        g.DrawString(TxtJudul1.Text, fnt, Brushes.DarkGreen, PosisiXAwalGrafik + (LebarBar / 2), TinggiJudulSumbuX / 3, sf)

        sf.Alignment = StringAlignment.Near
        fnt.Dispose()
        fnt = New Font("Verdana", 8, FontStyle.Bold)
        ' X axis title sits just past the right end of the axis, vertically centred on it.
        g.DrawString(TxtSumbuX.Text, fnt, Brushes.Black, PosisiXAwalGrafik + LebarBar + LebarSatuanSumbuX + 10, TinggiJudulSumbuX + TinggiBar - (fnt.Height / 2), sf)

        sf.Alignment = StringAlignment.Center
        fnt.Dispose()
        fnt = New Font("Verdana", 8, FontStyle.Bold)
        ' Y axis title is centred over the axis line, just above where the axis starts.
        g.DrawString(TxtSumbuY.Text, fnt, Brushes.Black, PosisiXAwalGrafik, TinggiJudulSumbuX - fnt.Height - 3, sf)

        ' Y axis runs from the bottom of the title band down to the X axis.
        g.DrawLine(Pen_Default, PosisiXAwalGrafik, TinggiJudulSumbuX, PosisiXAwalGrafik, PosisiYAwalGrafik)


        Dim i As Integer

        sf.Alignment = StringAlignment.Far
        sf.LineAlignment = StringAlignment.Center


        ' A short tick and a right-aligned label for each row; table row 0 goes nearest the X axis
        ' and later rows go higher up.
        For i = 0 To JumlahTampilanData - 1
            g.DrawLine(Pen_Default, PosisiXAwalGrafik - PanjangMargin, PosisiYAwalGrafik - (TinggiSatuanSumbuY * (i + 1)), PosisiXAwalGrafik + PanjangMargin, PosisiYAwalGrafik - (TinggiSatuanSumbuY * (i + 1)))
            g.DrawString(dtGrafik.Rows(i)(0), Me.Font, Brushes.Black, PosisiXAwalGrafik - PanjangMargin - RightMarginTeks, PosisiYAwalGrafik - (TinggiSatuanSumbuY * (i + 1)), sf)
        Next
        sf.LineAlignment = StringAlignment.Near
        ' The X axis runs one step past the tenth gridline, e.g. 54 * 10 + 54 = 594 px.
        g.DrawLine(Pen_Default, PosisiXAwalGrafik, PosisiYAwalGrafik, PosisiXAwalGrafik + (LebarSatuanSumbuX * JumlahJarakSumbuX) + LebarSatuanSumbuX, PosisiYAwalGrafik)
        sf.Alignment = StringAlignment.Center

        Pen_Default = Pens.LightGray

        ' Ten light gridlines, each labelled with its value and percentage of the scale, e.g. step
        ' 3 of a 100 maximum reads 30 and (30 %).
        For i = 1 To JumlahJarakSumbuX
            g.DrawLine(Pen_Default, PosisiXAwalGrafik + (LebarSatuanSumbuX * i), PosisiYAwalGrafik, PosisiXAwalGrafik + (LebarSatuanSumbuX * i), PosisiYAwalGrafik - TinggiBar)

            'Tempatkan Label Angka Pada Sumbu X
            g.DrawString(AngkaDatatoSumbuX * i & vbNewLine & " (" & Decimal.Round(CDec((i * 100) / JumlahJarakSumbuX), 2, MidpointRounding.AwayFromZero) & " %)", Me.Font, Brushes.Black, PosisiXAwalGrafik + (LebarSatuanSumbuX * i) _
                        , PosisiYAwalGrafik + 3, sf)

        Next
        Pen_Default = Pens.Black
        sf.LineAlignment = StringAlignment.Center
        ' Full length of the ten steps, so a value equal to the scale maximum ends exactly on the
        ' tenth gridline.
        Dim PanjangSatuanSumbuX As Long = LebarSatuanSumbuX * JumlahJarakSumbuX



        For i = 1 To JumlahTampilanData
            ' With a scale maximum of zero, e.g. when every value is zero under "total", the ratio
            ' is not finite and there are no bars to draw.
            If MaksDatatoSumbuX = 0 Then Exit For
            ' Bar length is value / maximum times that length, rounded to whole pixels. Example:
            ' 50 of a 100 total on 540 px gives 270 px.
            Dim LebarKotak As Single = CLng((dtGrafik.Rows(i - 1)(1) / MaksDatatoSumbuX) * PanjangSatuanSumbuX)

            ' Bottom, top and right edges of the bar outline, drawn 10 px either side of the row's
            ' centre line.
            g.DrawLine(Pen_Default, PosisiXAwalGrafik, PosisiYAwalGrafik - (TinggiSatuanSumbuY * i) + TinggiSatuan, PosisiXAwalGrafik + LebarKotak, PosisiYAwalGrafik - (TinggiSatuanSumbuY * i) + TinggiSatuan)
            g.DrawLine(Pen_Default, PosisiXAwalGrafik, PosisiYAwalGrafik - (TinggiSatuanSumbuY * i) - TinggiSatuan, PosisiXAwalGrafik + LebarKotak, PosisiYAwalGrafik - (TinggiSatuanSumbuY * i) - TinggiSatuan)

            g.DrawLine(Pen_Default, PosisiXAwalGrafik + LebarKotak, PosisiYAwalGrafik - (TinggiSatuanSumbuY * i) + TinggiSatuan, PosisiXAwalGrafik + LebarKotak, PosisiYAwalGrafik - (TinggiSatuanSumbuY * i) - TinggiSatuan)

            ' Applied after the outline, so a zero or negative value still gets a fill rectangle
            ' with nonzero width for the gradient brush.
            If LebarKotak <= 0 Then LebarKotak = 1

            Dim rcGrafik As New Rectangle(PosisiXAwalGrafik, PosisiYAwalGrafik - (TinggiSatuanSumbuY * i) - TinggiSatuan, LebarKotak, TinggiSatuan * 2)

            Dim lgBrush As Drawing2D.LinearGradientBrush = Nothing

            ' The transparency options pick the gradient ends; with no option checked the opaque
            ' colours are used.
            If rbTidakTransparan.Checked = True Then
                lgBrush = New Drawing2D.LinearGradientBrush(rcGrafik, Color.SteelBlue, Color.SkyBlue, 0, True)

            ElseIf rbSemiTransparan.Checked = True Then
                lgBrush = New Drawing2D.LinearGradientBrush(rcGrafik, Color.SteelBlue, Color.Transparent, 0, True)

            ElseIf rbFullTransparan.Checked = True Then
                lgBrush = New Drawing2D.LinearGradientBrush(rcGrafik, Color.Transparent, Color.Transparent, 0, True)

            Else
                lgBrush = New Drawing2D.LinearGradientBrush(rcGrafik, Color.SteelBlue, Color.SkyBlue, 0, True)

            End If

            g.FillRectangle(lgBrush, rcGrafik)
            lgBrush.Dispose()

            ' Value and its share of the scale maximum, rounded to two places and centred in the
            ' bar, e.g. "50 (50 %)".
            g.DrawString(dtGrafik.Rows(i - 1)(1) & " (" & Decimal.Round(CDec((dtGrafik.Rows(i - 1)(1) / MaksDatatoSumbuX) * 100), 2) & " %)", Me.Font, Brushes.Maroon, PosisiXAwalGrafik + CLng(LebarKotak / 2), PosisiYAwalGrafik - (TinggiSatuanSumbuY * i), sf)

        Next

        fnt.Dispose()
        sf.Dispose()
        g.Dispose()

    End Sub

    ''' <summary>
    ''' Same layout as GAMBARGRAFIK but drawn on the printer page. It uses the page width, an extra
    ''' 50 px left margin and a title centred on the page. Labels are shifted up by hand because
    ''' vertical centring is not set here.
    ''' </summary>
    Private Sub PRINT_GRAFIK(ByVal e As System.Drawing.Printing.PrintPageEventArgs, Optional ByVal ClearForm As Boolean = True)


        Dim g As Graphics

        g = e.Graphics

        Dim JumlahTampilanData As Integer = dtGrafik.Rows.Count

        Dim PanjangMargin As Integer = 3
        Dim TinggiSatuan As Integer = 20

        TinggiSatuan = TinggiSatuan / 2

        Dim TopMarginFirstBar As Single = TinggiSatuan / 2
        Dim RightMarginTeks As Single = 2

        Dim TinggiJudulSumbuX As Integer = 150
        Dim fnt As New Font("Verdana", 12, FontStyle.Bold)

        ' Unlike the screen layout, this adds a fixed 50 px to the label margin.
        Dim MarginKiri As Integer = (8 * PanjangJudulSumbuY) + 50

        ' Bar area comes from the page width, which PD makes landscape, with title characters
        ' counted at the 12-point font size.
        Dim LebarBar As Integer = e.PageBounds.Width - MarginKiri - (PanjangMargin / 2) - RightMarginTeks - (fnt.Size * PanjangJudulSumbuX) - 100
        Dim JumlahJarakSumbuX As Integer = 10

        Dim MaksDatatoSumbuX As Long = 0

        If rbRelatif1.Checked Then
            MaksDatatoSumbuX = JumlahTotalData
        ElseIf rbRelatif2.Checked Then
            MaksDatatoSumbuX = CGeneral.NilaiIntegerTerdekatAtas(MaksValue)
        ElseIf rbRelatif3.Checked Then
            MaksDatatoSumbuX = MaksData
        End If


        Dim AngkaDatatoSumbuX As Double = MaksDatatoSumbuX / JumlahJarakSumbuX
        Dim LebarSatuanSumbuX As Long = LebarBar / JumlahJarakSumbuX
        Dim TinggiSatuanSumbuY As Integer = 50

        Dim TinggiBar As Integer = TinggiSatuanSumbuY * (JumlahTampilanData + 1)
        Dim PosisiXAwalGrafik As Integer = MarginKiri
        Dim PosisiYAwalGrafik As Integer = TinggiSatuanSumbuY * (JumlahTampilanData + 1) + (50 * 0) + TinggiJudulSumbuX


        'Gambar Garis Perpotongan X-Y dan Label Angka
        Dim Pen_Default As Pen = Pens.Black

        Dim sf As New StringFormat

        sf.Alignment = StringAlignment.Center
        fnt = New Font("Verdana", 10, FontStyle.Bold)
        g.DrawString(TxtJudul1.Text, fnt, Brushes.DarkGreen, e.PageBounds.Width / 2, TinggiJudulSumbuX / 3, sf)

        sf.Alignment = StringAlignment.Near
        fnt = New Font("Verdana", 8, FontStyle.Bold)
        g.DrawString(TxtSumbuX.Text, fnt, Brushes.Black, PosisiXAwalGrafik + LebarBar + LebarSatuanSumbuX + 10, TinggiJudulSumbuX + TinggiBar - (fnt.Height / 2), sf)

        sf.Alignment = StringAlignment.Center
        fnt = New Font("Verdana", 8, FontStyle.Bold)
        g.DrawString(TxtSumbuY.Text, fnt, Brushes.Black, PosisiXAwalGrafik, TinggiJudulSumbuX - fnt.Height - 3, sf)

        g.DrawLine(Pen_Default, PosisiXAwalGrafik, TinggiJudulSumbuX, PosisiXAwalGrafik, PosisiYAwalGrafik)

        Dim i As Integer
        sf.Alignment = StringAlignment.Far

        For i = 0 To JumlahTampilanData - 1
            g.DrawLine(Pen_Default, PosisiXAwalGrafik - PanjangMargin, PosisiYAwalGrafik - (TinggiSatuanSumbuY * (i + 1)), PosisiXAwalGrafik + PanjangMargin, PosisiYAwalGrafik - (TinggiSatuanSumbuY * (i + 1)))
            ' Moved up by TopMarginFirstBar (5 px) because the string format keeps its default top
            ' alignment here.
            g.DrawString(dtGrafik.Rows(i)(0), Me.Font, Brushes.Black, PosisiXAwalGrafik - PanjangMargin - RightMarginTeks, PosisiYAwalGrafik - (TinggiSatuanSumbuY * (i + 1)) - TopMarginFirstBar, sf)

        Next

        g.DrawLine(Pen_Default, PosisiXAwalGrafik, PosisiYAwalGrafik, PosisiXAwalGrafik + (LebarSatuanSumbuX * JumlahJarakSumbuX) + LebarSatuanSumbuX, PosisiYAwalGrafik)
        sf.Alignment = StringAlignment.Center

        Pen_Default = Pens.LightGray

        For i = 1 To JumlahJarakSumbuX
            g.DrawLine(Pen_Default, PosisiXAwalGrafik + (LebarSatuanSumbuX * i), PosisiYAwalGrafik, PosisiXAwalGrafik + (LebarSatuanSumbuX * i), PosisiYAwalGrafik - TinggiBar)

            'Tempatkan Label Angka Pada Sumbu X
            g.DrawString(AngkaDatatoSumbuX * i & vbNewLine & " (" & Decimal.Round(CDec((i * 100) / JumlahJarakSumbuX), 2, MidpointRounding.AwayFromZero) & " %)", Me.Font, Brushes.Black, PosisiXAwalGrafik + (LebarSatuanSumbuX * i) _
                        , PosisiYAwalGrafik + 3, sf)

        Next

        Pen_Default = Pens.Black

        Dim PanjangSatuanSumbuX As Long = LebarSatuanSumbuX * JumlahJarakSumbuX

        For i = 1 To JumlahTampilanData
            ' A zero scale maximum leaves the page with axes and gridlines but no bars, as on
            ' screen.
            If MaksDatatoSumbuX = 0 Then Exit For
            Dim LebarKotak As Single = CLng((dtGrafik.Rows(i - 1)(1) / MaksDatatoSumbuX) * PanjangSatuanSumbuX)

            g.DrawLine(Pen_Default, PosisiXAwalGrafik, PosisiYAwalGrafik - (TinggiSatuanSumbuY * i) + TinggiSatuan, PosisiXAwalGrafik + LebarKotak, PosisiYAwalGrafik - (TinggiSatuanSumbuY * i) + TinggiSatuan)
            g.DrawLine(Pen_Default, PosisiXAwalGrafik, PosisiYAwalGrafik - (TinggiSatuanSumbuY * i) - TinggiSatuan, PosisiXAwalGrafik + LebarKotak, PosisiYAwalGrafik - (TinggiSatuanSumbuY * i) - TinggiSatuan)

            g.DrawLine(Pen_Default, PosisiXAwalGrafik + LebarKotak, PosisiYAwalGrafik - (TinggiSatuanSumbuY * i) + TinggiSatuan, PosisiXAwalGrafik + LebarKotak, PosisiYAwalGrafik - (TinggiSatuanSumbuY * i) - TinggiSatuan)

            If LebarKotak <= 0 Then LebarKotak = 1

            Dim rcGrafik As New Rectangle(PosisiXAwalGrafik, PosisiYAwalGrafik - (TinggiSatuanSumbuY * i) - TinggiSatuan, LebarKotak, TinggiSatuan * 2)


            Dim lgBrush As Drawing2D.LinearGradientBrush = Nothing

            If rbTidakTransparan.Checked = True Then
                lgBrush = New Drawing2D.LinearGradientBrush(rcGrafik, Color.SteelBlue, Color.SkyBlue, 0, True)

            ElseIf rbSemiTransparan.Checked = True Then
                lgBrush = New Drawing2D.LinearGradientBrush(rcGrafik, Color.SteelBlue, Color.Transparent, 0, True)

            ElseIf rbFullTransparan.Checked = True Then
                lgBrush = New Drawing2D.LinearGradientBrush(rcGrafik, Color.Transparent, Color.Transparent, 0, True)

            Else
                lgBrush = New Drawing2D.LinearGradientBrush(rcGrafik, Color.SteelBlue, Color.SkyBlue, 0, True)

            End If

            g.FillRectangle(lgBrush, rcGrafik)

            ' Moved up by half of TinggiSatuan (5 px) for the same reason as the row labels.
            g.DrawString(dtGrafik.Rows(i - 1)(1) & " (" & Decimal.Round(CDec((dtGrafik.Rows(i - 1)(1) / MaksDatatoSumbuX) * 100), 2) & " %)", Me.Font, Brushes.Maroon, PosisiXAwalGrafik + CLng(LebarKotak / 2), PosisiYAwalGrafik - (TinggiSatuanSumbuY * i) - (TinggiSatuan / 2), sf)

        Next

        ' When the flag is True (the default), the page's Graphics object is disposed here after
        ' drawing.
        If ClearForm Then
            g.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' The scrolled panel's earlier drawing does not follow the scroll, so the chart is drawn again
    ''' at the new position.
    ''' </summary>
    Private Sub SC_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles SC.Scroll
        If OK_SCROLL Then
            GAMBARGRAFIK()
        End If

    End Sub

    ''' <summary>
    ''' Moves the chart container's scroll bar when the mouse wheel turns over the form, then
    ''' redraws through SC_Scroll.
    ''' </summary>
    Private Sub FormGrafikBatangVertikal_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        Dim Jumlah_Pergerakan_Scroll As Single

        ' When the whole panel fits inside the container there is nothing to scroll.
        If pnTengah.Height < SC.Height Then Exit Sub

        ' A fixed 50 px per wheel event, whatever the size of the delta, from where the scroll
        ' bar is now, which dragging may have moved.
        Jumlah_Pergerakan_Scroll = 50
        ScrollValue = SC.VerticalScroll.Value

        ' A negative delta means wheel toward the user, which moves the view down the chart; a
        ' positive one moves it up.
        If e.Delta < 0 Then
            ScrollValue += Jumlah_Pergerakan_Scroll
            ' The position is clamped to the range MinScroll to MaksScroll, and redrawn either way.
            If ScrollValue <= MaksScroll Then
                SC.VerticalScroll.Value = ScrollValue
                SC_Scroll(Nothing, Nothing)
            Else
                ScrollValue = MaksScroll
                SC.VerticalScroll.Value = ScrollValue
                SC_Scroll(Nothing, Nothing)
            End If
        ElseIf e.Delta > 0 Then
            ScrollValue -= Jumlah_Pergerakan_Scroll
            If ScrollValue >= MinScroll Then
                SC.VerticalScroll.Value = ScrollValue
                SC_Scroll(Nothing, Nothing)
            Else
                ScrollValue = MinScroll
                SC.VerticalScroll.Value = ScrollValue
                SC_Scroll(Nothing, Nothing)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Must be called after DATAKIRIMAN: it draws the first chart and only then lets the event
    ''' handlers redraw.
    ''' </summary>
    Public Sub EXEC_GRAFIK()

        GAMBARGRAFIK()

        OK_SCROLL = True
        FirstFormLoad = False
    End Sub

    ''' <summary>
    ''' Both the button being cleared and the one being checked raise CheckedChanged; the Checked
    ''' test makes only the newly chosen one redraw.
    ''' </summary>
    Private Sub rbTidakTransparan_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbTidakTransparan.CheckedChanged
        If FirstFormLoad Then Exit Sub

        If rbTidakTransparan.Checked Then
            If OK_SCROLL Then
                GAMBARGRAFIK()
            End If
        End If
    End Sub

    Private Sub rbSemiTransparan_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSemiTransparan.CheckedChanged
        If FirstFormLoad Then Exit Sub

        If rbSemiTransparan.Checked Then
            If OK_SCROLL Then
                GAMBARGRAFIK()
            End If
        End If
    End Sub

    Private Sub rbFullTransparan_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFullTransparan.CheckedChanged
        If FirstFormLoad Then Exit Sub

        If rbFullTransparan.Checked Then
            If OK_SCROLL Then
                GAMBARGRAFIK()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Previews in landscape in a dialog the size of this form; PD's PrintPage handler supplies the
    ''' content.
    ''' </summary>
    Private Sub btPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPrint.Click

        With PrintPreviewDialog1
            PD.DefaultPageSettings.Landscape = True
            .Document = PD
            .SetBounds(0, 0, Me.Width, Me.Height)
            .ShowDialog()
        End With

    End Sub

    ''' <summary>
    ''' Draws the whole chart on a single page, because HasMorePages is left at its default of
    ''' False.
    ''' </summary>
    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        PRINT_GRAFIK(e)

    End Sub

    ''' <summary>
    ''' When the preview dialog closes, moves or resizes it can uncover the panel, so the chart is
    ''' drawn again. These three handlers do not check OK_SCROLL.
    ''' </summary>
    Private Sub PrintPreviewDialog1_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintPreviewDialog1.HandleDestroyed
        GAMBARGRAFIK()
    End Sub

    Private Sub PrintPreviewDialog1_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintPreviewDialog1.Move
        GAMBARGRAFIK()
    End Sub

    Private Sub PrintPreviewDialog1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintPreviewDialog1.Resize
        GAMBARGRAFIK()
    End Sub

    Private Sub TxtJudul1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtJudul1.TextChanged
        If OK_SCROLL Then
            GAMBARGRAFIK()
        End If
    End Sub

    Private Sub TxtSumbuX_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSumbuX.TextChanged
        If OK_SCROLL Then
            ' The X title length feeds the bar width, e.g. going from 6 to 16 characters takes 100
            ' px off the bar area.
            PanjangJudulSumbuX = TxtSumbuX.Text.Length
            GAMBARGRAFIK()
        End If
    End Sub

    Private Sub TxtSumbuY_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSumbuY.TextChanged
        If OK_SCROLL Then
            GAMBARGRAFIK()
        End If
    End Sub

    ''' <summary>
    ''' Each scale option redraws with its own maximum; a switch raises this for both buttons, so
    ''' the chart is drawn twice.
    ''' </summary>
    Private Sub rbRelatif1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbRelatif1.CheckedChanged
        If OK_SCROLL Then
            GAMBARGRAFIK()
        End If
    End Sub

    Private Sub rbRelatif2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbRelatif2.CheckedChanged
        If OK_SCROLL Then
            GAMBARGRAFIK()
        End If
    End Sub


    Private Sub rbRelatif3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbRelatif3.CheckedChanged
        If OK_SCROLL Then
            GAMBARGRAFIK()
        End If
    End Sub

    ''' <summary>
    ''' The bar area depends on the container width, so a resize must redo the layout.
    ''' </summary>
    Private Sub FormGrafikBatangVertikal_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If OK_SCROLL Then
            GAMBARGRAFIK()
        End If
    End Sub

    Private Sub btRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btRefresh.Click
        If OK_SCROLL Then
            GAMBARGRAFIK()
        End If
    End Sub
End Class
