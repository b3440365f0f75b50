Imports System.Data
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.Drawing

Public Class UCGraphicPie

#Region "Deklarasi"

    'ArrayList RandomColor
    Private RandomBrush As New ArrayList
    'Kumpulan angka acak untuk brush color

    Private PanjangJudulSumbuX As Long = 0
    Private PanjangJudulSumbuY As Long = 0
    Private MaksData As Long = 0
    Private JumlahTotalData As Long = 0
    Private MaksScroll As Single = 0
    Private MinScroll As Single = 0
    Private ScrollValue As Single = 0
    Private MaksValue As Long = 0
    Private FirstFormLoad As Boolean = True
    Private dtGrafik As New DataTable


    Private OK_SCROLL As Boolean = False

    'Deklarasi kalau dibuat formx
    Private ChildForm As Form
    Private CallerForm As Form

#End Region


    Public Sub New(ByVal CallerForm As Form)
        InitializeComponent()
        Me.CallerForm = CallerForm
        ' Scrolling and title edits redraw from construction onwards, so the first TextChanged in
        ' DATAKIRIMAN already draws.
        OK_SCROLL = True
    End Sub


#Region "Custom"

    Public Sub DATAKIRIMAN(ByVal dtx As DataTable, ByVal judulx As String, ByVal judulsumbux As String, ByVal judulsumbuy As String)

        'Kirim data dari luar
        TxtJudul1.Text = judulx
        ' Setting the title just above already redraws through TxtJudul1_TextChanged, with the
        ' previous table and brushes. The copy keeps the chart unaffected by later edits to dtx.
        dtGrafik = dtx.Copy
        MaksValue = CGeneral.NilaiMaks(dtx, 1)

        Dim a As Integer = 0
        JumlahTotalData = 0
        MaksData = 0
        PanjangJudulSumbuY = 0
        For a = 0 To dtx.Rows.Count - 1
            ' Column 0 is the label and column 1 the value. The total, the maximum and the
            ' longest label start again from zero on each call.
            JumlahTotalData += dtx.Rows(a).Item(1)

            If MaksData < dtx.Rows(a).Item(1) Then
                MaksData = dtx.Rows(a).Item(1)
            End If

            'Cari text y paling panjang
            If PanjangJudulSumbuY < dtx.Rows(a).Item(0).ToString.Length Then
                PanjangJudulSumbuY = dtx.Rows(a).Item(0).ToString.Length
            End If
        Next
        PanjangJudulSumbuX = judulsumbux.Length
        ' Brushes must exist before drawing, because slice c uses RandomBrush.Item(c).
        LOAD_COLOR_BRUSH()
        GAMBARGRAFIK()
    End Sub

    ''' <summary>
    ''' Builds a five-row sample table (total 890, largest value 345, longest label 6 characters).
    ''' It adds its figures to the same fields that DATAKIRIMAN uses.
    ''' </summary>
    Private Function TESTDATA() As DataTable

        Dim dtx As New DataTable

        dtx.Columns.Add("Nama")
        dtx.Columns.Add("Value")

        Dim baris As Integer
        Dim row As DataRow = Nothing
        
        row = dtx.NewRow()
        row(0) = "Test 1"
        row(1) = 235
        dtx.Rows.Add(row)

        row = dtx.NewRow()
        row(0) = "Test 2"
        row(1) = 200
        dtx.Rows.Add(row)

        row = dtx.NewRow()
        row(0) = "Test 3"
        row(1) = 345
        dtx.Rows.Add(row)

        row = dtx.NewRow()
        row(0) = "Test 4"
        row(1) = 100
        dtx.Rows.Add(row)

        row = dtx.NewRow()
        row(0) = "Test 5"
        row(1) = 10
        dtx.Rows.Add(row)


        baris = 0

        For baris = 0 To dtx.Rows.Count - 1

            JumlahTotalData += dtx.Rows(baris).Item(1)

            If MaksData < dtx.Rows(baris).Item(1) Then
                MaksData = dtx.Rows(baris).Item(1)
            End If

            'Cari text y paling panjang
            If PanjangJudulSumbuY < dtx.Rows(baris).Item(0).ToString.Length Then
                PanjangJudulSumbuY = dtx.Rows(baris).Item(0).ToString.Length
            End If
        Next

        Return dtx

    End Function

    ''' <summary>
    ''' Picks a number from 0 to 131 for each row and appends its brush to RandomBrush without
    ''' clearing it. A repeated number is replaced by one new draw, and that new draw is not checked
    ''' again.
    ''' </summary>
    Private Function LOAD_COLOR_BRUSH() As ArrayList

        'Kategori Brush
        'Selain Brush LightPink
        'Akhir huruf p kategori 124
        'LightSalmon Kategori 127
        'Awalan huruf s,t,u kategori 129
        'Orange kategori 130
        'Maroon kategori 131
        'Akhir Brush --> White, Black Kategori 132

        Dim baris As Integer
        Dim acakan_angka As Integer
        Dim cek_angka As Integer
        Dim acak As New Random
        Dim NomorKategori As New ArrayList

        'Looping sebanyak JumlahData
        For baris = 0 To dtGrafik.Rows.Count - 1
            'Random angka
            acakan_angka = acak.Next(0, 132)

            'Tambahkan angka pada NomorKategori sebelum pengecekan
            NomorKategori.Add(acakan_angka)

            'Cek semua angka dalam arraylist NomorKategori, bandingkan dengan angka Random
            For cek_angka = 0 To NomorKategori.Count - 1
                'Hanya cek ketika belum lebih dari 132
                If NomorKategori.Count <= 132 Then
                    'Jika keategori yang baru terpilih sama dengan kategori yang pernah ada di arraylist brush color
                    If NomorKategori.Item(baris) = NomorKategori.Item(cek_angka) Then
                        'Dan hanya jika posisinya bukan didalam satu baris yang sama (Missal apakah nomor kategori ke 5
                        'sama dengan nomor kategori ke 5 juga) maka posisi ke baris yang sekarang diganti oleh angka Random beru
                        'Sehingga kemungkinan nomor kategori sama bisa dicegah
                        If baris <> cek_angka Then
                            'Jika ada angka Random yang sama, detect pada baris ke dan posisi diulang lagi akan diubah dengan object baru
                            NomorKategori.Item(baris) = acak.Next(0, 132)
                        End If
                    End If
                Else
                    Exit For
                End If
            Next

            'Tambahkan pada arraylist Brush Color
            RandomBrush.Add(CGeneral.BRUSH_COLOR(NomorKategori.Item(baris)))
        Next

        Return RandomBrush

    End Function

    'Menggambar grafik pie pada panel
    Private Sub GAMBARGRAFIK(Optional ByVal ClearForm As Boolean = True)

        ' The drawing comes from CreateGraphics and is not kept by the panel. Refresh clears the
        ' last drawing, and any repaint erases this one, which is why scroll, dialog and preview
        ' events all call this method again.
        pnTengah.Refresh()

        'Mulai gambar
        Dim p As Graphics
        Dim newPos As Point
        Dim recsize As Size

        Dim StartX As Single = 50
        ' Example: with SC 822 wide, CInt(205.5) = 206 and StartY = 56, so the pie box runs from y
        ' 56 to 456.
        Dim StartY As Single = CInt((SC.Width) / 4) - 150
        newPos = New Point(StartX, StartY)

        recsize = New Size(400, 400)
        Dim rectsizeKotak As Integer = 20
        Dim rectsizeBulat As Integer = 20
        Dim JarakPinggir As Integer = 500
        Dim StartYJudulKeterangan As Integer = 100
        Dim JarakAtasJudulKeterangan As Integer = 50

        Dim fnt As New System.Drawing.Font("Verdana", 10, FontStyle.Bold)
        Dim fnt2 As New System.Drawing.Font("Verdana", 8, FontStyle.Bold)
        Dim fnt3 As New System.Drawing.Font("Verdana", 8, FontStyle.Bold)
        Dim formatString As New StringFormat()
        formatString.Alignment = StringAlignment.Center
        Dim formatString2 As New StringFormat()
        formatString2.Alignment = StringAlignment.Center
        Dim Jarak As Integer = 10

        'Tinggi panel yang dgambar (panjang dari y start + y end + lebar lingkaran + jarak keterangan)
        Dim TinggiPanel As Single = (StartY * 2 + recsize.Height + Jarak)
        'Tinggi keterangan pojok kanan
        Dim TingiKeterangan As Single = (StartYJudulKeterangan * 2) + (dtGrafik.Rows.Count * (rectsizeBulat + JarakAtasJudulKeterangan))

        If TinggiPanel < TingiKeterangan Then
            pnTengah.Height = TingiKeterangan
        Else
            pnTengah.Height = TinggiPanel
        End If

        ' This is read after the height change so that mouse-wheel clamping follows the new
        ' content size.
        MaksScroll = SC.VerticalScroll.Maximum - SC.Height
        MinScroll = SC.VerticalScroll.Minimum

        p = pnTengah.CreateGraphics

        'Gambar judul
        p.DrawString(TxtJudul1.Text, fnt, Brushes.Black, CSng(pnTengah.Width / 2), JarakAtasJudulKeterangan, formatString)
        Dim drawAngle As Single = 0
        Dim c As Integer = 0

        'Gambar lingkaran dan keterangannya
        For c = 0 To dtGrafik.Rows.Count - 1
            ' Values that are all zero have no slices to draw.
            If JumlahTotalData = 0 Then Exit For
            'Gambar Pie
            p.FillPie(RandomBrush.Item(c), New Rectangle(newPos, recsize), CInt(drawAngle), CInt((dtGrafik.Rows(c).Item(1) / JumlahTotalData) * 360)) 'brush, rectangle, start angle, sweep angle
            p.DrawEllipse(System.Drawing.Pens.Black, New Rectangle(newPos, recsize))

            'Gambar Kotak Keterangan 
            p.DrawRectangle(System.Drawing.Pens.Black, New Rectangle(pnTengah.Width - JarakPinggir, (StartYJudulKeterangan + (c * JarakAtasJudulKeterangan)), rectsizeKotak, rectsizeBulat))
            'Fill Keterangan pojok
            p.FillRectangle(RandomBrush.Item(c), New RectangleF((pnTengah.Width - JarakPinggir), (StartYJudulKeterangan + (c * JarakAtasJudulKeterangan)), rectsizeKotak, rectsizeBulat))
            'Tulisan keterangan kotak
            p.DrawString(dtGrafik.Rows(c).Item(0) & " (" & Decimal.Round(((dtGrafik.Rows(c).Item(1) / JumlahTotalData) * 100), 2) & " %) = " & dtGrafik.Rows(c).Item(1), fnt2, Brushes.Black, CSng(pnTengah.Width - JarakPinggir + (rectsizeKotak) + (Jarak)), (StartYJudulKeterangan + (c * JarakAtasJudulKeterangan)))

            ' This must use the same rounded expression as the sweep, so each slice starts exactly
            ' where the previous one ended.
            drawAngle += CInt((dtGrafik.Rows(c).Item(1) / JumlahTotalData) * 360)
        Next

        'Total 
        p.DrawString("Total : " & JumlahTotalData, fnt3, Brushes.Black, CSng(StartX + (recsize.Width / 2)), (StartY + recsize.Height + Jarak), formatString2)

        If ClearForm Then
            p.Dispose()
            fnt.Dispose()
            fnt2.Dispose()
            fnt3.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Slice and legend positions come from the on-screen SC and pnTengah sizes, not from the page.
    ''' Only the title is centred on the page width. Fonts are 2 points larger than on screen.
    ''' </summary>
    Private Sub PRINT_GRAFIK(ByVal e As System.Drawing.Printing.PrintPageEventArgs, Optional ByVal ClearForm As Boolean = True)
        Dim p As Graphics = e.Graphics
        Dim newPos As Point
        Dim recsize As Size

        Dim StartX As Single = 50
        Dim StartY As Single = CInt((SC.Width) / 4) - 150
        newPos = New Point(StartX, StartY)

        recsize = New Size(400, 400)
        Dim Jarak As Integer = 10
        Dim rectsizeKotak As Integer = 20
        Dim rectsizeBulat As Integer = 20
        Dim JarakPinggir As Integer = 500
        Dim StartYJudulKeterangan As Integer = 100
        Dim JarakAtasJudulKeterangan As Integer = 50

        Dim fnt As New System.Drawing.Font("Verdana", 12, FontStyle.Bold)
        Dim fnt2 As New System.Drawing.Font("Verdana", 10, FontStyle.Bold)
        Dim fnt3 As New System.Drawing.Font("Verdana", 10, FontStyle.Bold)
        Dim formatString As New StringFormat()
        formatString.Alignment = StringAlignment.Center
        Dim formatString2 As New StringFormat()
        formatString2.Alignment = StringAlignment.Center

        'Gambar judul
        p.DrawString(TxtJudul1.Text, fnt, Brushes.Black, CSng(e.PageBounds.Width / 2), StartYJudulKeterangan / 2, formatString)
        Dim drawAngle As Single = 0
        Dim c As Integer = 0

        'Gambar lingkaran dan keterangannya
        For c = 0 To dtGrafik.Rows.Count - 1
            ' Values that are all zero have no slices to draw.
            If JumlahTotalData = 0 Then Exit For
            'Gambar Pie
            p.FillPie(RandomBrush.Item(c), New Rectangle(newPos, recsize), CInt(drawAngle), CInt((dtGrafik.Rows(c).Item(1) / JumlahTotalData) * 360)) 'brush, rectangle, start angle, sweep angle
            p.DrawEllipse(System.Drawing.Pens.Black, New Rectangle(newPos, recsize))

            'Fill Keterangan pojok
            p.FillRectangle(RandomBrush.Item(c), New RectangleF((pnTengah.Width - JarakPinggir), (StartYJudulKeterangan + (c * JarakAtasJudulKeterangan)), rectsizeKotak, rectsizeBulat))
            'Gambar Kotak Keterangan 
            p.DrawRectangle(System.Drawing.Pens.Black, New Rectangle(pnTengah.Width - JarakPinggir, (StartYJudulKeterangan + (c * JarakAtasJudulKeterangan)), rectsizeKotak, rectsizeBulat))
            'Tulisan keterangan kotak
            p.DrawString(dtGrafik.Rows(c).Item(0) & " (" & Decimal.Round(((dtGrafik.Rows(c).Item(1) / JumlahTotalData) * 100), 2) & " %) = " & dtGrafik.Rows(c).Item(1), fnt2, Brushes.Black, CSng(pnTengah.Width - JarakPinggir + (rectsizeKotak) + (Jarak)), (StartYJudulKeterangan + (c * JarakAtasJudulKeterangan)))

            drawAngle += CInt((dtGrafik.Rows(c).Item(1) / JumlahTotalData) * 360)
        Next

        'Total 
        p.DrawString("Total : " & JumlahTotalData, fnt3, Brushes.Black, CSng(StartX + (recsize.Width / 2)), (StartY + recsize.Height + Jarak), formatString2)

        If ClearForm Then
            p.Dispose()
        End If
    End Sub

    Public Sub EXEC_GRAFIK()
        GAMBARGRAFIK()
        OK_SCROLL = True        'Biar bisa di scroll
        FirstFormLoad = False
    End Sub

    Private Sub REFRESH_GRAFIK()
        ' Clearing first is required because LOAD_COLOR_BRUSH appends.
        RandomBrush.Clear()
        LOAD_COLOR_BRUSH()
        GAMBARGRAFIK()
    End Sub

#End Region


#Region "Print Preview"

    Private Sub btPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPrint.Click
        With PrintPreviewDialog1
            ' Landscape is set before the document is attached, so the preview shows the chart in
            ' landscape.
            PD.DefaultPageSettings.Landscape = True
            .Document = PD
            .SetBounds(0, 0, Me.Width, Me.Height)
            .ShowDialog()
        End With
    End Sub

    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        PRINT_GRAFIK(e)
    End Sub

    ''' <summary>
    ''' The closed preview had covered the panel, and the drawing is not retained.
    ''' </summary>
    Private Sub PrintPreviewDialog1_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintPreviewDialog1.HandleDestroyed
        GAMBARGRAFIK()
    End Sub

#End Region


#Region "Location"

    Public Sub btRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRefresh.Click
        REFRESH_GRAFIK()
    End Sub

#End Region


#Region "Warna"

    Private Sub LLBGColor_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LLBGColor.LinkClicked
        ' Both branches redraw because the colour dialog covered the panel. Changing BackColor
        ' also repaints the panel and erases the chart.
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            pnTengah.BackColor = ColorDialog1.Color
            GAMBARGRAFIK()
        Else
            GAMBARGRAFIK()
        End If
    End Sub



#End Region


#Region "Scroll"

    Private Sub FormGrafikPie_MouseWheel(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        Dim Step_ As Single = 50
        ' No scrolling when the whole chart fits inside SC, where the scroll limit is below zero.
        If pnTengah.Height < SC.Height Then Exit Sub
        ' The wheel moves on from where the scroll bar is now, which dragging may have moved.
        ScrollValue = SC.VerticalScroll.Value
        ' A negative delta scrolls down by 50, and ScrollValue is clamped to
        ' MinScroll..MaksScroll. Setting Value in code, clamped or not, is followed by an explicit
        ' SC_Scroll call so that the chart is drawn again.
        If e.Delta < 0 Then
            ScrollValue += Step_
            If ScrollValue <= MaksScroll Then
                SC.VerticalScroll.Value = ScrollValue
                SC_Scroll(Nothing, Nothing)
            Else
                ScrollValue = MaksScroll
                SC.VerticalScroll.Value = ScrollValue
                SC_Scroll(Nothing, Nothing)
            End If
        ElseIf e.Delta > 0 Then
            ScrollValue -= Step_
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

    Private Sub SC_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles SC.Scroll
        If OK_SCROLL Then
            GAMBARGRAFIK()
        End If
    End Sub

#End Region


#Region "Handle Resize Move PrintPreviewDialog1_"
    ''' <summary>
    ''' Moving or resizing the preview over the panel erases the unretained drawing.
    ''' </summary>
    Private Sub PrintPreviewDialog1_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintPreviewDialog1.Move
        GAMBARGRAFIK()
    End Sub

    Private Sub PrintPreviewDialog1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintPreviewDialog1.Resize
        GAMBARGRAFIK()
    End Sub
#End Region


#Region "Judul TextChanged"
    Private Sub TxtJudul1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtJudul1.TextChanged
        If OK_SCROLL Then
            GAMBARGRAFIK()
        End If
    End Sub


#End Region

    Private Sub SC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SC.Click

    End Sub

End Class
