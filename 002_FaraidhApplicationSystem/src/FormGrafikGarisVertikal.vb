Public Class FormGrafikGarisVertikal
  Dim RandomBrush As New ArrayList
  Dim PanjangJudulSumbuX As Long = 0
  Dim PanjangJudulSumbuY As Long = 0
  Dim MaksData As Long = 0
  Dim JumlahTotalData As Long = 0
  Dim MaksScroll As Single = 0
  Dim MinScroll As Single = 0
  Dim ScrollValue As Single = 0
  Dim MaksValue As Long = 0
  Dim FirstFormLoad As Boolean = True
  Dim dtGrafik As New DataTable
  Dim OK_SCROLL As Boolean = False

  Dim ChildForm As Form
  Dim CallerForm As Form

  Dim CurrentPage As Integer = 0
  Dim PageCount As Integer = 0
  Dim PageWidth As Single = 0
  Dim PageHeight As Single = 0
  Dim GrafikPrint As Graphics = Nothing

  ''' <summary>
  ''' Disables the caller so it cannot be used while this chart is open. FormClosing is the only
  ''' place that enables it again.
  ''' </summary>
  Public Sub New(ByVal WhosCall As Form)
    MyBase.New()
    InitializeComponent()

    CallerForm = WhosCall
    CallerForm.Enabled = False
  End Sub

  Private Sub FormGrafikGarisVertikal_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    If Not PrintPreviewDialog1 Is Nothing Then PrintPreviewDialog1.Activate()
    If Not ChildForm Is Nothing Then
      ChildForm.Activate()
      ChildForm.BringToFront()
    End If
  End Sub

  Private Sub FormGrafikGarisVertikal_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    ' The chart is drawn once more, and its Graphics from CreateGraphics disposed, as on every
    ' draw.
    GAMBARGRAFIK(True)
    If Not CallerForm Is Nothing Then
      CallerForm.Enabled = True
      CallerForm.BringToFront()
    End If
  End Sub

  Private Sub FormGrafikGarisVertikal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
  End Sub

  ''' <summary>
  ''' Column 0 holds the row label and column 1 a numeric value. JumlahTotalData and MaksData start
  ''' again from 0 on each call, so with only negative values MaksData stays 0.
  ''' </summary>
  Public Sub DATAKIRIMAN(ByVal dtx As DataTable, ByVal judulx As String, ByVal judulsumbux As String, ByVal judulsumbuy As String)
    TxtJudul1.Text = judulx
    dtGrafik = dtx.Copy
    MaksValue = NilaiMaks(dtx, 1)
    JumlahTotalData = 0
    MaksData = 0
    PanjangJudulSumbuY = 0

    For data As Integer = 0 To dtx.Rows.Count - 1
      JumlahTotalData += dtx.Rows(data)(1)
      If MaksData < dtx.Rows(data)(1) Then
        MaksData = dtx.Rows(data)(1)
      End If
      ' Gives the longest label length in characters, which sets how far right the vertical axis
      ' sits.
      If PanjangJudulSumbuY < dtx.Rows(data)(0).ToString.Length Then
        PanjangJudulSumbuY = dtx.Rows(data)(0).ToString.Length
      End If
    Next
    PanjangJudulSumbuX = judulsumbux.Length

    LOAD_COLOR_BRUSH()
  End Sub

  Private Function TESTDATA() As DataTable
    Dim dt As New DataTable
    dt.Columns.Add("Nama")
    dt.Columns.Add("Value")

    Dim dr As DataRow = Nothing
    dr = dt.NewRow
    dr(0) = "Test 1"
    dr(1) = 235
    dt.Rows.Add(dr)

    dr = dt.NewRow
    dr(0) = "Test 2"
    dr(1) = 200
    dt.Rows.Add(dr)

    dr = dt.NewRow
    dr(0) = "Test 3"
    dr(1) = 345
    dt.Rows.Add(dr)

    dr = dt.NewRow
    dr(0) = "Test 4"
    dr(1) = 100
    dt.Rows.Add(dr)

    dr = dt.NewRow
    dr(0) = "Test 5"
    dr(1) = 10
    dt.Rows.Add(dr)

    For data As Integer = 0 To dt.Rows.Count - 1
      JumlahTotalData += dt.Rows(data)(1)
      If MaksData < dt.Rows(data)(1) Then
        MaksData = dt.Rows(data)(1)
      End If
      If PanjangJudulSumbuY < dt.Rows(data)(0).ToString.Length Then
        PanjangJudulSumbuY = dt.Rows(data)(0).ToString.Length
      End If
    Next

    Return dt
  End Function

  ''' <summary>
  ''' Random.Next(0, 132) returns 0 to 131, so BRUSH_COLOR() needs at least 132 entries. Brushes are
  ''' appended to RandomBrush, so callers clear it first, as REFRESH_GRAFIK does.
  ''' </summary>
  Private Function LOAD_COLOR_BRUSH() As ArrayList
    Dim RandomCari As New Random
    Dim RandomNumber As New ArrayList
    For data As Integer = 0 To dtGrafik.Rows.Count - 1
      'Membuat angka acak untuk memilih brush
      RandomNumber.Add(RandomCari.Next(0, 132))

      'Auto REDUCING Random Number
      For data_baru As Integer = 0 To RandomNumber.Count - 1
        ' Past 132 rows every index is taken, so the duplicate check is skipped.
        If RandomNumber.Count <= 132 Then
          If RandomNumber(data) = RandomNumber(data_baru) Then
            If Not data = data_baru Then
              RandomNumber.Item(data) = RandomCari.Next(0, 132)
            End If
          End If
        Else
          Exit For
        End If
      Next
      RandomBrush.Add(BRUSH_COLOR()(RandomNumber(data)))
    Next
    Return Me.RandomBrush
  End Function

  ''' <summary>
  ''' Draws straight onto pnTengah through CreateGraphics, so nothing survives a repaint. That is
  ''' why scrolling, the preview dialog and the colour dialog all call this again.
  ''' </summary>
  Private Sub GAMBARGRAFIK(Optional ByVal ClearForm As Boolean = True)
    ' Refresh repaints the plain background first, clearing the previous drawing before the new
    ' one.
    pnTengah.Refresh()

    'TARGET---
    Dim NILAI_TERBESAR As Long = 0

    ' If no option is checked, NILAI_TERBESAR stays 0 and every value / NILAI_TERBESAR below has
    ' no finite result, so no points are drawn.
    If rbRelatif1.Checked Then
      NILAI_TERBESAR = JumlahTotalData
    ElseIf rbRelatif2.Checked Then
      NILAI_TERBESAR = NilaiIntegerTerdekatAtas(MaksValue)
    ElseIf rbRelatif3.Checked Then
      NILAI_TERBESAR = MaksData
    End If

    'VARIABLE GLOBAL -----------------------------------------------------
    Dim JumlahData As Integer = dtGrafik.Rows.Count
    'POSISI KIRI ATAS
    Dim PosisiAwal_X As Integer = 50  'Pixel
    Dim PosisiAwal_Y As Integer = 100  'Pixel

    'PANJANG DAN LEBAR SUMBU GRAFIK
    Dim PosisiSumbuX_X As Integer = Me.Font.Size * PanjangJudulSumbuY + PosisiAwal_X  'Pixel
    'Jarak antar data pada sumbu Y
    Dim JarakData As Single = 50  'Pixel
    ' One step per row plus one spare. Five rows give 50 * 6 = 300 px.
    Dim PosisiSumbuY_X As Single = JarakData * (JumlahData + 1)  'Pixel
    Dim PosisiSumbuX_Y As Single = 550   'Pixel(ujung paling kanan)

    'Jumlah pembagi sumbu X
    Dim JumlahPembagi As Integer = 10

    ' With a total of 890, each of the 10 ticks adds 89.
    Dim NilaiPembagi As Single = NILAI_TERBESAR / JumlahPembagi
    Dim JarakPembagi As Single = PosisiSumbuX_Y / JumlahPembagi
    ' Adds one tick width, 55 px, so the grid runs one step past the 100% tick (550 + 55 = 605).
    PosisiSumbuX_Y += JarakPembagi


    Dim PanjangBatas As Integer = 10   'Pixel
    Dim JarakJudulSumbuY As Integer = 10   'Pixel
    Dim JarakJudulSumbuX As Integer = 5   'Pixel

    'Font dan alignment untuk judul sumbu Y
    Dim FontJudulSumbuY As New Font("Verdana", 10, FontStyle.Regular)
    Dim AlignJudulSumbuY As New StringFormat
    AlignJudulSumbuY.Alignment = StringAlignment.Far
    AlignJudulSumbuY.LineAlignment = StringAlignment.Center


    'Font dan alignment untuk judul keterangan nilai sumbu X
    Dim FontJudulSumbuX As New Font("Verdana", 10, FontStyle.Regular)
    Dim AlignJudulSumbuX As New StringFormat
    AlignJudulSumbuX.Alignment = StringAlignment.Center
    AlignJudulSumbuX.LineAlignment = StringAlignment.Near


    'Font dan alignment BESAR UNTUK Judul Chart
    Dim FontJudulChart As New Font("Verdana", 12, FontStyle.Bold)
    Dim AlignJudulChart As New StringFormat
    AlignJudulChart.Alignment = StringAlignment.Center


    ' Five rows give 2 * 100 + 300 = 500 px. A panel taller than SC lets the wheel handler scroll.
    pnTengah.Height = 2 * PosisiAwal_Y + PosisiSumbuY_X

    ' Read after the height change so the limit matches the new panel height.
    MaksScroll = SC.VerticalScroll.Maximum - SC.Height
    MinScroll = SC.VerticalScroll.Minimum

    Dim GrafikCreate As Graphics = pnTengah.CreateGraphics


    'Menggambar judul Chart
    GrafikCreate.DrawString(TxtJudul1.Text, FontJudulChart, Brushes.Black, pnTengah.Width / 2, PosisiAwal_Y / 2, AlignJudulChart)

    'MENGGABAR LINE VERTIKAL (SUMBU Y)
    GrafikCreate.DrawLine(Pens.Black, PosisiSumbuX_X, PosisiAwal_Y, PosisiSumbuX_X, PosisiAwal_Y + PosisiSumbuY_X)

    'MENGGAMBAR LINE SUMBU Y
    For data As Integer = 1 To JumlahData
      'MENGGAMBAR SUMBU BATAS DATA (SUMBU Y)
      GrafikCreate.DrawLine(Pens.Black, CInt(PosisiSumbuX_X - PanjangBatas / 2), PosisiAwal_Y + data * JarakData, CInt(PosisiSumbuX_X - PanjangBatas / 2) + PanjangBatas, PosisiAwal_Y + data * JarakData)

      'MENGGAMBAR JUDUL SUMBU BATAS DATA
      GrafikCreate.DrawString(dtGrafik.Rows(JumlahData - data)(0), FontJudulSumbuY, Brushes.Black, PosisiSumbuX_X - JarakJudulSumbuY, PosisiAwal_Y + data * JarakData, AlignJudulSumbuY)
      GrafikCreate.DrawLine(Pens.LightGray, PosisiSumbuX_X, PosisiAwal_Y + data * JarakData, PosisiSumbuX_X + PosisiSumbuX_Y, PosisiAwal_Y + data * JarakData)
    Next

    'MENGGAMBAR LINE HORIZONTAL (SUMBU X)
    GrafikCreate.DrawLine(Pens.Black, PosisiSumbuX_X, PosisiAwal_Y + PosisiSumbuY_X, PosisiSumbuX_X + PosisiSumbuX_Y, PosisiAwal_Y + PosisiSumbuY_X)

    'MENGGAMBAR LINE SUMBU X
    For data As Integer = 1 To JumlahPembagi
      'MENGGAMBAR SUMBU BATAS DATA (SUMBU Y)
      GrafikCreate.DrawLine(Pens.LightGray, PosisiSumbuX_X + data * JarakPembagi, PosisiAwal_Y + PosisiSumbuY_X, PosisiSumbuX_X + data * JarakPembagi, PosisiAwal_Y)

      'MENGGAMBAR JUDUL SUMBU BATAS DATA
      GrafikCreate.DrawString(Decimal.Round((data * NilaiPembagi), 2, MidpointRounding.AwayFromZero) & vbCrLf & "(" & data * 10 & " %)", FontJudulSumbuX, Brushes.Black, PosisiSumbuX_X + data * JarakPembagi, PosisiAwal_Y + PosisiSumbuY_X + JarakJudulSumbuX, AlignJudulSumbuX)
    Next

    ' With no rows, or a scale maximum of 0, there are no points to place.
    If JumlahData = 0 OrElse NILAI_TERBESAR = 0 Then
      If ClearForm Then GrafikCreate.Dispose()
      Exit Sub
    End If

    'Jumlah besar objek titik
    Dim SizeTitik As Integer = 10   'Pixel

    ' A table with no rows makes this Rows(-1), so at least one row is required.
    Dim Titik_X As Single = PosisiSumbuX_X + dtGrafik.Rows(JumlahData - 1)(1) / NILAI_TERBESAR * PosisiSumbuX_Y

    Dim Titik_Y As Single = PosisiAwal_Y + JarakData

    Dim titik_x_prev As Single = 0
    Dim titik_y_prev As Single = 0

    Dim ShowNumbering As Font = New Font("Verdana", 8, FontStyle.Regular)

    For data As Integer = 1 To JumlahData
      ' Subtracting JarakPembagi undoes the extension at 538, so 100% lands on the tenth tick. 345
      ' of 890 gives 0.3876 * 550 ≈ 213 px right of the axis.
      titik_x_prev = PosisiSumbuX_X + dtGrafik.Rows(JumlahData - data)(1) / NILAI_TERBESAR * (PosisiSumbuX_Y - JarakPembagi)

      titik_y_prev = PosisiAwal_Y + data * JarakData

      ' The first point has no predecessor to join.
      If data <> 1 Then
        GrafikCreate.DrawLine(Pens.Blue, Titik_X, Titik_Y, titik_x_prev, titik_y_prev)
      End If

      'MENGGAMBAR TITIK
      GrafikCreate.FillEllipse(Brushes.Brown, New RectangleF(titik_x_prev - SizeTitik / 2, titik_y_prev - SizeTitik / 2, SizeTitik, SizeTitik))

      'MENULISNAN NILAI DATA
      GrafikCreate.DrawString(dtGrafik.Rows(JumlahData - data)(1) & " (" & Decimal.Round(dtGrafik.Rows(JumlahData - data)(1) / NILAI_TERBESAR * 100, 2) & " %)", ShowNumbering, Brushes.Black, titik_x_prev + SizeTitik / 2, titik_y_prev)

      ' The current point becomes the start of the next segment.
      Titik_X = titik_x_prev
      Titik_Y = titik_y_prev
    Next

    If ClearForm Then GrafikCreate.Dispose()
  End Sub

  ''' <summary>
  ''' Repeats the layout of GAMBARGRAFIK. Any layout change must be made in both, or print and
  ''' screen will differ. The title is centred on the page width instead of the panel width.
  ''' </summary>
  Private Sub PRINT_GRAFIK(ByVal e As Printing.PrintPageEventArgs, ByVal PageNumber As Integer)
    ' Kept in a field so PD_EndPrint can reach it.
    GrafikPrint = e.Graphics
    'TARGET---
    Dim NILAI_TERBESAR As Long = 0

    If rbRelatif1.Checked Then
      NILAI_TERBESAR = JumlahTotalData
    ElseIf rbRelatif2.Checked Then
      NILAI_TERBESAR = NilaiIntegerTerdekatAtas(MaksValue)
    ElseIf rbRelatif3.Checked Then
      NILAI_TERBESAR = MaksData
    End If

    'VARIABLE GLOBAL -----------------------------------------------------
    Dim JumlahData As Integer = dtGrafik.Rows.Count
    'POSISI KIRI ATAS
    Dim PosisiAwal_X As Integer = 50  'Pixel
    Dim PosisiAwal_Y As Integer = 100  'Pixel

    'PANJANG DAN LEBAR SUMBU GRAFIK
    Dim PosisiSumbuX_X As Integer = Me.Font.Size * PanjangJudulSumbuY + PosisiAwal_X  'Pixel
    'Jarak antar data pada sumbu Y
    Dim JarakData As Single = 50  'Pixel
    Dim PosisiSumbuY_X As Single = JarakData * (JumlahData + 1)  'Pixel
    Dim PosisiSumbuX_Y As Single = 550   'Pixel(ujung paling kanan)

    'Jumlah pembagi sumbu X
    Dim JumlahPembagi As Integer = 10

    Dim NilaiPembagi As Single = NILAI_TERBESAR / JumlahPembagi
    Dim JarakPembagi As Single = PosisiSumbuX_Y / JumlahPembagi
    PosisiSumbuX_Y += JarakPembagi


    Dim PanjangBatas As Integer = 10   'Pixel
    Dim JarakJudulSumbuY As Integer = 10   'Pixel
    Dim JarakJudulSumbuX As Integer = 5   'Pixel

    'Font dan alignment untuk judul sumbu Y
    Dim FontJudulSumbuY As New Font("Verdana", 10, FontStyle.Regular)
    Dim AlignJudulSumbuY As New StringFormat
    AlignJudulSumbuY.Alignment = StringAlignment.Far
    AlignJudulSumbuY.LineAlignment = StringAlignment.Center


    'Font dan alignment untuk judul keterangan nilai sumbu X
    Dim FontJudulSumbuX As New Font("Verdana", 10, FontStyle.Regular)
    Dim AlignJudulSumbuX As New StringFormat
    AlignJudulSumbuX.Alignment = StringAlignment.Center
    AlignJudulSumbuX.LineAlignment = StringAlignment.Near


    'Font dan alignment BESAR UNTUK Judul Chart
    Dim FontJudulChart As New Font("Verdana", 12, FontStyle.Bold)
    Dim AlignJudulChart As New StringFormat
    AlignJudulChart.Alignment = StringAlignment.Center


    'Menggambar judul Chart
    GrafikPrint.DrawString(TxtJudul1.Text, FontJudulChart, Brushes.Black, e.PageBounds.Width / 2, PosisiAwal_Y / 2, AlignJudulChart)

    'MENGGAMBAR LINE VERTIKAL (SUMBU Y)
    GrafikPrint.DrawLine(Pens.Black, PosisiSumbuX_X, PosisiAwal_Y, PosisiSumbuX_X, PosisiAwal_Y + PosisiSumbuY_X)

    'MENGGAMBAR LINE SUMBU Y
    For data As Integer = 1 To JumlahData
      'MENGGAMBAR SUMBU BATAS DATA (SUMBU Y)
      GrafikPrint.DrawLine(Pens.Black, CInt(PosisiSumbuX_X - PanjangBatas / 2), PosisiAwal_Y + data * JarakData, CInt(PosisiSumbuX_X - PanjangBatas / 2) + PanjangBatas, PosisiAwal_Y + data * JarakData)

      'MENGGAMBAR JUDUL SUMBU BATAS DATA
      GrafikPrint.DrawString(dtGrafik.Rows(JumlahData - data)(0), FontJudulSumbuY, Brushes.Black, PosisiSumbuX_X - JarakJudulSumbuY, PosisiAwal_Y + data * JarakData, AlignJudulSumbuY)
      GrafikPrint.DrawLine(Pens.LightGray, PosisiSumbuX_X, PosisiAwal_Y + data * JarakData, PosisiSumbuX_X + PosisiSumbuX_Y, PosisiAwal_Y + data * JarakData)
    Next

    'MENGGAMBAR LINE HORIZONTAL (SUMBU X)
    GrafikPrint.DrawLine(Pens.Black, PosisiSumbuX_X, PosisiAwal_Y + PosisiSumbuY_X, PosisiSumbuX_X + PosisiSumbuX_Y, PosisiAwal_Y + PosisiSumbuY_X)

    'MENGGAMBAR LINE SUMBU X
    For data As Integer = 1 To JumlahPembagi
      'MENGGAMBAR SUMBU BATAS DATA (SUMBU Y)
      GrafikPrint.DrawLine(Pens.LightGray, PosisiSumbuX_X + data * JarakPembagi, PosisiAwal_Y + PosisiSumbuY_X, PosisiSumbuX_X + data * JarakPembagi, PosisiAwal_Y)

      'MENGGAMBAR JUDUL SUMBU BATAS DATA
      GrafikPrint.DrawString(Decimal.Round((data * NilaiPembagi), 2, MidpointRounding.AwayFromZero) & vbCrLf & "(" & data * 10 & " %)", FontJudulSumbuX, Brushes.Black, PosisiSumbuX_X + data * JarakPembagi, PosisiAwal_Y + PosisiSumbuY_X + JarakJudulSumbuX, AlignJudulSumbuX)
    Next

    ' With no rows, or a scale maximum of 0, there are no points to place.
    If JumlahData = 0 OrElse NILAI_TERBESAR = 0 Then Exit Sub

    'Jumlah besar objek titik
    Dim SizeTitik As Integer = 10   'Pixel

    Dim Titik_X As Single = PosisiSumbuX_X + dtGrafik.Rows(JumlahData - 1)(1) / NILAI_TERBESAR * PosisiSumbuX_Y

    Dim Titik_Y As Single = PosisiAwal_Y + JarakData

    Dim titik_x_prev As Single = 0
    Dim titik_y_prev As Single = 0

    Dim ShowNumbering As Font = New Font("Verdana", 8, FontStyle.Regular)

    For data As Integer = 1 To JumlahData
      titik_x_prev = PosisiSumbuX_X + dtGrafik.Rows(JumlahData - data)(1) / NILAI_TERBESAR * (PosisiSumbuX_Y - JarakPembagi)

      titik_y_prev = PosisiAwal_Y + data * JarakData

      If data <> 1 Then
        GrafikPrint.DrawLine(Pens.Blue, Titik_X, Titik_Y, titik_x_prev, titik_y_prev)
      End If

      'MENGGAMBAR TITIK
      GrafikPrint.FillEllipse(Brushes.Brown, New RectangleF(titik_x_prev - SizeTitik / 2, titik_y_prev - SizeTitik / 2, SizeTitik, SizeTitik))

      'MENULISNAN NILAI DATA
      GrafikPrint.DrawString(dtGrafik.Rows(JumlahData - data)(1) & " (" & Decimal.Round(dtGrafik.Rows(JumlahData - data)(1) / NILAI_TERBESAR * 100, 2) & " %)", ShowNumbering, Brushes.Black, titik_x_prev + SizeTitik / 2, titik_y_prev)

      Titik_X = titik_x_prev
      Titik_Y = titik_y_prev
    Next
  End Sub

  Private Sub PD_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PD.EndPrint
    GrafikPrint.Dispose()
  End Sub

  Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
    ' CurrentPage and PageCount each rise once per page and are never reset, so they stay equal.
    ' HasMorePages is therefore always False, and every print or preview produces one page.
    CurrentPage += 1
    ' PageHeight is taken only on the first page of the first job.
    If CurrentPage = 1 Then
      PageHeight = e.PageBounds.Height()
    End If

    'Print yang akan di kerjakan
    PRINT_GRAFIK(e, CurrentPage)
    PageCount += 1

    If CurrentPage > PageCount Then
      e.HasMorePages = True
    Else
      e.HasMorePages = False
    End If
  End Sub

  Private Sub btPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPrint.Click
    With PrintPreviewDialog1
      ' Set before the document is attached so the preview renders in landscape.
      PD.DefaultPageSettings.Landscape = True
      .Document = PD
      ' Gives the preview the same size and origin as this form.
      .SetBounds(0, 0, Me.Width, Me.Height)
      .ShowDialog()
    End With
  End Sub

  ''' <summary>
  ''' OK_SCROLL is raised only after the first draw. Until then the scroll, title and option
  ''' handlers skip drawing, including the TextChanged fired when DATAKIRIMAN sets the title.
  ''' </summary>
  Public Sub EXEC_GRAFIK()
    GAMBARGRAFIK()
    OK_SCROLL = True
    FirstFormLoad = False
  End Sub

  ''' <summary>
  ''' Closing, moving or resizing the preview over the panel erases the unpersisted drawing, so it
  ''' is redrawn.
  ''' </summary>
  Private Sub PrintPreviewDialog1_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintPreviewDialog1.HandleDestroyed
    GAMBARGRAFIK()
  End Sub

  Private Sub REFRESH_GRAFIK()
    RandomBrush.Clear()
    LOAD_COLOR_BRUSH()
    GAMBARGRAFIK()
  End Sub

  Private Sub btRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRefresh.Click
    REFRESH_GRAFIK()
  End Sub

  Private Sub LLBGColor_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LLBGColor.LinkClicked
    ' Both branches redraw because the colour dialog covered the panel.
    If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
      pnTengah.BackColor = Me.ColorDialog1.Color
      GAMBARGRAFIK()
    Else
      GAMBARGRAFIK()
    End If
  End Sub

  Private Sub FormGrafikGarisVertikal_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseWheel
    ' No scrolling when the whole chart fits inside SC.
    If pnTengah.Height < SC.Height Then Exit Sub
    ' Each wheel notch moves 50 px, one row step, from where the scroll bar is now, which
    ' dragging may have moved.
    Dim GlobalScrollValue As Single = 50
    ScrollValue = SC.VerticalScroll.Value
    If e.Delta < 0 Then    'Pergerakan Kebawah
      ScrollValue += GlobalScrollValue
      ' Keeps ScrollValue between MinScroll and MaksScroll. SC_Scroll is called directly to redraw
      ' after moving, at a limit too.
      If ScrollValue <= MaksScroll Then
        SC.VerticalScroll.Value = ScrollValue
        SC_Scroll(Nothing, Nothing)
      Else
        ScrollValue = MaksScroll
        SC.VerticalScroll.Value = ScrollValue
        SC_Scroll(Nothing, Nothing)
      End If
    ElseIf e.Delta > 0 Then  'Pergerakan keatas
      ScrollValue -= GlobalScrollValue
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
    If OK_SCROLL Then
      GAMBARGRAFIK()
    End If
  End Sub

  Private Sub rbRelatif1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRelatif1.CheckedChanged
    If OK_SCROLL Then
      GAMBARGRAFIK()
    End If
  End Sub

  Private Sub rbRelatif2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRelatif2.CheckedChanged
    If OK_SCROLL Then
      GAMBARGRAFIK()
    End If
  End Sub

  Private Sub rbRelatif3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRelatif3.CheckedChanged
    If OK_SCROLL Then
      GAMBARGRAFIK()
    End If
  End Sub
End Class
