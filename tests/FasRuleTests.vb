Imports Faraidh_Application_System

''' <summary>
''' The divisions 002's calculation gives, read from its result table, against known divisions.
''' </summary>
Public Class FasRuleTests
    Private Shared Function Divide(ByVal mazhab As String, ByVal ParamArray counts() As Integer) As Dictionary(Of String, String)
        Dim form = OpenFas()
        form.cbbMazhab.Text = mazhab
        Calculate(form, counts)
        Dim result = Shares(form)
        form.Close()
        Return result
    End Function

    Private Shared Sub AssertShares(ByVal actual As Dictionary(Of String, String), ByVal ParamArray expected() As String)
        Dim given = actual.Where(Function(p) p.Value <> "Tidak Ada").ToDictionary(Function(p) p.Key, Function(p) p.Value)
        Dim wanted As New Dictionary(Of String, String)
        For i As Integer = 0 To expected.Length - 1 Step 2
            wanted(expected(i)) = expected(i + 1)
        Next
        Assert.Equal(wanted.OrderBy(Function(p) p.Key), given.OrderBy(Function(p) p.Key))
    End Sub

    <Fact>
    Public Sub FixedSharesWithTheFatherTakingTheRestAndUmarsCase()
        AssertShares(Divide("Tanpa Mazhab", 7, 1, 9, 1, 8, 1, 2, 1), "Istri", "1/8", "Ibu", "1/6", "Ayah", "5/24", "Anak perempuan", "1/2")
        ' Husband, mother and father: the mother takes a third of what the husband leaves.
        AssertShares(Divide("Tanpa Mazhab", 6, 1, 9, 1, 8, 1), "Suami", "1/2", "Ibu", "1/6", "Ayah", "1/3")
    End Sub

    <Fact>
    Public Sub AulScalesSharesThatPassTheWhole()
        AssertShares(Divide("Tanpa Mazhab", 6, 1, 17, 2), "Suami", "3/7", "Saudara perempuan seayah seibu", "4/7")
    End Sub

    <Fact>
    Public Sub RaddReturnsTheRestWithOrWithoutTheSpouseOrLeavesItToTheTreasury()
        AssertShares(Divide("Tanpa Mazhab", 9, 1, 2, 1), "Ibu", "1/4", "Anak perempuan", "3/4")
        AssertShares(Divide("Tanpa Mazhab", 7, 1, 2, 1), "Istri", "1/8", "Anak perempuan", "7/8")
        Dim form = OpenFas()
        form.cbRuddToSpouse.Checked = True
        Calculate(form, 7, 1, 2, 1)
        AssertShares(Shares(form), "Istri", "1/5", "Anak perempuan", "4/5")
        form.Close()
        AssertShares(Divide("Maliki", 2, 1), "Anak perempuan", "1/2", "Baitul Maal", "1/2")
    End Sub

    <Fact>
    Public Sub AshobahGivesASonTwiceADaughtersPart()
        AssertShares(Divide("Tanpa Mazhab", 1, 1, 2, 1), "Anak laki - laki", "2/3", "Anak perempuan", "1/3")
    End Sub

    <Fact>
    Public Sub HijabASonExcludesTheBrother()
        AssertShares(Divide("Tanpa Mazhab", 1, 1, 16, 1), "Anak laki - laki", "Semuanya")
    End Sub

    <Fact>
    Public Sub TheGrandfatherWithABrotherByMazhab()
        AssertShares(Divide("Hanafi", 10, 1, 16, 1), "Kakek dari ayah", "Semuanya")
        AssertShares(Divide("Syafii", 10, 1, 16, 1), "Kakek dari ayah", "1/2", "Saudara laki - laki seayah seibu", "1/2")
    End Sub

    <Fact>
    Public Sub TheBequestComesFirstAndIsLimitedToAThird()
        Dim form = OpenFas()
        form.rbWasiatWaris1.Checked = True
        form.nudWasiatWaris1.Value = 1
        form.nudWasiatWaris2.Value = 4
        Calculate(form, 1, 1, 9, 1)
        AssertShares(Shares(form), "Anak laki - laki", "5/8", "Ibu", "1/8", "Wasiat ke bukan ahli waris", "1/4")
        form.nudWasiatWaris2.Value = 2
        Using d As New Dialogs()
            Calculate(form)
            Assert.Contains("Wasiat waris tidak boleh lebih dari 1/3 bagian dari jumlah harta waris bersih!", d.Texts.Single())
        End Using
        form.Close()
    End Sub

    <Fact>
    Public Sub TheTreasuryTakesWhatNoHeirTakes()
        AssertShares(Divide("Tanpa Mazhab"), "Baitul Maal", "Semuanya")
        ' The maternal relative takes nothing under Maliki.
        AssertShares(Divide("Maliki", 28, 1), "Baitul Maal", "Semuanya")
    End Sub
End Class
