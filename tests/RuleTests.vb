Imports Faraidh_Application_System

''' <summary>
''' The divisions both calculations give, 002's FormMain and 001's own, read from their result
''' tables, against known divisions.
''' </summary>
Public Class RuleTests
    Private Shared Function Setting(ByVal form As Form, ByVal name As String) As Control
        Return form.Controls.Find(name, True)(0)
    End Function

    ''' <summary>
    ''' Divides the estate in both parts, with the mazhab and whatever else setup chooses, and
    ''' checks both against the expected shares (name, share, ...).
    ''' </summary>
    Private Shared Sub Check(ByVal mazhab As String, ByVal setup As Action(Of Form), ByVal counts() As Integer, ByVal ParamArray expected() As String)
        Dim wanted As New Dictionary(Of String, String)
        For i As Integer = 0 To expected.Length - 1 Step 2
            wanted(expected(i)) = expected(i + 1)
        Next
        Dim fas = OpenFas()
        Setting(fas, "cbbMazhab").Text = mazhab
        setup(fas)
        Calculate(fas, counts)
        AssertShares(wanted, Shares(fas))
        fas.Close()
        Dim winWaris = OpenWinWaris()
        Setting(winWaris, "cbbMazhab").Text = mazhab
        setup(winWaris)
        Dim result = CalculateWinWaris(winWaris, counts)
        AssertShares(wanted, WinWarisShares(result))
        result.Close()
        winWaris.Close()
    End Sub

    Private Shared Sub Check(ByVal mazhab As String, ByVal counts() As Integer, ByVal ParamArray expected() As String)
        Check(mazhab, Sub(f)
                      End Sub, counts, expected)
    End Sub

    Private Shared Sub AssertShares(ByVal wanted As Dictionary(Of String, String), ByVal actual As Dictionary(Of String, String))
        Dim given = actual.Where(Function(p) p.Value <> "Tidak Ada").ToDictionary(Function(p) p.Key, Function(p) p.Value)
        Assert.Equal(wanted.OrderBy(Function(p) p.Key), given.OrderBy(Function(p) p.Key))
    End Sub

    <Fact>
    Public Sub FixedSharesWithTheFatherTakingTheRestAndUmarsCase()
        Check("Tanpa Mazhab", {7, 1, 9, 1, 8, 1, 2, 1}, "Istri", "1/8", "Ibu", "1/6", "Ayah", "5/24", "Anak perempuan", "1/2")
        ' Husband, mother and father: the mother takes a third of what the husband leaves.
        Check("Tanpa Mazhab", {6, 1, 9, 1, 8, 1}, "Suami", "1/2", "Ibu", "1/6", "Ayah", "1/3")
    End Sub

    <Fact>
    Public Sub AulScalesSharesThatPassTheWhole()
        Check("Tanpa Mazhab", {6, 1, 17, 2}, "Suami", "3/7", "Saudara perempuan seayah seibu", "4/7")
    End Sub

    <Fact>
    Public Sub RaddReturnsTheRestWithOrWithoutTheSpouseOrLeavesItToTheTreasury()
        Check("Tanpa Mazhab", {9, 1, 2, 1}, "Ibu", "1/4", "Anak perempuan", "3/4")
        Check("Tanpa Mazhab", {7, 1, 2, 1}, "Istri", "1/8", "Anak perempuan", "7/8")
        Check("Tanpa Mazhab", Sub(f) DirectCast(Setting(f, "cbRuddToSpouse"), CheckBox).Checked = True, {7, 1, 2, 1}, "Istri", "1/5", "Anak perempuan", "4/5")
        Check("Maliki", {2, 1}, "Anak perempuan", "1/2", "Baitul Maal", "1/2")
        ' With no heir that can take the return, the rest goes to the treasury.
        Check("Tanpa Mazhab", {6, 1}, "Suami", "1/2", "Baitul Maal", "1/2")
    End Sub

    <Fact>
    Public Sub AshobahGivesASonTwiceADaughtersPart()
        Check("Tanpa Mazhab", {1, 1, 2, 1}, "Anak laki - laki", "2/3", "Anak perempuan", "1/3")
        ' Without a son the grandson shares what the daughter leaves with his sisters.
        Check("Tanpa Mazhab", {2, 1, 3, 1, 4, 2}, "Anak perempuan", "1/2", "Cucu laki-laki dari anak laki-laki", "1/4", "Cucu perempuan dari anak laki-laki", "1/4")
        ' A great-grandson shares with the granddaughters in the same way.
        Check("Tanpa Mazhab", {4, 1, 5, 1}, "Cucu perempuan dari anak laki-laki", "1/3", "Cicit laki-laki dan dibawahnya", "2/3")
    End Sub

    <Fact>
    Public Sub HijabASonExcludesTheBrother()
        Check("Tanpa Mazhab", {1, 1, 16, 1}, "Anak laki - laki", "Semuanya")
        ' Daughters exclude the maternal siblings, and one full sister leaves the paternal sister
        ' her sixth.
        Check("Tanpa Mazhab", {2, 2, 9, 1, 20, 1}, "Anak perempuan", "4/5", "Ibu", "1/5")
        Check("Tanpa Mazhab", {6, 1, 17, 1, 19, 1}, "Suami", "3/7", "Saudara perempuan seayah seibu", "3/7", "Saudara perempuan seayah", "1/7")
    End Sub

    <Fact>
    Public Sub TheGrandfatherWithABrotherByMazhab()
        Check("Hanafi", {10, 1, 16, 1}, "Kakek dari ayah", "Semuanya")
        Check("Syafii", {10, 1, 16, 1}, "Kakek dari ayah", "1/2", "Saudara laki - laki seayah seibu", "1/2")
        ' With a daughter he shares what she leaves with the brother.
        Check("Syafii", {10, 1, 2, 1, 16, 1}, "Anak perempuan", "1/2", "Kakek dari ayah", "1/4", "Saudara laki - laki seayah seibu", "1/4")
    End Sub

    <Fact>
    Public Sub TheBequestComesFirst()
        Dim quarter = Sub(f As Form)
                          DirectCast(Setting(f, "rbWasiatWaris1"), RadioButton).Checked = True
                          DirectCast(Setting(f, "nudWasiatWaris1"), NumericUpDown).Value = 1
                          DirectCast(Setting(f, "nudWasiatWaris2"), NumericUpDown).Value = 4
                          DirectCast(Setting(f, "nudJumlahHartaWaris"), NumericUpDown).Value = 800
                      End Sub
        Check("Tanpa Mazhab", quarter, {1, 1, 9, 1}, "Anak laki - laki", "5/8", "Ibu", "1/8", "Wasiat ke bukan ahli waris", "1/4")
        ' An amount past the Integer range: 600 million bequeathed of 3 billion.
        Check("Tanpa Mazhab", Sub(f As Form)
                                  DirectCast(Setting(f, "rbWasiatWaris2"), RadioButton).Checked = True
                                  DirectCast(Setting(f, "nudJumlahHartaWaris"), NumericUpDown).Value = 3000000000D
                                  DirectCast(Setting(f, "nudJumlahWasiatWaris"), NumericUpDown).Value = 600000000
                              End Sub, {1, 1, 9, 1}, "Anak laki - laki", "2/3", "Ibu", "2/15", "Wasiat ke bukan ahli waris", "1/5")
        ' The treasury's share is lessened by the bequest too: the husband, the treasury and the
        ' bequest take 300, 300 and 200 of 800, in the table and in the text.
        Dim fas = OpenFas()
        quarter(fas)
        Calculate(fas, 6, 1)
        Assert.Equal("3/8|300|300", Amounts(Find(Of DataGridView)(fas.pnResultTable), "Baitul Maal"))
        Assert.Equal("1/4|200|200", Amounts(Find(Of DataGridView)(fas.pnResultTable), "Wasiat ke bukan ahli waris"))
        Assert.Contains("Baitul Maal, mendapatkan : 3/8", ResultText(fas))
        fas.Close()
        Dim winWaris = OpenWinWaris()
        quarter(winWaris)
        Dim result = CalculateWinWaris(winWaris, 6, 1)
        Assert.Equal("3/8|300|300", Amounts(Find(Of DataGridView)(result.pnResultTable), "Baitul Maal"))
        Assert.Equal("1/4|200|200", Amounts(Find(Of DataGridView)(result.pnResultTable), "Wasiat ke bukan ahli waris"))
        Assert.Contains("Baitul Maal, mendapatkan : 3/8", WinWarisText(result))
        result.Close()
        winWaris.Close()
    End Sub

    Private Shared Function Amounts(ByVal table As DataGridView, ByVal name As String) As String
        Dim row = table.Rows.Cast(Of DataGridViewRow)().First(Function(r) Convert.ToString(r.Cells(0).Value) = name)
        Return row.Cells(2).Value & "|" & row.Cells(6).Value & "|" & row.Cells(7).Value
    End Function

    <Fact>
    Public Sub TheBequestIsLimitedToAThird()
        Dim form = OpenFas()
        form.rbWasiatWaris1.Checked = True
        form.nudWasiatWaris1.Value = 1
        form.nudWasiatWaris2.Value = 2
        Using d As New Dialogs()
            Calculate(form, 1, 1)
            Assert.Contains("Wasiat waris tidak boleh lebih dari 1/3 bagian dari jumlah harta waris bersih!", d.Texts.Single())
        End Using
        form.Close()
        Dim winWaris = OpenWinWaris()
        winWaris.rbWasiatWaris1.Checked = True
        winWaris.nudWasiatWaris1.Value = 1
        winWaris.nudWasiatWaris2.Value = 2
        Using d As New Dialogs()
            Assert.Null(CalculateWinWaris(winWaris, 1, 1))
            Assert.Contains("1/3", d.Texts.Single())
        End Using
        winWaris.Close()
    End Sub

    <Fact>
    Public Sub TheTreasuryTakesWhatNoHeirTakes()
        Check("Tanpa Mazhab", {}, "Baitul Maal", "Semuanya")
        ' The maternal relative takes nothing under Maliki.
        Check("Maliki", {28, 1}, "Baitul Maal", "Semuanya")
    End Sub
End Class
