Imports Faraidh_Application_System

Public Class WinWarisStartTests
    <Fact>
    Public Sub FormMainReadsTheMazhabsCasesAndHeirsFromTheDatabase()
        ' Starting deletes the temporary files that an earlier run left.
        Dim leftOver = IO.Path.Combine(IO.Path.GetTempPath(), "WINWARIS", "temp0.htm")
        ' The stale temp0.htm is planted in the WINWARIS temp folder before start, so its absence
        ' afterwards shows startup removed it.
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(leftOver))
        IO.File.WriteAllText(leftOver, "")
        Dim form = StartedElsewhere(Function() OpenWinWaris())
        Assert.False(IO.File.Exists(leftOver))
        ' GetItemText gives each item's displayed text, whatever the item's type.
        Dim mazhabs = form.cbbMazhab.Items.Cast(Of Object).Select(Function(i) form.cbbMazhab.GetItemText(i)).ToArray()
        Dim cases = form.cbbCase.Items.Cast(Of Object).Select(Function(i) form.cbbCase.GetItemText(i)).ToArray()
        ' Heir names come from column 0 of dtData, reached through the type; 28 rows are expected.
        Dim heirs = UCInputJumlahAhliWaris.dtData.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString()).ToArray()
        Assert.Equal("WinWaris v 1.1", form.Text)
        ' Every value the later asserts need is copied into arrays before the form closes.
        form.Close()
        Assert.Equal({"Tanpa Mazhab", "Hanafi", "Maliki", "Syafii", "Hambali", "Hukum Mesir"}, mazhabs)
        Assert.Equal("Uji Kasus Sendiri", cases(0))
        Assert.Equal(28, heirs.Length)
    End Sub
End Class
