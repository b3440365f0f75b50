Imports Faraidh_Application_System

''' <summary>
''' 001's jobs, used through its FormMain and FormResult, as a user would.
''' </summary>
Public Class WinWarisJobTests
    <Fact>
    Public Sub TheTreeAndTheGridStayInStep()
        Dim form = OpenWinWaris()
        Dim tree = Find(Of UCBaganKeturunan)(form)
        ' Showing the input panel uncollapses Panel1 of SCInputJumlahAhliWaris; btHidePanelInput
        ' at the end collapses it again.
        form.btShowPanelInput.PerformClick()
        Assert.False(form.SCInputJumlahAhliWaris.Panel1Collapsed)
        ' The sync runs both ways: a tree count appears as text in that heir's grid row, and a
        ' value written to row 1, column 1 of the grid moves nudAnakPerempuan. DGV1 is reached
        ' through the type, not an instance.
        tree.nudAnakLakiLaki.Value = 3
        Assert.Equal("3", GridCount("Anak laki - laki"))
        UCInputJumlahAhliWaris.DGV1.Rows(1).Cells(1).Value = 2
        Assert.Equal(2D, tree.nudAnakPerempuan.Value)
        ' The spouse count lands in the "Istri" row only once rbIstri is chosen.
        tree.rbIstri.Checked = True
        tree.nudSuamiAtauIstri.Value = 2
        Assert.Equal("2", GridCount("Istri"))
        tree.btAllToOne.PerformClick()
        Assert.Equal("1", GridCount("Ibu"))
        form.btHidePanelInput.PerformClick()
        Assert.True(form.SCInputJumlahAhliWaris.Panel1Collapsed)
        form.Close()
    End Sub

    <Fact>
    Public Sub TheCalculationOpensItsResults()
        Dim form = OpenWinWaris()
        ' A bequest as an amount over a third of the net estate, shown as "36.000.000", is refused.
        form.nudJumlahHartaWaris.Value = 36000000
        form.rbWasiatWaris2.Checked = True
        form.nudJumlahWasiatWaris.Value = 15000000
        Using d As New Dialogs()
            ' A refused run opens no FormResult, so the helper's LastOrDefault yields Nothing; the
            ' refusal is read as the single entry of d.Texts.
            Assert.Null(CalculateWinWaris(form, 1, 1))
            Assert.Contains("Wasiat waris tidak boleh lebih dari 1/3", d.Texts.Single())
        End Using
        ' With no bequest, the net estate is 1200 − 200 debt = 1000, parsed back from the label's
        ' formatted text.
        form.nudJumlahWasiatWaris.Value = 0
        form.nudJumlahHartaWaris.Value = 1200
        form.nudJumlahHutangPewaris.Value = 200
        Assert.Equal("1000", CGeneral.RemoveFormatNoprefix(form.lbJumlahHartaWarisBersih.Text).ToString())
        form.cbbMazhab.Text = "Hanafi"
        ' Pairs (1,1) and (9,1) give one son and, as the asserts show, the mother: she takes 1/6
        ' and the son as Ashobah the rest, 1 − 1/6 = 5/6, shown as 83.33%.
        Dim result = CalculateWinWaris(form, 1, 1, 9, 1)
        ' FormMain stays disabled while its FormResult is open and is enabled again once that
        ' window closes.
        Assert.False(form.Enabled)
        Assert.Contains("> Anak laki - laki (1 orang), bagian warisnya adalah : 5/6 (83.33%). Dengan jumlah = ", WinWarisText(result))
        Assert.Contains("> Mazhab yang dipakai : Hanafi", WinWarisText(result))
        Assert.Equal("1/6", WinWarisShares(result)("Ibu"))
        Assert.Contains("Anak laki - laki", IO.File.ReadAllText(result.HTMLFileName))
        ' The summary puts each share under its own column: Furudh, then Ashobah.
        Dim summary = IO.File.ReadAllText(result.HTMLTableFileName)
        Assert.Contains("BAGIAN HARTA WARIS", summary)
        ' Cells run name, count, the kind of share, Furudh, Ashobah, with "-" in whichever share
        ' column is empty.
        Assert.Contains("<td>Anak laki - laki</td><td>1</td><td>Ashobah</td><td>-</td><td>5/6</td>", summary)
        Assert.Contains("<td>Ibu</td><td>1</td><td>1/6</td><td>1/6</td><td>-</td>", summary)
        result.Close()
        Assert.True(form.Enabled)
        form.Close()
    End Sub

    <Fact>
    Public Sub EveryDalilOfARowShowsItsTitleAndText()
        Dim form = OpenWinWaris()
        Dim result = CalculateWinWaris(form, 2, 1, 3, 1, 4, 2)
        result.TabControl1.SelectedIndex = 0
        Application.DoEvents()
        ' Each cited dalil is a LinkLabel placed inside txtResult on the first tab.
        Dim links = result.pnResultText.Controls.OfType(Of UCResultText)().First().txtResult.Controls.OfType(Of LinkLabel)().ToList()
        ' The grandson's row cites dalils 12, 3 and 4.
        Dim ijma = links.First(Function(l) l.Text.Contains("Ijma' sahabat: cucu dari anak laki-laki menempati kedudukan anak"))
        ' LinkLabel has no PerformClick, so the link is clicked through MouseClick; the click
        ' opens FormToolTip with the dalil's full text.
        MouseClick(ijma)
        Assert.Contains("cucu dari anak laki-laki (dan keturunan laki-laki di bawahnya) mewarisi seperti anak", OpenForm(Of FormToolTip)().txtText.Text)
        OpenForm(Of FormToolTip)().Close()
        result.Close()
        form.Close()
    End Sub

    <Fact>
    Public Sub ThePieChartTabShowsTheShares()
        Dim form = OpenWinWaris()
        ' A lone husband takes half; the remaining 50 goes to Baitul Maal. dtGrafik is private, so
        ' it is read by reflection, each row pairing a label with its percentage.
        Dim result = CalculateWinWaris(form, 6, 1)
        result.TabControl1.SelectedTab = result.TabPageGrafik
        Application.DoEvents()
        Dim pie = result.pnResultGrafik.Controls.OfType(Of WINWARIS.UCGraphicPie)().Single()
        Dim data = DirectCast(GetType(WINWARIS.UCGraphicPie).GetField("dtGrafik", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(pie), DataTable)
        Assert.Equal({"Suami (1 orang)|50", "Baitul Maal (1 orang)|50"}, data.Rows.Cast(Of DataRow)().Select(Function(r) r(0) & "|" & CDec(r(1))))
        Using d As New Dialogs()
            pie.btPrint.PerformClick()
            pie.btRefresh.PerformClick()
            ClickLink(pie.LLBGColor)
            ' At least one captured dialog text must start with "Color".
            Assert.Contains(d.Texts, Function(t) t.StartsWith("Color"))
        End Using
        result.Close()
        form.Close()
    End Sub

    <Fact>
    Public Sub ASubCaseSavedInMasterUjiKasusLoadsIntoTheTree()
        Dim form = OpenWinWaris()
        form.tsbMasterUjiKasus.PerformClick()
        Dim master = OpenForm(Of FormMasterUjiKasus)()
        Using d As New Dialogs("Kasus A", "Sub A")
            master.btAddCase.PerformClick()
            ' The new case, at index 0 of lbCase, is selected before btAddSubCase is pressed.
            master.lbCase.SelectedIndex = 0
            master.btAddSubCase.PerformClick()
            master.cbbMazhab.Text = "Syafii"
            Find(Of UCBaganKeturunan)(master).nudAyah.Value = 1
            Find(Of UCBaganKeturunan)(master).nudSuamiAtauIstri.Value = 1
            master.btSave.PerformClick()
        End Using
        master.Close()
        form.Close()
        ' fresh:=False keeps the database btSave wrote; index 1 is the saved case, since index 0
        ' is "Uji Kasus Sendiri".
        form = OpenWinWaris(fresh:=False)
        form.cbbCase.SelectedIndex = 1
        form.cbbSubCase.SelectedIndex = 0
        ' Messages are pumped so the selection's handlers can fill cbbMazhab and the tree before
        ' they are read.
        Application.DoEvents()
        Assert.Equal("Syafii", form.cbbMazhab.Text)
        Assert.Equal(1D, Find(Of UCBaganKeturunan)(form).nudAyah.Value)
        Assert.Equal(1D, Find(Of UCBaganKeturunan)(form).nudSuamiAtauIstri.Value)
        ' Going back to "Uji Kasus Sendiri" resets every count, the spouse's included, and
        ' leaves no sub-case to head the results.
        form.cbbCase.SelectedIndex = 0
        Assert.Equal("0|0", Find(Of UCBaganKeturunan)(form).nudAyah.Value & "|" & Find(Of UCBaganKeturunan)(form).nudSuamiAtauIstri.Value)
        Dim result = CalculateWinWaris(form, 1, 1)
        Assert.Contains("SUB UJI KASUS : <  >", WinWarisText(result))
        Assert.DoesNotContain(Find(Of DataGridView)(result.pnResultTable).Rows.Cast(Of DataGridViewRow)(), Function(r) Convert.ToString(r.Cells(1).Value).Contains("Sub A"))
        result.Close()
        form.Close()
    End Sub

    <Fact>
    Public Sub ResultsGoToExcelAndWord()
        Dim form = OpenWinWaris()
        Dim result = CalculateWinWaris(form, 1, 1)
        result.TabControl1.SelectedIndex = 0
        result.btExcelText.PerformClick()
        ' btExcelText writes "$Sheet1.txt" in the working directory; with a son alone his share
        ' reads SEMUANYA.
        Assert.Contains("> Anak laki - laki (1 orang), bagian warisnya adalah : SEMUANYA", IO.File.ReadAllText("$Sheet1.txt"))
        ' Each export is pressed with its tab selected: 0 text, 1 HTML, 2 table, 3 summary.
        result.TabControl1.SelectedIndex = 2
        result.btExcelTable.PerformClick()
        Assert.Contains("Anak laki - laki" & vbTab & "1" & vbTab & "Semuanya", IO.File.ReadAllText("$Sheet1.txt"))
        result.TabControl1.SelectedIndex = 1
        result.btWordResultHTML.PerformClick()
        ' The Word exports are checked against the active document of the last running Word
        ' instance.
        Assert.Equal(result.HTMLFileName, Microsoft.Office.Interop.Word.Application.Running.Last().ActiveDocument.FullName)
        result.TabControl1.SelectedIndex = 3
        result.btWordSummary.PerformClick()
        Assert.Contains("BAGIAN HARTA WARIS", Microsoft.Office.Interop.Word.Application.Running.Last().ActiveDocument.Content.ToString())
        result.btExcelSummary.PerformClick()
        ' The Excel summary lands in a .txt named after the HTML table file: a\b.htm gives b.txt.
        Assert.Contains("BAGIAN HARTA WARIS", IO.File.ReadAllText(IO.Path.GetFileNameWithoutExtension(result.HTMLTableFileName.Replace("\", "/")) & ".txt"))
        result.Close()
        form.Close()
    End Sub

    <Fact>
    Public Sub HelpAndAboutWindowsOpen()
        Dim form = OpenWinWaris()
        ' The hint window shows a fixed text and closes through its own btClose.
        form.btToolTip1.PerformClick()
        Assert.Equal("Pilih hasil tampilan sesuai dengan yang diinginkan", OpenForm(Of WINWARIS.FormToolTip)().txtText.Text)
        OpenForm(Of WINWARIS.FormToolTip)().btClose.PerformClick()
        form.UcapanTerimaKasihToolStripMenuItem.PerformClick()
        OpenForm(Of FormAboutThanks)().Close()
        form.TentangPembuatToolStripMenuItem.PerformClick()
        OpenForm(Of FormAboutMe)().Close()
        ' The llbDEFA link opens FormAboutMe, as the menu item before it does.
        ClickLink(form.llbDEFA)
        OpenForm(Of FormAboutMe)().Close()
        Assert.True(form.Enabled)
        Using d As New Dialogs()
            form.TentangAplikasiFASToolStripMenuItem.PerformClick()
            ' In this setup the About-application item reports its file error as the single
            ' dialog.
            Assert.Contains("File rusak atau hilang!. Install kembali aplikasi ini", d.Texts.Single())
        End Using
        form.Close()
    End Sub
End Class
