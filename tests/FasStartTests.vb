Imports Faraidh_Application_System

Public Class FasStartTests
    <Fact>
    Public Sub FormMainReadsTheMazhabsCasesAndHeirsFromTheDatabase()
        ' StartedElsewhere opens the form from an empty temporary folder and fails on any dialog,
        ' so the database must be found beside the program.
        Dim form = StartedElsewhere(Function() OpenFas())
        Dim mazhabs = form.cbbMazhab.Items.Cast(Of Object).Select(Function(i) form.cbbMazhab.GetItemText(i)).ToArray()
        Dim cases = form.cbbCase.Items.Cast(Of Object).Select(Function(i) form.cbbCase.GetItemText(i)).ToArray()
        Dim heirs = UCInputJumlahAhliWaris.dtData.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString()).ToArray()
        ' Names are read into arrays before closing, so the asserts below run on copies after the
        ' form is gone.
        form.Close()
        Assert.Equal({"Tanpa Mazhab", "Hanafi", "Maliki", "Syafii", "Hambali", "Hukum Mesir"}, mazhabs)
        Assert.Equal("Uji Kasus Sendiri", cases(0))
        Assert.Equal(28, heirs.Length)
        Assert.Equal("Anak laki - laki", heirs(0))
        Assert.Equal("Kerabat ibu yang lain", heirs(27))
    End Sub
End Class
