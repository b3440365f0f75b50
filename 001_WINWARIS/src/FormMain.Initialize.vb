Imports System.IO

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        CInputOutput.CreateTempFolder()
        CInputOutput.DeleteTempFiles()

        ' The database is opened before any of the Fill_ and Load_ calls below, because each of
        ' them queries it. The path is built from the folder of the executable, not the process
        ' working directory.
        Call Faraidh_Application_System.CConnection.MakeConnection(Faraidh_Application_System.CConnection.ServerType.MsAccess2000, _
                                        CInputOutput.GetApplicationDirectoryPath() & _
                                        "Sistem Waris.mdb", "", "", "")
        FormatColumn_dtResultText()
        FormatColumn_dtResultTabel()
        Fill_cbbHasilTampilan()
        Fill_htHeirsName()
        Fill_cbbCase()
        ' Fill_cbbCase must run first, because the sub-cases come from whatever case it selects.
        ' That selection starts on the inserted row with CaseID 0.
        Fill_cbbSubCase(CInt(cbbCase.SelectedValue))
        Generate_rbMazhab()
        Load_DalilTable()

        ' This runs last. It reads the Tag of each control on _UCBaganKeturunan, which is built
        ' with the fields before this constructor body runs. It also needs Heirs rows from the
        ' open connection.
        InitializeVariable()
    End Sub

#End Region
    Private _whole As Rational = New Rational(1, 1)
    ' A Rational constant with value zero
    Private _none As Rational = New Rational(0, 1)
    Private _half As Rational = New Rational(1, 2)
    Private _third As Rational = New Rational(1, 3)
    Private _quarter As Rational = New Rational(1, 4)
    Private _sixth As Rational = New Rational(1, 6)
    Private _eighth As Rational = New Rational(1, 8)
    Private _twothirds As Rational = New Rational(2, 3)
    Private _toShare As Rational = New Rational(-1, 1)
    Private _isFormAlreadyLoad As Boolean = False
    ''' <summary>
    ''' The family-tree control reports count changes through AcceptTreeCount, which copies them into the
    ''' input table. The table control made in FormMain_Load reports edits back through AcceptGridCount.
    ''' Both callbacks match heirs by name, so HeirsName values must be unique.
    ''' </summary>
    Private _UCBaganKeturunan As UCBaganKeturunan = _
            New UCBaganKeturunan(AddressOf AcceptTreeCount)

    Private _dtResultText As DataTable = New DataTable()
    Private _dtResultTabel As DataTable = New DataTable()
    Private _dtResultGraphic As DataTable = New DataTable()
    Private _htDalilText As Hashtable = New Hashtable()
    Private _htDalilTitle As Hashtable = New Hashtable()
    Private _htDalilFileName As Hashtable = New Hashtable()
    Private _htDalilMapNumber As Hashtable = New Hashtable()
    ''' <summary>
    ''' Both arrays have 30 slots, indices 0 to 29. Index 29 is fixed as _treasury, and index 0 is
    ''' _bequest.
    ''' </summary>
    ' the heirs involved in the calculation
    ' -1 = Mahjub
    ' 0 = not a heir, eg. brother while there's son present
    ' >0 = number of heir present
    Private _arrayHeirs(29) As Integer
    Private _arrayShares(29) As Rational
    ' to store Indonesian name of the heir, indexed by the string
    Private _htHeirsName As Hashtable = New Hashtable()
    Private _flagMaleDescendant As Boolean = False
    Private _flagFemaleDescendant As Boolean = False
    Private _flagFemaleAgnates As Boolean = False
    Private _flagGFatherBrother As Boolean = False
    ' is rudd (giving back extra share to heir) allowed ?
    Private _isAllowRudd As Boolean = True
    ' is rudd allowed to involve spouses ?
    Private _isAllowRuddToSpouses As Boolean = False
    Private _isMushtarika As Boolean = False
    Private _isExistsBequest As Boolean = False
    ' amount of total bequest share in percent
    Private _bequestShare As Rational = New Rational(0, 1)
    ' these global variables are used during calculation
    ' _runningSum = sum of all of Rational composing all share fraction
    ' _remain = sum of Rational composing 1 - _runningSum
    Private _runningSum As Rational = New Rational(0, 1)
    Private _remain As Rational = New Rational(1, 1)
    ' flag to show share in Amount
    Private _isShareAmount As Boolean = False
    ' flag to show share in %
    Private _isShowPercent As Boolean = True
    Private _ResultText As String = ""
    Private _strMarkedDalil As String = "#DN:"

    Public BaseDirImage As String = "Images/"
    Public HTMLFileName As String = ""
    Public HeirsList As String = ""




    ''' <summary>
    ''' Child forms are tracked in _currentChildForm. Activating the main form raises that child
    ''' again so it stays in front.
    ''' </summary>
    Private Sub FormMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If Not (_currentChildForm Is Nothing) Then
            _currentChildForm.Activate()
            _currentChildForm.BringToFront()
        End If
    End Sub

    Private Sub AcceptTreeCount(ByVal Formx As Form, ByVal ID As Integer, ByVal Value As String)
        _currentChildForm = Formx
        ' Only the first row whose name matches is updated, because Exit Sub runs as soon as a
        ' match is found.
        For i As Integer = 0 To UCInputJumlahAhliWaris.dtData.Rows.Count - 1

            If UCInputJumlahAhliWaris.dtData.Rows(i).Item(0) = _htHeirsName(ID) Then
                ' IDs 6 and 7 are handled as a pair. Setting one clears the other to 0, so only
                ' one of them holds a count. This needs the row for 6 to come directly before the
                ' row for 7 in dtData.
                If ID <> 6 AndAlso ID <> 7 Then
                    UCInputJumlahAhliWaris.dtData.Rows(i).Item(1) = Value
                Else
                    If ID = 6 Then
                        UCInputJumlahAhliWaris.dtData.Rows(i).Item(1) = Value
                        UCInputJumlahAhliWaris.dtData.Rows(i + 1).Item(1) = 0
                    ElseIf ID = 7 Then
                        UCInputJumlahAhliWaris.dtData.Rows(i - 1).Item(1) = 0
                        UCInputJumlahAhliWaris.dtData.Rows(i).Item(1) = Value
                    End If
                End If
                Exit Sub
            End If
        Next
    End Sub

    Private Sub AcceptGridCount(ByVal HeirsName As String, ByVal Value As String)
        For Each i As Integer In _htHeirsName.Keys
            If HeirsName = _htHeirsName(i) Then
                ' The count is capped at 100 before it reaches the control. CDbl throws on text
                ' that is not numeric. CInt rounds halves to even, so "2.5" becomes 2 and "3.5"
                ' becomes 4.
                If CDbl(Value) > 100 Then Value = 100
                _UCBaganKeturunan.SetValueForNud(i, CInt(Value))
                Exit Sub
            End If
        Next
    End Sub

    Private Sub FormMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
    End Sub

    Private Sub FormMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CInputOutput.CreateTempFolder()
        CInputOutput.DeleteTempFiles()

        SCInputJumlahAhliWaris.Panel1Collapsed = True
        cpPanelInputLeft.Visible = True

        label0.Text = ""
        lbJumlahHartaWarisBersih.Text = ""

        _UCBaganKeturunan.Parent = pnMiddleRightBottom
        _UCBaganKeturunan.Dock = DockStyle.Fill
        _UCBaganKeturunan.AutoScroll = True

        _UCInputJumlahAhliWaris = New UCInputJumlahAhliWaris(AddressOf AcceptGridCount)
        _UCInputJumlahAhliWaris.Parent = cpInputJumlahHartaWaris
        _UCInputJumlahAhliWaris.Dock = DockStyle.Fill
        _UCInputJumlahAhliWaris.AutoScroll = True
        Call SetToolTips()

        ' This flag is set only after both user controls are parented and docked, and the tooltips
        ' are set.
        _isFormAlreadyLoad = True
    End Sub

    Private Sub SetToolTips()
        ToolTip1.SetToolTip(cbbHasilTampilan, "Hasil Tampilan")
        ToolTip1.SetToolTip(cbbMazhab, "Pilihan Mazhab")
        ToolTip1.SetToolTip(cbbCase, "Pilihan Kasus")
    End Sub

    Private Sub FormatColumn_dtResultText()
        _dtResultText.Columns.Clear()
        _dtResultText.Columns.Add("ResultType")
        _dtResultText.Columns.Add("ResultText")
        _dtResultText.Columns.Add("ResultDalilTitle")
        _dtResultText.Columns.Add("ResultDalilText")
        _dtResultText.Columns.Add("FileName")
    End Sub

    Private Sub FormatColumn_dtResultTabel()
        _dtResultTabel.Columns.Add("Ahli Waris")
        _dtResultTabel.Columns.Add("Jumlah Orang")
        _dtResultTabel.Columns.Add("Bagian Waris Total")
        _dtResultTabel.Columns.Add("Bagian Waris Masing - Masing")
        _dtResultTabel.Columns.Add("Percent Bagian Waris Total")
        _dtResultTabel.Columns.Add("Percent Bagian Waris Masing - Masing")
        _dtResultTabel.Columns.Add("Jumlah Bagian Waris Total")
        _dtResultTabel.Columns.Add("Jumlah Bagian Waris Masing - Masing")
    End Sub

    Private Sub Load_DalilTable()
        ' Each table below is keyed by DalilID. A text, a title and a file name for the same dalil
        ' share that key.
        _htDalilText = CCommand.ExecDataReaderHT(0, "SELECT DalilID,DalilTafsirText FROM " & _
                                                     "Dalil")

        _htDalilTitle = CCommand.ExecDataReaderHT(0, "SELECT DalilID,DalilTitle FROM " & _
                                                      "Dalil")

        _htDalilFileName = CCommand.ExecDataReaderHT(0, "SELECT DalilID,FileName FROM " & _
                                                     "Dalil")

    End Sub

#Region "Initialize Data"

    Private Sub InitializeVariable()
        Call InitializeHeirsConstant()
        Call InitializeShareConstant()
    End Sub

    Private Sub InitializeShareConstant()
        Dim dt As DataTable = CCommand.ExecDataAdapter(0, _
                "SELECT HeirsID,InitValue FROM Heirs WHERE HeirsID >= 0 ORDER BY HeirsID ASC")

        ' Shares are stored by row position, not by HeirsID. This only lines up if HeirsID runs 0,
        ' 1, 2 and so on with no gaps. If there are more than 30 rows, the write past index 29
        ' throws IndexOutOfRangeException.
        For i As Integer = 0 To dt.Rows.Count - 1
            _arrayShares(i) = New CGeneral.Rational(dt.Rows(i).Item(1).ToString())
        Next
    End Sub

    Private Sub Fill_cbbHasilTampilan()

        cbbHasilTampilan.Items.Add("Detail")
        cbbHasilTampilan.Items.Add("Proses")
        cbbHasilTampilan.SelectedIndex = 0
    End Sub

    Private Sub Fill_htHeirsName()
        _htHeirsName = CCommand.ExecDataReaderHT(0, "SELECT HeirsID,HeirsName FROM Heirs")
    End Sub

    Private Sub Fill_cbbCase()
        Dim dt As DataTable = CCommand.ExecDataAdapter(0, "SELECT CaseID,CaseName FROM" & _
                                        " [Case]")
        ' Row 0 with CaseID 0 is the user's own input. It has no stored case, so it sits above the
        ' cases read from the database.
        Dim dr As DataRow = dt.NewRow()
        dr(0) = 0
        dr(1) = "Uji Kasus Sendiri"
        dt.Rows.InsertAt(dr, 0)
        cbbCase.DataSource = dt
        cbbCase.ValueMember = "CaseID"
        cbbCase.DisplayMember = "CaseName"
    End Sub

    Private Sub Fill_cbbSubCase(ByVal CaseID As Integer)
        ' CaseID is an Integer, so only its digits are joined into the query text.
        Dim dt As DataTable = CCommand.ExecDataAdapter(0, "SELECT SubCaseID,SubCaseName FROM SubCase WHERE " & _
                                         "CaseID=" & CaseID)
        cbbSubCase.DataSource = dt
        cbbSubCase.ValueMember = "SubCaseID"
        cbbSubCase.DisplayMember = "SubCaseName"
        cbbSubCase.Refresh()
        ' The sub-case list is shown only when the chosen case has sub-cases. For the CaseID 0 row
        ' this depends on whether SubCase holds rows for 0.
        If dt.Rows.Count > 0 Then
            cbbSubCase.Visible = True
        Else
            cbbSubCase.Visible = False
        End If

    End Sub

    Private Sub Generate_rbMazhab()
        Dim dt As DataTable = CCommand.ExecDataAdapter(0, "SELECT MazhabID,MazhabName FROM Mazhab")
        ' ValueMember and DisplayMember are set before DataSource, so binding uses them at once.
        ' SelectedIndex is set only when there is at least one row, because 0 is out of range on
        ' an empty list.
        cbbMazhab.ValueMember = "MazhabID"
        cbbMazhab.DisplayMember = "MazhabName"
        cbbMazhab.DataSource = dt
        If dt.Rows.Count > 0 Then cbbMazhab.SelectedIndex = 0
    End Sub

    Private Sub InitializeHeirsConstant()
        ' B E Q U E S T
        _bequest = 0

        ' Each heir index is taken from the Tag of its input control. These Tags must equal the
        ' HeirsID positions used for _arrayShares, or shares land on the wrong heir.
        _son = _UCBaganKeturunan.nudAnakLakiLaki.Tag
        _daughter = _UCBaganKeturunan.nudAnakPerempuan.Tag
        _gson = _UCBaganKeturunan.nudCucuLakiLakiDariAnakLakiLaki.Tag
        _gdaughter = _UCBaganKeturunan.nudCucuPerempuanDariAnakLakiLaki.Tag
        _youngerGSon = _UCBaganKeturunan.nudCicitdanDibawahnya.Tag

        _husband = _UCBaganKeturunan.nudSuamiAtauIstri.Tag
        ' Husband and wife share one control. The wife takes the index right after the husband's:
        ' a Tag of 6 gives _husband 6 and _wife 7.
        _wife = _UCBaganKeturunan.nudSuamiAtauIstri.Tag + 1

        _father = _UCBaganKeturunan.nudAyah.Tag
        _mother = _UCBaganKeturunan.nudIbu.Tag
        _gfatherF = _UCBaganKeturunan.nudKakekDariAyah.Tag
        _gfatherM = _UCBaganKeturunan.nudKakekDariIbu.Tag
        _gmotherF = _UCBaganKeturunan.nudNenekDariAyah.Tag
        _gmotherM = _UCBaganKeturunan.nudNenekDariIbu.Tag
        _olderGFatherF = _UCBaganKeturunan.cbKakekDariAyahDiatasnya.Tag
        _olderGMotherF = _UCBaganKeturunan.cbNenekDariAyahDiatasnya.Tag
        _olderGFatherM = _UCBaganKeturunan.cbKakekDariIbuDiatasnya.Tag
        _olderGMotherM = _UCBaganKeturunan.cbNenekDariIbuDiatasnya.Tag

        _brother = _UCBaganKeturunan.nudSaudaraLakiLakiSeayahSeibu.Tag
        _sister = _UCBaganKeturunan.nudSaudaraPerempuanSeayahSeibu.Tag
        _brotherF = _UCBaganKeturunan.nudSaudaraLakiLakiSeayah.Tag
        _sisterF = _UCBaganKeturunan.nudSaudaraPerempuanSeayah.Tag
        _siblingM = _UCBaganKeturunan.nudSaudaraLakiLakiAtauPerempuanSeibu.Tag
        _nephew = _UCBaganKeturunan.nudAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu.Tag
        _nephewF = _UCBaganKeturunan.nudAnakLakiLakiDariSaudaraLakiLakiSeayah.Tag
        _uncle = _UCBaganKeturunan.nudSaudaraLakiLakiAyahYangSeayahSeibu.Tag
        _uncleF = _UCBaganKeturunan.nudSaudaraLakiLakiAyahYangSeayah.Tag
        _cousin = _UCBaganKeturunan.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu.Tag
        _cousinF = _UCBaganKeturunan.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah.Tag

        ' M A L E   F R E E D
        _freed = _UCBaganKeturunan.nudMutiqMutiqah.Tag

        ' M A L E   R E L A T I V E S
        _relativeM = _UCBaganKeturunan.nudKerabatIbuYangLain.Tag
        ' M O N E Y   T R E A S U R Y
        _treasury = 29
    End Sub

#End Region

End Class
