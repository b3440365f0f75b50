Imports Faraidh_Application_System

''' <summary>
''' 002's jobs, used through FormMain and the forms it opens, as a user would.
''' </summary>
Public Class FasJobTests
    <Fact>
    Public Sub TheTreeAndTheGridStayInStep()
        Dim form = OpenFas()
        Dim tree = FasHelper.Tree(form)
        tree.nudAnakLakiLaki.Value = 3
        Assert.Equal("3", GridCount("Anak laki - laki"))
        UCInputJumlahAhliWaris.DGV1.Rows(1).Cells(1).Value = 2
        Assert.Equal(2D, tree.nudAnakPerempuan.Value)
        tree.btAllToOne.PerformClick()
        Assert.Equal("1", GridCount("Ibu"))
        tree.btAllToZero.PerformClick()
        Assert.Equal("0", GridCount("Anak laki - laki"))
        tree.btRandom.PerformClick()
        Assert.True(tree.nudAyah.Value <= 1)
        tree.rbIstri.Checked = True
        Assert.Equal(4D, tree.nudSuamiAtauIstri.Maximum)
        tree.rbSuami.Checked = True
        Assert.Equal(1D, tree.nudSuamiAtauIstri.Maximum)
        ' A count typed into a spouse's row chooses that spouse; a 0 in the other spouse's row
        ' changes nothing.
        tree.rbIstri.Checked = True
        UCInputJumlahAhliWaris.DGV1.Rows(5).Cells(1).Value = 1
        Assert.True(tree.rbSuami.Checked)
        Assert.Equal("1|0", GridCount("Suami") & "|" & GridCount("Istri"))
        UCInputJumlahAhliWaris.DGV1.Rows(6).Cells(1).Value = 0
        Assert.Equal(1D, tree.nudSuamiAtauIstri.Value)
        UCInputJumlahAhliWaris.DGV1.Rows(6).Cells(1).Value = 3
        Assert.True(tree.rbIstri.Checked)
        Assert.Equal("0|3", GridCount("Suami") & "|" & GridCount("Istri"))
        form.Close()
    End Sub

    ''' <summary>
    ''' Whether the chart form's drawing panel shows a drawing on the screen within five seconds; the
    ''' screen is copied again until it does, as a busy machine can paint late. Only the panel's part
    ''' in view is read, and a little of it is enough: the chart's colours are drawn at random and can
    ''' be the panel's own, while its titles, legend and outlines are not.
    ''' </summary>
    Private Shared Function ShowsADrawing(ByVal chart As Form) As Boolean
        Dim panel = chart.Controls.Find("pnTengah", True)(0)
        Dim deadline = DateTime.Now.AddSeconds(5)
        Do
            For i As Integer = 1 To 10
                Threading.Thread.Sleep(50)
                Application.DoEvents()
            Next
            Dim area = Rectangle.Intersect(panel.RectangleToScreen(panel.ClientRectangle), panel.Parent.RectangleToScreen(panel.Parent.ClientRectangle))
            Using shot As New Bitmap(area.Width, area.Height), g = Graphics.FromImage(shot)
                g.CopyFromScreen(area.Location, Point.Empty, area.Size)
                Dim drawn = 0
                For x As Integer = 0 To area.Width - 1 Step 4
                    For y As Integer = 0 To area.Height - 1 Step 4
                        If shot.GetPixel(x, y).ToArgb() <> panel.BackColor.ToArgb() Then drawn += 1
                    Next
                Next
                If drawn > 100 Then Return True
            End Using
        Loop While DateTime.Now < deadline
        Return False
    End Function

    <Fact>
    Public Sub TheCalculationShowsTextTableAndChartChoice()
        Dim form = OpenFas()
        ' A bequest as an amount over a third of the net estate, shown as "36.000.000", is refused.
        form.nudJumlahHartaWaris.Value = 36000000
        form.rbWasiatWaris2.Checked = True
        form.nudJumlahWasiatWaris.Value = 15000000
        Using d As New Dialogs()
            Calculate(form, 1, 1)
            Assert.Contains("Wasiat waris tidak boleh lebih dari 1/3", d.Texts.Single())
        End Using
        Assert.Empty(form.pnResultText.Controls.OfType(Of UCResultText)())
        form.nudJumlahWasiatWaris.Value = 0
        form.nudJumlahHartaWaris.Value = 1200
        form.nudJumlahHutangPewaris.Value = 200
        Assert.Equal("1000", CGeneral.RemoveFormatNoprefix(form.lbJumlahHartaWarisBersih.Text).ToString())
        form.cbbMazhab.Text = "Hanafi"
        Calculate(form, 1, 1, 9, 1)
        Assert.Contains("> Anak laki - laki (1 orang), bagian warisnya adalah : 5/6 (83.33%). Dengan jumlah = ", ResultText(form))
        Assert.Contains("> Mazhab yang dipakai : Hanafi", ResultText(form))
        ' With a wife as well, the son's amount has a fraction that starts with a zero.
        form.nudJumlahHutangPewaris.Value = 199
        Calculate(form, 7, 1)
        Assert.Contains("bagian warisnya adalah : 17/24 (70.83%). Dengan jumlah = 709.04", ResultText(form))
        Assert.Equal(8, form.pnResultTable.Controls.OfType(Of DataGridView)().First().ColumnCount)
        Assert.Single(form.pnResultGrafik.Controls.OfType(Of UC_PilihanGrafik)())
        form.Close()
    End Sub

    <Fact>
    Public Sub ADalilLinkOpensItsText()
        Dim form = OpenFas()
        Calculate(form, 1, 1)
        Dim link = form.pnResultText.Controls.OfType(Of UCResultText)().First().txtResult.Controls.OfType(Of LinkLabel)().First()
        Assert.Contains("QS An-Nisa (4) ayat 11: bagian anak", link.Text)
        ' The window that the click opens repaints the numbers before the link's mouse-up ends.
        MouseClick(link)
        Assert.Contains("bagian anak laki-laki sama dengan bagian dua anak perempuan", OpenForm(Of FormToolTip)().txtText.Text)
        OpenForm(Of FormToolTip)().Close()
        ' Painting the numbers again puts new links in place of the old, which are freed.
        form.pnResultText.Controls.OfType(Of UCResultText)().First().pbNumber.Refresh()
        Application.DoEvents()
        Assert.True(link.IsDisposed)
        form.Close()
    End Sub

    <Fact>
    Public Sub EachChartOpensWithTheResultAndItsButtonsWork()
        Dim form = OpenFas()
        Calculate(form, 1, 1, 2, 2)
        form.TabControl1.SelectedIndex = 3
        Dim choice = form.pnResultGrafik.Controls.OfType(Of UC_PilihanGrafik)().First()
        Using d As New Dialogs()
            choice.btGrafikPie.PerformClick()
            Dim pie = OpenForm(Of FormGrafikPie)()
            Assert.True(ShowsADrawing(pie))
            Assert.Equal("Bagian waris", pie.TxtJudul1.Text)
            pie.btPrint.PerformClick()
            pie.btRefresh.PerformClick()
            ClickLink(pie.LLBGColor)
            pie.Close()
            choice.btGrafikBatangVertikal.PerformClick()
            Dim bars = OpenForm(Of FormGrafikBatangVertikal)()
            Assert.True(ShowsADrawing(bars))
            Assert.Equal("Bagian waris", bars.TxtJudul1.Text)
            bars.btPrint.PerformClick()
            bars.rbSemiTransparan.Checked = True
            bars.btRefresh.PerformClick()
            bars.Close()
            choice.btGrafikGarisVertikal.PerformClick()
            Dim lines = OpenForm(Of FormGrafikGarisVertikal)()
            Assert.True(ShowsADrawing(lines))
            Assert.Equal("Bagian waris", lines.TxtJudul1.Text)
            lines.btPrint.PerformClick()
            ClickLink(lines.LLBGColor)
            lines.btRefresh.PerformClick()
            lines.Close()
            ' Three print previews and two colour dialogs; Mono adds its own note that no printer is
            ' installed here.
            Assert.True(d.Texts.Where(Function(t) t.StartsWith(vbLf & "Page")).Count() >= 3)
            Assert.Equal(2, d.Texts.Where(Function(t) t.StartsWith("Color")).Count())
        End Using
        choice.btGrafikBatangHorisontal.PerformClick()
        Dim flash = OpenForm(Of FormGrafikBatangHorisontal)()
        Assert.Contains("Anak perempuan (2 orang)", IO.File.ReadAllText("tempDataChart.xml"))
        Assert.Equal("Bagian waris", Find(Of AxShockwaveFlashObjects.AxShockwaveFlash)(flash).Variables("TeksJudul3"))
        flash.Close()
        Assert.True(form.Enabled)
        form.Close()
    End Sub
End Class

Public Class FasExportHelpTests
    <Fact>
    Public Sub TheTextAndTableResultsGoToExcel()
        Dim form = OpenFas()
        Calculate(form, 1, 1)
        form.btExcelText.PerformClick()
        Assert.Contains("> Anak laki - laki (1 orang), bagian warisnya adalah : SEMUANYA", IO.File.ReadAllText("$Sheet1.txt"))
        form.TabControl1.SelectedIndex = 2
        form.btExcelTable.PerformClick()
        Assert.Contains("Anak laki - laki" & vbTab & "1" & vbTab & "Semuanya", IO.File.ReadAllText("$Sheet1.txt"))
        form.Close()
    End Sub

    <Fact>
    Public Sub HelpTipsAndAboutWindowsOpen()
        Dim form = OpenFas()
        form.btToolTip1.PerformClick()
        Assert.Equal("Pilih hasil tampilan sesuai dengan yang diinginkan", OpenForm(Of FormToolTip)().txtText.Text)
        OpenForm(Of FormToolTip)().btClose.PerformClick()
        GetType(Control).GetMethod("OnMouseHover", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.btToolTip2, {EventArgs.Empty})
        Assert.StartsWith("Klik tombol ini", form.ToolTip1.GetToolTip(form.btToolTip2))
        form.UcapanTerimaKasihToolStripMenuItem.PerformClick()
        OpenForm(Of FormAboutThanks)().Close()
        form.TentangPembuatToolStripMenuItem.PerformClick()
        Assert.True(OpenForm(Of FormAboutMe)().Visible)
        OpenForm(Of FormAboutMe)().Close()
        ClickLink(form.llbDEFA)
        OpenForm(Of FormAboutMe)().Close()
        Assert.True(form.Enabled)
        Using d As New Dialogs()
            form.TentangFaraidhToolStripMenuItem.PerformClick()
            Assert.Contains("File rusak atau hilang!. Install kembali aplikasi ini", d.Texts.Single())
        End Using
        form.Close()
    End Sub

    <Fact>
    Public Sub ClosingCompactsTheDatabase()
        Dim form = OpenFas()
        IO.File.SetLastWriteTime(Database, New Date(2000, 1, 1))
        form.Close()
        Assert.True(IO.File.GetLastWriteTime(Database).Year > 2000)
        Assert.Empty(IO.Directory.GetFiles(".", "temp*.ldb"))
    End Sub
End Class
