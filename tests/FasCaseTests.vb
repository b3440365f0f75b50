Imports Faraidh_Application_System

''' <summary>
''' Cases and sub-cases: kept by Master Uji Kasus and loaded by FormMain.
''' </summary>
Public Class FasCaseTests
    <Fact>
    Public Sub MasterUjiKasusKeepsCasesSubCasesAndTheirCounts()
        Dim form = OpenFas()
        form.tsbMasterUjiKasus.PerformClick()
        Dim master = OpenForm(Of FormMasterUjiKasus)()
        Using d As New Dialogs("Kasus A")
            master.btAddCase.PerformClick()
            master.lbCase.SelectedIndex = 0
            ' With no sub-case yet, a new mazhab or Ar-Rad choice writes nothing and shows no
            ' message.
            master.cbbMazhab.Text = "Hanafi"
            master.cbAllowRudd.Checked = False
            Assert.Single(d.Texts)
        End Using
        Using d As New Dialogs("Sub A", "Kasus B", "Sub B")
            master.btAddSubCase.PerformClick()
            master.btEditCase.PerformClick()
            master.btEditSubCase.PerformClick()
        End Using
        Assert.Equal("Kasus B", CCommand.ExecScalar(0, "SELECT CaseName FROM [Case]"))
        Assert.Equal("Sub B", CCommand.ExecScalar(0, "SELECT SubCaseName FROM SubCase"))
        master.cbbMazhab.Text = "Maliki"
        master.cbAllowRuddToSpouses.Checked = True
        Assert.Equal("3", CCommand.ExecScalar(0, "SELECT MazhabID FROM SubCase"))
        Assert.Equal("True", CCommand.ExecScalar(0, "SELECT IsAllowRuddToSpouse FROM SubCase"))
        ' The first case and sub-case get ID 1, since 0 is "Uji Kasus Sendiri".
        Assert.Equal("1|1", CCommand.ExecScalar(0, "SELECT CaseID FROM [Case]") & "|" & CCommand.ExecScalar(0, "SELECT SubCaseID FROM SubCase"))
        ' Renaming the case reloads its sub-case, which keeps its mazhab, with no error message.
        Using d As New Dialogs("Kasus B")
            master.btEditCase.PerformClick()
            Assert.Single(d.Texts)
        End Using
        Assert.Equal("Maliki", master.cbbMazhab.Text)
        Assert.Equal("3", CCommand.ExecScalar(0, "SELECT MazhabID FROM SubCase"))
        Dim tree = Find(Of UCBaganKeturunan)(master)
        tree.nudAnakLakiLaki.Value = 2
        tree.rbIstri.Checked = True
        tree.nudSuamiAtauIstri.Value = 2
        Using d As New Dialogs()
            master.btSave.PerformClick()
            master.btSave.PerformClick()
            Assert.Equal("2", CCommand.ExecScalar(0, "SELECT Amount FROM SubCaseDetail WHERE HeirsID = 1"))
            ' The wife is stored once under her own HeirsID, however often the counts are saved.
            Assert.Equal("1", CCommand.ExecScalar(0, "SELECT COUNT(*) FROM SubCaseDetail WHERE HeirsID = 7"))
            master.btSaveAllDataToZero.PerformClick()
            Assert.Equal("0", CCommand.ExecScalar(0, "SELECT Amount FROM SubCaseDetail WHERE HeirsID = 1"))
            master.btExcelCase.PerformClick()
            Assert.Contains("Kasus B", IO.File.ReadAllText("Case.txt"))
            master.btDeleteSubCase.PerformClick()
            master.btDeleteCase.PerformClick()
        End Using
        Assert.Equal("00", CCommand.ExecScalar(0, "SELECT COUNT(*) FROM SubCase") & CCommand.ExecScalar(0, "SELECT COUNT(*) FROM [Case]"))
        ' This tree reports its counts to no one, and its random counts still come in.
        tree.btRandom.PerformClick()
        Assert.True(tree.Enabled)
        master.Close()
        Assert.True(form.Enabled)
        form.Close()
    End Sub

    <Fact>
    Public Sub ChoosingASubCaseLoadsItsCountsAndSettings()
        OpenFas().Close()
        Dim row As New CGeneral.TwoArraylist
        row.Add("CaseID", 1) : row.Add("CaseName", "Kasus A")
        CCommand.ExecInsertOrUpdate(0, "[Case]", row, CCommand.InsertOrUpdate.Insert)
        row.Clear() : row.Add("SubCaseID", 1) : row.Add("SubCaseName", "Sub A") : row.Add("CaseID", 1) : row.Add("MazhabID", 3) : row.Add("IsAllowRudd", 0)
        CCommand.ExecInsertOrUpdate(0, "SubCase", row, CCommand.InsertOrUpdate.Insert)
        row.Clear() : row.Add("SubCaseID", 1) : row.Add("HeirsID", 1) : row.Add("Amount", 2)
        CCommand.ExecInsertOrUpdate(0, "SubCaseDetail", row, CCommand.InsertOrUpdate.Insert)
        row.Clear() : row.Add("SubCaseID", 1) : row.Add("HeirsID", 7) : row.Add("Amount", 1)
        CCommand.ExecInsertOrUpdate(0, "SubCaseDetail", row, CCommand.InsertOrUpdate.Insert)
        Dim form = OpenFas(fresh:=False)
        form.cbbCase.SelectedIndex = 1
        form.cbbSubCase.SelectedIndex = 0
        Application.DoEvents()
        Assert.Equal("Maliki", form.cbbMazhab.Text)
        Assert.False(form.cbRudd.Checked)
        Assert.Equal(2D, Tree(form).nudAnakLakiLaki.Value)
        Assert.Equal(1D, Tree(form).nudSuamiAtauIstri.Value)
        ' Going back to "Uji Kasus Sendiri" resets every count, the spouse's included, and
        ' leaves no sub-case to head the results.
        form.cbbCase.SelectedIndex = 0
        Assert.Equal("0|0", Tree(form).nudAnakLakiLaki.Value & "|" & Tree(form).nudSuamiAtauIstri.Value)
        Calculate(form, 1, 1)
        Assert.Contains("SUB UJI KASUS : <  >", ResultText(form))
        Assert.DoesNotContain(Find(Of DataGridView)(form.pnResultTable).Rows.Cast(Of DataGridViewRow)(), Function(r) Convert.ToString(r.Cells(1).Value).Contains("Sub A"))
        form.Close()
    End Sub
End Class
