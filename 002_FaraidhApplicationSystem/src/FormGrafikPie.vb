' Shows a two-column DataTable as a pie chart with a legend, drawn straight onto the pnTengah
' panel, and prints the same layout through a print preview. Column 0 gives each slice's label and
' column 1 its numeric value. A caller passes itself to the constructor, which disables it until
' this form closes. It then calls DATAKIRIMAN to copy the data, work out the total and pick one
' brush per row, and then EXEC_GRAFIK to draw and switch on redraws. The panel does not keep the
' drawing, so GAMBARGRAFIK runs again after scrolling, preview moves and resizes, colour changes
' and title edits.
Imports System.Drawing.Printing
Public Class FormGrafikPie
    ''' <summary>
    ''' One brush per data row, in row order. GAMBARGRAFIK and PRINT_GRAFIK use entry ix for row ix,
    ''' so it must hold at least as many entries as dtGrafik has rows.
    ''' </summary>
    Private RandomBrush As New ArrayList
#Region "VAR UNTUK GAMBAR GRAFIK PIE"
    Private PanjangJudulSumbuX As Long = 0
    Private PanjangJudulSumbuY As Long = 0
    Private MaksData As Long = 0
    ''' <summary>
    ''' Sum of column 1 over all rows. Every slice angle and percentage is a row's value divided by
    ''' this.
    ''' </summary>
    Private JumlahTotalData As Long = 0
    ''' <summary>
    ''' Vertical scroll limits of SC, worked out again on each draw and used by the mouse wheel
    ''' handler to clamp the position.
    ''' </summary>
    Private MaksScroll As Single = 0
    Private MinScroll As Single = 0
    Private ScrollValue As Single = 0
    Private MaksValue As Long = 0
    Private FirstFormLoad As Boolean = True
    Private dtGrafik As New DataTable
    ''' <summary>
    ''' Stays False until EXEC_GRAFIK has drawn once, so scroll events and title edits do not redraw
    ''' before that.
    ''' </summary>
    Private OK_SCROLL As Boolean = False
#End Region
#Region "Var to Handle child form"
    Private ChildForm As Form
    Dim CallerForm As Form
#End Region

#Region "Var Pendataan Hasil Hitungan"
#End Region

#Region "INIT/CONSTRUCTOR"
    Sub New(ByVal WhosCall As Form)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        CallerForm = WhosCall
        ' FormClosing enables the caller again, so it stays blocked while this form is open.
        CallerForm.Enabled = False  '--** Tambahan, pengendali agar tidak salah klik tombol lain
    End Sub
#End Region

#Region "SUB FUNGSI"
    ''' <summary>
    ''' When a preview dialog or child form is held, activating this form passes activation on to it
    ''' and brings the child to the front.
    ''' </summary>
    Private Sub FormGrafikPie_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        '--Tambahan
        If Not (PrintPreviewDialog1 Is Nothing) Then PrintPreviewDialog1.Activate()
        If Not (ChildForm Is Nothing) Then
            ChildForm.Activate()
            ChildForm.BringToFront()
        End If
    End Sub


    ''' <summary>
    ''' Draws once more, then enables the caller again and brings it to the front.
    ''' </summary>
    Private Sub FormGrafikPie_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        GAMBARGRAFIK(True)
        If CallerForm IsNot Nothing Then
            CallerForm.Enabled = True
            CallerForm.BringToFront()
        End If
    End Sub

    Private Sub FormGrafikPie_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
    ''' <summary>
    ''' Takes the chart data and titles. It must run before EXEC_GRAFIK, because it fills dtGrafik,
    ''' the total and the brush list that drawing reads. Column 1 must hold values that convert to
    ''' numbers.
    ''' </summary>
    Public Sub DATAKIRIMAN(ByVal dtx As DataTable, ByVal judulx As String, ByVal judulsumbux As String, ByVal judulsumbuy As String)
        '----Tampil----
        TxtJudul1.Text = judulx

        ' A copy, so later edits to the caller's table do not change the chart.
        dtGrafik = dtx.Copy

        MaksValue = CGeneral.NilaiMaks(dtx, 1)

        JumlahTotalData = 0
        MaksData = 0
        PanjangJudulSumbuY = 0
        For ix As Integer = 0 To dtx.Rows.Count - 1
            ' The totals start again from zero on each call. A zero total with rows present has no
            ' slices to draw.
            JumlahTotalData += dtx.Rows(ix)(1)
            If MaksData < dtx.Rows(ix)(1) Then MaksData = dtx.Rows(ix)(1)
            ' Keeps the length of the longest label in column 0, and the length of the X axis
            ' title on the next line.
            If PanjangJudulSumbuY < dtx.Rows(ix)(0).ToString.Length Then PanjangJudulSumbuY = dtx.Rows(ix)(0).ToString.Length
        Next
        PanjangJudulSumbuX = judulsumbux.Length
        ' Appends one brush for each row of the dtGrafik that was just set.
        LOAD_COLOR_BRUSH()

    End Sub
    ''' <summary>
    ''' Builds a fixed five-row sample with values 235, 200, 345, 100 and 10, total 890. It adds
    ''' these into the running totals without zeroing them first.
    ''' </summary>
    Private Function TESTDATA() As DataTable
        Dim dtx As New DataTable
        dtx.Columns.Add("Nama")
        dtx.Columns.Add("Value")
        Dim dr As DataRow = Nothing
        dr = dtx.NewRow
        dr(0) = "Test 1"
        dr(1) = 235
        dtx.Rows.Add(dr)


        dr = dtx.NewRow
        dr(0) = "Test 2"
        dr(1) = 200
        dtx.Rows.Add(dr)

        dr = dtx.NewRow
        dr(0) = "Test 3"
        dr(1) = 345
        dtx.Rows.Add(dr)

        dr = dtx.NewRow
        dr(0) = "Test 4"
        dr(1) = 100
        dtx.Rows.Add(dr)

        dr = dtx.NewRow
        dr(0) = "Test 5"
        dr(1) = 10
        dtx.Rows.Add(dr)
        For ix As Integer = 0 To dtx.Rows.Count - 1
            JumlahTotalData += dtx.Rows(ix)(1)
            If MaksData < dtx.Rows(ix)(1) Then MaksData = dtx.Rows(ix)(1)
            If PanjangJudulSumbuY < dtx.Rows(ix)(0).ToString.Length Then PanjangJudulSumbuY = dtx.Rows(ix)(0).ToString.Length
        Next
        Return dtx
    End Function

    ''' <summary>
    ''' Picks an index from 0 to 131 for each row and appends the matching entry of
    ''' CGeneral.BRUSH_COLOR() to RandomBrush. The list is appended to, not replaced, so
    ''' REFRESH_GRAFIK clears it first.
    ''' </summary>
    Private Function LOAD_COLOR_BRUSH() As ArrayList
        Dim RandomNum As New Random
        Dim DoubleNumber As New ArrayList
        Dim ix, iy As Integer
        For ix = 0 To dtGrafik.Rows.Count - 1
            DoubleNumber.Add(RandomNum.Next(0, 132))
            ' Compares the new index with each one drawn so far. On a match with another row it
            ' draws a new index once, then compares that value with the remaining entries. Past
            ' 132 rows the comparison is skipped.
            For iy = 0 To DoubleNumber.Count - 1
                If DoubleNumber.Count > 132 Then Exit For
                If DoubleNumber(ix) = DoubleNumber(iy) Then
                    If ix <> iy Then
                        DoubleNumber(ix) = RandomNum.Next(0, 132)
                    End If
                End If

            Next
            RandomBrush.Add(CGeneral.BRUSH_COLOR()(DoubleNumber(ix)))
        Next
        Return RandomBrush
    End Function
    Private Sub GAMBARGRAFIK(Optional ByVal ClearForm As Boolean = True)

        ' Refresh repaints the panel first and wipes the previous drawing, because drawing made
        ' through CreateGraphics is not kept by the control.
        pnTengah.Refresh()
        Dim TempatdanUkuranX As Single = 50
        ' The pie's top edge follows SC's width: for a width of 1000, CInt(250) - 150 gives 100.
        Dim TempatdanUkuranY As Single = CInt(SC.Width / 4) - 150
        Dim TempatdanUkuran As New Point(TempatdanUkuranX, TempatdanUkuranY)
        Dim UkuranGrafik As New Size(400, 400)
        Dim LebarRect As Integer = 20
        Dim TinggiRect As Integer = 20
        Dim JarakdariKananX As Integer = 500
        Dim JarakdariatasY As Integer = 100
        Dim JarakdariBawahY As Integer = 50


        Dim fontJudulGrafik As New Font("Verdana", 10, FontStyle.Bold)
        Dim fontJudulSumbu As New Font("Verdana", 8, FontStyle.Bold)
        Dim fontTertera As New Font("Verdana", 8, FontStyle.Bold)

        Dim formatJudulGrafik As New StringFormat
        formatJudulGrafik.Alignment = StringAlignment.Center

        Dim FormatTengahan As New StringFormat
        FormatTengahan.Alignment = StringAlignment.Center


        Dim BatasBawah As Integer = 10
        ' Height the pie needs: with a top of 100 that is 200 + 400 + 10 = 610. The legend needs
        ' 200 plus 70 per row, so 5 rows need 550, and the panel gets the larger value, 610.
        Dim batascekX As Single = (2 * TempatdanUkuranY) + UkuranGrafik.Height + BatasBawah
        Dim batascekY As Single = (2 * JarakdariatasY) + (dtGrafik.Rows.Count * (TinggiRect + JarakdariBawahY))

        '--Menghitung Semua gambar terlihat oleh User
        If batascekX < batascekY Then
            pnTengah.Height = batascekY
        Else
            pnTengah.Height = batascekX
        End If
        '--Hitung Maks Scroll
        MaksScroll = SC.VerticalScroll.Maximum - SC.Height
        MinScroll = SC.VerticalScroll.Minimum
        '--
        Dim CETAK As Graphics = pnTengah.CreateGraphics
        CETAK.DrawString(TxtJudul1.Text, fontJudulGrafik, Brushes.Black, (pnTengah.Width / 2), 50, formatJudulGrafik)

        Dim SudutAwal As Single = 0
        Dim ix As Integer
        For ix = 0 To dtGrafik.Rows.Count - 1
            If JumlahTotalData = 0 Then Exit For
            ' Each sweep is the row's share of 360 rounded to whole degrees, and the next slice
            ' starts where the rounded sweep ends. For the sample total of 890, 235 gives 95, then
            ' 200 gives 81 starting at 95, 345 gives 140, 100 gives 40 and 10 gives 4, summing to
            ' 360.
            CETAK.FillPie(RandomBrush(ix), New Rectangle(TempatdanUkuran, UkuranGrafik), CInt(SudutAwal), CInt((dtGrafik.Rows(ix)(1) / JumlahTotalData) * 360))
            CETAK.DrawEllipse(Pens.Black, New Rectangle(TempatdanUkuran, UkuranGrafik))
            ' Legend squares sit 500 pixels left of the panel's right edge, one every 50 pixels
            ' from y = 100, with the label 10 pixels past the 20-pixel square.
            CETAK.DrawRectangle(Pens.Black, New Rectangle(pnTengah.Width - JarakdariKananX, JarakdariatasY + (ix * JarakdariBawahY), LebarRect, TinggiRect))
            CETAK.FillRectangle(RandomBrush(ix), New RectangleF(pnTengah.Width - JarakdariKananX, JarakdariatasY + (ix * JarakdariBawahY), LebarRect, TinggiRect))
            ' The percentage is rounded to two decimals: 235 of 890 is 26.404... before rounding.
            CETAK.DrawString(dtGrafik.Rows(ix)(0) & " (" & Decimal.Round((dtGrafik.Rows(ix)(1) / JumlahTotalData * 100), 2) & " %) = " & dtGrafik.Rows(ix)(1), fontTertera, Brushes.Black, (pnTengah.Width - JarakdariKananX + LebarRect + 10), JarakdariatasY + (ix * JarakdariBawahY))
            SudutAwal = SudutAwal + CInt((dtGrafik.Rows(ix)(1) / JumlahTotalData) * 360)
        Next
        CETAK.DrawString("Total : " & JumlahTotalData, fontJudulSumbu, Brushes.Black, TempatdanUkuranX + (UkuranGrafik.Width / 2), TempatdanUkuranY + UkuranGrafik.Height + BatasBawah, FormatTengahan)
        ' Only the Graphics depends on ClearForm. The fonts and formats below are disposed on
        ' every call.
        If ClearForm Then CETAK.Dispose()
        fontJudulGrafik.Dispose()
        fontJudulSumbu.Dispose()
        fontTertera.Dispose()
        formatJudulGrafik.Dispose()
        FormatTengahan.Dispose()


    End Sub

    '--GAMBAR GRAFIK
    Private Sub PRINT_GRAFIK(ByVal e As System.Drawing.Printing.PrintPageEventArgs, Optional ByVal ClearForm As Boolean = True)
        ' Draws the same layout onto a printed page with larger fonts. The title is centred on the
        ' page width, but the pie position and the legend column still come from the on-screen
        ' widths of SC and pnTengah.
        Dim TempatdanUkuranX As Single = 50
        Dim TempatdanUkuranY As Single = CInt(SC.Width / 4) - 150
        Dim TempatdanUkuran As New Point(TempatdanUkuranX, TempatdanUkuranY)
        Dim UkuranGrafik As New Size(400, 400)
        Dim BatasBawah As Integer = 10
        Dim LebarRect As Integer = 20
        Dim TinggiRect As Integer = 20
        Dim JarakdariKananX As Integer = 500
        Dim JarakdariatasY As Integer = 100
        Dim JarakdariBawahY As Integer = 50


        Dim fontJudulGrafik As New Font("Verdana", 12, FontStyle.Bold)
        Dim fontJudulSumbu As New Font("Verdana", 10, FontStyle.Bold)
        Dim fontTertera As New Font("Verdana", 10, FontStyle.Bold)

        Dim formatJudulGrafik As New StringFormat
        formatJudulGrafik.Alignment = StringAlignment.Center

        Dim FormatTengahan As New StringFormat
        FormatTengahan.Alignment = StringAlignment.Center

        Dim CETAK As Graphics = e.Graphics
        CETAK.DrawString(TxtJudul1.Text, fontJudulGrafik, Brushes.Black, (e.PageBounds.Width / 2), 50, formatJudulGrafik)

        Dim SudutAwal As Single = 0
        Dim ix As Integer
        For ix = 0 To dtGrafik.Rows.Count - 1
            If JumlahTotalData = 0 Then Exit For
            CETAK.FillPie(RandomBrush(ix), New Rectangle(TempatdanUkuran, UkuranGrafik), CInt(SudutAwal), CInt((dtGrafik.Rows(ix)(1) / JumlahTotalData) * 360))
            CETAK.DrawEllipse(Pens.Black, New Rectangle(TempatdanUkuran, UkuranGrafik))
            CETAK.FillRectangle(RandomBrush(ix), New RectangleF(pnTengah.Width - JarakdariKananX, JarakdariatasY + (ix * JarakdariBawahY), LebarRect, TinggiRect))
            CETAK.DrawRectangle(Pens.Black, New Rectangle(pnTengah.Width - JarakdariKananX, JarakdariatasY + (ix * JarakdariBawahY), LebarRect, TinggiRect))
            CETAK.DrawString(dtGrafik.Rows(ix)(0) & " (" & Decimal.Round((dtGrafik.Rows(ix)(1) / JumlahTotalData * 100), 2) & " %) = " & dtGrafik.Rows(ix)(1), fontTertera, Brushes.Black, (pnTengah.Width - JarakdariKananX + LebarRect + 10), JarakdariatasY + (ix * JarakdariBawahY))
            SudutAwal = SudutAwal + CInt((dtGrafik.Rows(ix)(1) / JumlahTotalData) * 360)
        Next
        CETAK.DrawString("Total : " & JumlahTotalData, fontJudulSumbu, Brushes.Black, TempatdanUkuranX + (UkuranGrafik.Width / 2), TempatdanUkuranY + UkuranGrafik.Height + BatasBawah, FormatTengahan)
        If ClearForm Then CETAK.Dispose()
        fontJudulGrafik.Dispose()
        fontJudulSumbu.Dispose()
        fontTertera.Dispose()
        formatJudulGrafik.Dispose()
        FormatTengahan.Dispose()
    End Sub


    ''' <summary>
    ''' First draw after DATAKIRIMAN. Only after this do scroll events and title edits redraw.
    ''' </summary>
    Public Sub EXEC_GRAFIK()
        GAMBARGRAFIK()
        OK_SCROLL = True
        FirstFormLoad = False
    End Sub
#End Region

    Private Sub btPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPrint.Click
        With PrintPreviewDialog1

            ' Landscape is set on PD each time before the preview opens. The preview then raises
            ' PD.PrintPage, which draws through PRINT_GRAFIK.
            PD.DefaultPageSettings.Landscape = True 'True=Landscape, False=Portrait
            .Document = PD

            ' ---menyamakan ukuran preview window dengan ukuran form
            .SetBounds(0, 0, Me.Width, Me.Height)

            ' ---display the Print Preview window--- 
            .ShowDialog()

        End With

    End Sub

    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        PRINT_GRAFIK(e)

    End Sub

    ''' <summary>
    ''' Drawing made through CreateGraphics is lost where a window covers the panel, so the chart is
    ''' redrawn when the preview closes, moves or resizes.
    ''' </summary>
    Private Sub PrintPreviewDialog1_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintPreviewDialog1.HandleDestroyed
        GAMBARGRAFIK()
    End Sub

    ''' <summary>
    ''' Clears the brushes before loading new ones, so every row gets a fresh random colour on each
    ''' refresh.
    ''' </summary>
    Private Sub REFRESH_GRAFIK()
        RandomBrush.Clear()
        LOAD_COLOR_BRUSH()
        GAMBARGRAFIK()
    End Sub

    Private Sub btRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRefresh.Click
        REFRESH_GRAFIK()
    End Sub

    Private Sub LLBGColor_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LLBGColor.LinkClicked
        ' Redraws whether the dialog returns OK or not, and applies the chosen colour first on OK.
        If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then pnTengah.BackColor = ColorDialog1.Color : GAMBARGRAFIK() Else GAMBARGRAFIK()
    End Sub

    Private Sub FormGrafikPie_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        ' Pixels moved per wheel notch. Example: with MaksScroll 200 and a position of 180, wheel
        ' down gives 230, which is clamped to 200.
        Dim StepScrollData As Single = 50
        ' No scrolling when the whole chart fits inside SC, where the scroll limit is below zero.
        If pnTengah.Height < SC.Height Then Exit Sub
        ' Wheel down gives a negative delta and moves the content further down, from where the
        ' scroll bar is now, which dragging may have moved.
        ScrollValue = SC.VerticalScroll.Value
        If e.Delta < 0 Then
            ScrollValue += StepScrollData
            If ScrollValue <= MaksScroll Then
                ' The handler is called directly so the chart is redrawn at the new offset. At a
                ' limit, the value is clamped to [MinScroll, MaksScroll] and redrawn too.
                SC.VerticalScroll.Value = ScrollValue
                SC_Scroll(Nothing, Nothing)
            Else
                ScrollValue = MaksScroll
                SC.VerticalScroll.Value = ScrollValue
                SC_Scroll(Nothing, Nothing)
            End If
        ElseIf e.Delta > 0 Then
            ScrollValue -= StepScrollData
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

    Private Sub SC_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles SC.Scroll
        ' The mouse wheel handler calls this with Nothing for both arguments, and neither is read.
        If OK_SCROLL Then
            GAMBARGRAFIK()
        End If
    End Sub

    Private Sub PrintPreviewDialog1_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintPreviewDialog1.Move
        GAMBARGRAFIK()
    End Sub

    Private Sub PrintPreviewDialog1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintPreviewDialog1.Resize
        GAMBARGRAFIK()
    End Sub

    Private Sub TxtJudul1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtJudul1.TextChanged
        ' Edits to the title text redraw only after the first chart is drawn.
        If OK_SCROLL Then
            GAMBARGRAFIK()
        End If
    End Sub
End Class
