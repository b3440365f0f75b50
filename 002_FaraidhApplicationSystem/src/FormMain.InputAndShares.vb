' Partial FormMain code that sets up the inheritance form, turns its on-screen inputs into shared
' heir-count and share arrays, and supplies the share bookkeeping helpers that the distribution
' rules use. Load-time code docks the two input user controls, and the loaders fill combo boxes
' and lookup tables from the database. InitializeHeirsConstant must run before CollectingInput,
' because the heir index fields it reads from control Tags are the slots that CollectingInput
' writes counts into and that the helpers use to index _arrayHeirs and _arrayShares. SetShares,
' GetShares, Deprive and SumUp then read and write _arrayShares, logging each step through
' ResultAddRow so the result view can show the process.
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    Private Sub FormMain_FormClosing(ByVal sender As Object, _
                              ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close and passes False to CCommand.CompactDatabase; the closing is not
        ' cancelled here.
        CCommand.CompactDatabase(False)
    End Sub

    Private Sub FormMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        label0.Text = ""
        lbJumlahHartaWarisBersih.Text = ""

        ' The family-tree control is created elsewhere and only re-parented here, filling Panel2
        ' and scrolling when its diagrams exceed the panel.
        _UCBaganKeturunan.Parent = SCInputJumlahAhliWaris.Panel2
        _UCBaganKeturunan.Dock = DockStyle.Fill
        _UCBaganKeturunan.AutoScroll = True

        ' The heir-count control is built here with a delegate, so it can hand its result back by
        ' calling AcceptGridCount on this form.
        _UCInputJumlahAhliWaris = New UCInputJumlahAhliWaris(New UCInputJumlahAhliWaris.AcceptSub(AddressOf AcceptGridCount))
        _UCInputJumlahAhliWaris.Parent = cpInputJumlahHartaWaris
        _UCInputJumlahAhliWaris.Dock = DockStyle.Fill
        _UCInputJumlahAhliWaris.AutoScroll = True

        ' The flag is set last, so any handler that checks it skips work fired while the controls
        ' were still being placed.
        _isFormAlreadyLoad = True

    End Sub

    Private Sub FormatColumn_dtResultText()
        ' Clearing first lets this run again on the same table without adding the three columns
        ' twice.
        _dtResultText.Columns.Clear()
        _dtResultText.Columns.Add("ResultType")
        _dtResultText.Columns.Add("ResultText")
        _dtResultText.Columns.Add("ResultDalil")
    End Sub

    Private Sub FormatColumn_dtResultTabel()
        ' Unlike the text table, nothing is cleared here, so the table must not already hold
        ' columns with these names.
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
        ' Two queries against the same Dalil table each pair DalilID with one text column: tafsir
        ' text in the first and title in the second.
        _htDalilText = CCommand.ExecDataReaderHT(0, "SELECT DalilID,DalilTafsirText FROM Dalil")
        _htDalilTitle = CCommand.ExecDataReaderHT(0, "SELECT DalilID,DalilTitle FROM Dalil")
    End Sub

    Private Sub InitializeVariable()
        InitializeHeirsConstant()
        InitializeShareConstant()
    End Sub

    'PENCARIAN SAHAM WARIS
    Private Sub InitializeShareConstant()
        ' Rows come back sorted by HeirsID, but they are stored by row position n. The slot
        ' therefore matches the HeirsID only when the IDs run from 0 with no gaps.
        Dim dtShareConstant As DataTable = CCommand.ExecDataAdapter(0, "SELECT HeirsID,InitValue FROM Heirs WHERE HeirsID >= 0 ORDER BY HeirsID ASC")
        For n = 0 To dtShareConstant.Rows.Count - 1
            ' Each InitValue is parsed from its text form into a Rational, giving every heir slot
            ' a starting share before any rule changes it.
            _arrayShares(n) = New CGeneral.Rational(dtShareConstant.Rows(n).Item(1).ToString)
        Next
    End Sub

    Private Sub Fill_cbbHasilTampilan()
        cbbHasilTampilan.Items.Add("Detail")
        cbbHasilTampilan.Items.Add("Proses")
        ' Index 0 makes "Detail" the default view.
        cbbHasilTampilan.SelectedIndex = 0
    End Sub

    'PENCARIAN Hastable HeirsID and HeirsName
    Private Sub Fill_htHeirsName()
        ' Share and hijab log lines look up heir names in this table by heir index, so it must be
        ' filled before those helpers run.
        _htHeirsName = CCommand.ExecDataReaderHT(0, "SELECT HeirsID,HeirsName FROM Heirs")
    End Sub

    Private Sub Fill_cbbCase()
        Dim dtCase As DataTable = CCommand.ExecDataAdapter(0, "SELECT CaseID,CaseName FROM [Case]")
        ' A synthetic row with CaseID 0 is inserted at the top, so the first choice is the user's
        ' own test case rather than a stored one.
        Dim rowCase As DataRow = dtCase.NewRow
        rowCase.Item(0) = 0
        rowCase.Item(1) = "Uji Kasus Sendiri"
        dtCase.Rows.InsertAt(rowCase, 0)
        cbbCase.DataSource = dtCase
        cbbCase.ValueMember = "CaseID"
        cbbCase.DisplayMember = "CaseName"
    End Sub

    Private Sub Fill_cbbSubCase(ByVal CaseID As Integer)
        ' CaseID is an Integer, so only its digits are joined into the SQL text.
        Dim dtCase As DataTable = CCommand.ExecDataAdapter(0, "SELECT SubCaseID,SubCaseName FROM SubCase WHERE CaseID=" & CaseID)
        cbbSubCase.DataSource = dtCase
        cbbSubCase.ValueMember = "SubCaseID"
        cbbSubCase.DisplayMember = "SubCaseName"
        cbbSubCase.Refresh()
        ' With no sub-cases, the sub-case box is hidden; Panel2 is disabled and re-enabled around
        ' the change.
        If dtCase.Rows.Count > 0 Then
            cbbSubCase.Visible = True
        Else
            SplitContainer1.Panel2.Enabled = False
            cbbSubCase.Visible = False
            SplitContainer1.Panel2.Enabled = True
        End If
    End Sub

    Private Sub Generate_rbMazhab()
        Dim dtMazhab As DataTable = CCommand.ExecDataAdapter(0, "SELECT MazhabID,MazhabName FROM Mazhab")
        cbbMazhab.ValueMember = "MazhabID"
        cbbMazhab.DisplayMember = "MazhabName"
        ' ValueMember and DisplayMember are set before binding, and a first item is selected only
        ' when rows exist, because SelectedIndex 0 on an empty list would fail.
        cbbMazhab.DataSource = dtMazhab
        If dtMazhab.Rows.Count > 0 Then
            cbbMazhab.SelectedIndex = 0
        End If
    End Sub

    Private Sub InitializeHeirsConstant()

        ' Slot 0 is reserved for the bequest, so heir Tags are expected to start above it.
        _bequest = 0
        _son = _UCBaganKeturunan.nudAnakLakiLaki.Tag
        _daughter = _UCBaganKeturunan.nudAnakPerempuan.Tag
        _gson = _UCBaganKeturunan.nudCucuLakiLakiDariAnakLakiLaki.Tag
        _gdaughter = _UCBaganKeturunan.nudCucuPerempuanDariAnakLakiLaki.Tag
        _youngerGSon = _UCBaganKeturunan.nudCicitdanDibawahnya.Tag
        _husband = _UCBaganKeturunan.nudSuamiAtauIstri.Tag
        ' Husband and wife share one spinner and one Tag, so the wife takes the next slot. For
        ' example, a Tag of 6 puts husband at 6 and wife at 7.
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
        _freed = _UCBaganKeturunan.nudMutiqMutiqah.Tag
        _relativeM = _UCBaganKeturunan.nudKerabatIbuYangLain.Tag
        ' The treasury slot is fixed at 29 rather than read from a control.
        _treasury = 29
    End Sub

    'PENGUJIAN KASUS SENDIRI
    Private Sub CollectingInput()
        'Collecting Wasiat Waris
        If rbWasiatWaris1.Checked Then
            ' The two spinners are joined as "numerator/denominator" text and parsed. For example,
            ' 1 and 4 give "1/4".
            _bequestShare = CGeneral.Rational.ToRational(nudWasiatWaris1.Value & "/" & nudWasiatWaris2.Value)
        Else
            ' Both bequest fields are always reset, so a value left over from a previous run
            ' cannot survive when its radio button is off.
            _bequestShare = _none
        End If

        If rbWasiatWaris2.Checked Then
            _bequestShareAmount = nudJumlahWasiatWaris.Value
        Else
            _bequestShareAmount = 0
        End If

        'Collecting Netto Harta Waris indicator
        If lbJumlahHartaWarisBersih.Text = "" OrElse lbJumlahHartaWarisBersih.Text = "0" Then
            _isShareAmount = False
        Else
            _isShareAmount = True
        End If

        'Collecting Netto Harta Waris

        If _isShareAmount Then
            ' A fixed-amount bequest comes off the net estate first. For example, a net estate of
            ' 9,000,000 with a bequest of 1,000,000 leaves 8,000,000 to divide.
            _shareAmountNetto = CGeneral.RemoveFormatNoprefix(lbJumlahHartaWarisBersih.Text) - _bequestShareAmount
        Else
            _shareAmountNetto = 0 'ke semua ahliwaris yang memakai aturan Native
        End If

        'Collecting Wasiat Waris Indicator
        If CGeneral.Rational.IsGreater(_bequestShare, _none) OrElse _bequestShareAmount <> 0 Then
            _isExistsBequest = True
            ' A bequest in either form marks slot 0 as present, so SetShares and GetShares treat
            ' it like a living heir.
            _arrayHeirs(_bequest) = 1
        Else
            _isExistsBequest = False
            _arrayHeirs(_bequest) = 0
        End If


        'Collecting Number of Heirs from UCBaganKeturunan
        _arrayHeirs(_son) = _UCBaganKeturunan.nudAnakLakiLaki.Value
        _arrayHeirs(_daughter) = _UCBaganKeturunan.nudAnakPerempuan.Value
        _arrayHeirs(_gson) = _UCBaganKeturunan.nudCucuLakiLakiDariAnakLakiLaki.Value
        _arrayHeirs(_gdaughter) = _UCBaganKeturunan.nudCucuPerempuanDariAnakLakiLaki.Value
        _arrayHeirs(_youngerGSon) = _UCBaganKeturunan.nudCicitdanDibawahnya.Value

        ' Only one spouse kind can be present: the unselected kind is set to 0 so it never keeps a
        ' count from a previous run.
        If _UCBaganKeturunan.rbSuami.Checked Then
            _arrayHeirs(_husband) = _UCBaganKeturunan.nudSuamiAtauIstri.Value
            _arrayHeirs(_wife) = 0
        Else
            _arrayHeirs(_husband) = 0
            _arrayHeirs(_wife) = _UCBaganKeturunan.nudSuamiAtauIstri.Value
        End If

        _arrayHeirs(_father) = _UCBaganKeturunan.nudAyah.Value
        _arrayHeirs(_mother) = _UCBaganKeturunan.nudIbu.Value
        _arrayHeirs(_gfatherF) = _UCBaganKeturunan.nudKakekDariAyah.Value
        _arrayHeirs(_gmotherF) = _UCBaganKeturunan.nudNenekDariAyah.Value
        _arrayHeirs(_gmotherM) = _UCBaganKeturunan.nudNenekDariIbu.Value

        ' Ancestors above grandparent are checkboxes, so their slots hold only 0 or 1.
        If _UCBaganKeturunan.cbKakekDariAyahDiatasnya.Checked Then
            _arrayHeirs(_olderGFatherF) = 1
        Else
            _arrayHeirs(_olderGFatherF) = 0
        End If

        If _UCBaganKeturunan.cbNenekDariAyahDiatasnya.Checked Then
            _arrayHeirs(_olderGMotherF) = 1
        Else
            _arrayHeirs(_olderGMotherF) = 0
        End If

        If _UCBaganKeturunan.cbNenekDariIbuDiatasnya.Checked Then
            _arrayHeirs(_olderGMotherM) = 1
        Else
            _arrayHeirs(_olderGMotherM) = 0
        End If

        _arrayHeirs(_brother) = _UCBaganKeturunan.nudSaudaraLakiLakiSeayahSeibu.Value
        _arrayHeirs(_sister) = _UCBaganKeturunan.nudSaudaraPerempuanSeayahSeibu.Value
        _arrayHeirs(_brotherF) = _UCBaganKeturunan.nudSaudaraLakiLakiSeayah.Value
        _arrayHeirs(_sisterF) = _UCBaganKeturunan.nudSaudaraPerempuanSeayah.Value
        _arrayHeirs(_siblingM) = _UCBaganKeturunan.nudSaudaraLakiLakiAtauPerempuanSeibu.Value
        _arrayHeirs(_nephew) = _UCBaganKeturunan.nudAnakLakiLakiDariSaudaraLakiLakiSeayahSeibu.Value
        _arrayHeirs(_nephewF) = _UCBaganKeturunan.nudAnakLakiLakiDariSaudaraLakiLakiSeayah.Value
        _arrayHeirs(_uncle) = _UCBaganKeturunan.nudSaudaraLakiLakiAyahYangSeayahSeibu.Value
        _arrayHeirs(_uncleF) = _UCBaganKeturunan.nudSaudaraLakiLakiAyahYangSeayah.Value
        _arrayHeirs(_cousin) = _UCBaganKeturunan.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayahSeibu.Value
        _arrayHeirs(_cousinF) = _UCBaganKeturunan.nudAnakLakiLakiDariSaudaraLakiLakiAyahYangSeayah.Value
        _arrayHeirs(_freed) = _UCBaganKeturunan.nudMutiqMutiqah.Value
        _arrayHeirs(_relativeM) = _UCBaganKeturunan.nudKerabatIbuYangLain.Value
        ' The treasury is always counted as present, so it can take any residue.
        _arrayHeirs(_treasury) = 1

        ResultAddRow(EResultType.Detail, "UJI KASUS : < " & cbbCase.Text & " >", "")
        ResultAddRow(EResultType.Detail, "SUB UJI KASUS : < " & cbbSubCase.Text & " >", "")

        ' GetHeirRange runs last, after every count has been stored.
        GetHeirRange()
    End Sub

    Private Function ValidateInput() As Boolean

        ValidateInput = False

        ' The label text is compared as text and then as a number. Only a nonblank, nonzero value
        ' below zero stops the calculation.
        If CGeneral.RemoveFormatNoprefix(lbJumlahHartaWarisBersih.Text) <> "" AndAlso CGeneral.RemoveFormatNoprefix(lbJumlahHartaWarisBersih.Text) <> "0" AndAlso CGeneral.RemoveFormatNoprefix(lbJumlahHartaWarisBersih.Text) < 0 Then
            MsgBox("Tidak ada harta waris yang dibagikan. Karena jumlah harta waris bersih kurang dari nol!", MsgBoxStyle.Critical)
            nudJumlahHartaWaris.Select()
            Return False
        End If

        If rbWasiatWaris1.Checked Then
            If nudWasiatWaris1.Value = 0 Then
                ' A zero numerator also zeroes the denominator spinner, so 0/x is treated as no
                ' bequest and skips the checks below.
                nudWasiatWaris2.Value = 0
            End If
            ' This case would put a zero denominator into the "a/b" text parsed below, so it is
            ' stopped first.
            If nudWasiatWaris1.Value <> 0 AndAlso nudWasiatWaris2.Value = 0 Then
                MsgBox("Nilai pembilang pada wasiat waris tidak boleh 0 (nol)!", MsgBoxStyle.Critical)
                nudWasiatWaris1.Select()
                Return False
            End If
            If nudWasiatWaris1.Value <> 0 OrElse nudWasiatWaris2.Value <> 0 Then
                ' IsGreater is strict, so exactly 1/3 passes. For example, 1/3 is accepted and 1/2
                ' is rejected.
                If CGeneral.Rational.IsGreater(CGeneral.Rational.ToRational(nudWasiatWaris1.Value & "/" & nudWasiatWaris2.Value), New CGeneral.Rational(1, 3)) Then
                    MsgBox("Wasiat waris tidak boleh lebih dari 1/3 bagian dari jumlah harta waris bersih!", MsgBoxStyle.Critical)
                    nudWasiatWaris1.Select()
                    Return False
                End If
            End If
        Else
            If rbWasiatWaris2.Checked Then
                If lbJumlahHartaWarisBersih.Text = "" OrElse lbJumlahHartaWarisBersih.Text = "0" Then
                    ' A fixed-amount bequest with no net estate is rejected, because there is
                    ' nothing to take it from.
                    If nudJumlahWasiatWaris.Value <> "0" Then
                        MsgBox("Jumlah harta waris tidak ada, akan tetapi ada wasiat waris!", MsgBoxStyle.Critical)
                        nudJumlahWasiatWaris.Select()
                        Return False
                    End If
                End If

                If IsNumeric(CGeneral.RemoveFormatNoprefix(lbJumlahHartaWarisBersih.Text)) Then
                    ' The amount is capped at a third of the net estate. For example, with a net
                    ' of 900, 300 passes and 301 fails.
                    If nudJumlahWasiatWaris.Value > (1 / 3) * CGeneral.RemoveFormatNoprefix(lbJumlahHartaWarisBersih.Text) Then
                        MsgBox("Wasiat waris tidak boleh lebih dari 1/3 bagian dari jumlah harta waris bersih!", MsgBoxStyle.Critical)
                        nudJumlahWasiatWaris.Select()
                        Return False
                    End If
                End If
            End If
        End If

        Return True
    End Function

#Region "Harta Waris"

    Private Sub SetShares(ByVal HeirsIndex As Integer, ByVal RationalValue As CGeneral.Rational)
        ' Absent heirs are ignored without any message, so their slot keeps its earlier value.
        ' Treasury and bequest are exempt because they have no counted members.
        If _arrayHeirs(HeirsIndex) > 0 OrElse HeirsIndex = _treasury OrElse HeirsIndex = _bequest Then
            ResultAddRow(EResultType.Process, _htHeirsName(HeirsIndex) & " mendapatkan bagian : " & CGeneral.Rational.ToStrings(RationalValue), "")
            _arrayShares(HeirsIndex) = New CGeneral.Rational(RationalValue)
        End If
    End Sub

    Private Function GetShares(ByVal HeirsIndex As Integer) As CGeneral.Rational
        If _arrayHeirs(HeirsIndex) > 0 OrElse HeirsIndex = _treasury OrElse HeirsIndex = _bequest Then
            ResultAddRow(EResultType.Process, _htHeirsName(HeirsIndex) & " memiliki bagian : " & CGeneral.Rational.ToStrings(_arrayShares(HeirsIndex)), "")
            ' Callers get a new Rational built from the stored one, or _none when the heir is
            ' absent.
            Return New CGeneral.Rational(_arrayShares(HeirsIndex))
        Else
            Return _none
        End If
    End Function

#End Region

#Region "Void/Taken Heirs"

    Private Function IsToShare(ByVal HeirsIndex As Integer) As Boolean
        If _arrayHeirs(HeirsIndex) > 0 Then
            Dim tmpRational As CGeneral.Rational = GetShares(HeirsIndex)
            IsToShare = False
            ' A negative numerator over a denominator of at least 1 is the marker for a residuary
            ' (Ashobah) heir rather than a real fraction. For example, -1/1 makes this True.
            If tmpRational.Numerator < 0 AndAlso tmpRational.Denominator >= 1 Then
                IsToShare = True
                ResultAddRow(EResultType.Process, _htHeirsName(HeirsIndex) & " menjadi Ashobah", "")
            Else
                IsToShare = False
                ResultAddRow(EResultType.Process, _htHeirsName(HeirsIndex) & " tidak menjadi Ashobah", "")
            End If
        Else
            ' Absent heirs return without logging, whereas present heirs always log one of the two
            ' lines above.
            Return False
        End If
    End Function

    Private Function IsVoid(ByVal HeirsIndex) As Boolean
        ' An heir counts as void when none are present or when its share is zero, so a deprived
        ' heir stays void even if its count is nonzero.
        Return _arrayHeirs(HeirsIndex) = 0 OrElse CGeneral.Rational.IsZero(_arrayShares(HeirsIndex))
    End Function

    Private Sub Deprive(ByVal HeirsIndex As Integer, ByVal Reason As String)
        ' Skipping heirs that are already void avoids a second hijab message for the same heir.
        If IsVoid(HeirsIndex) Then Exit Sub
        ResultAddRow(EResultType.Detail, "Hijab : " & _htHeirsName(HeirsIndex) & " dihijab (tidak mendapatkan/tertutup bagian warisnya) karena " & Reason, "")
        _arrayShares(HeirsIndex) = _none
    End Sub

    Private Sub DepriveRange(ByVal FirstHeirsIndex As Integer, ByVal LastHeirsIndex As Integer, _
                             ByVal DeprivorName As String)
        ' Both ends are included, so a run of related heirs must sit in consecutive slots for one
        ' call to cover them.
        For iIdx = FirstHeirsIndex To LastHeirsIndex
            Deprive(iIdx, DeprivorName)
        Next iIdx
    End Sub

#End Region

#Region "Running Sum and Remainder"

    Private Sub SumUp()
        Dim rSum As CGeneral.Rational = _none
        For iIdx = _firstHeirsIndex To _lastHeirsIndex
            ' Residuary heirs are left out, so their negative-numerator markers never lower the
            ' sum. Each IsToShare call also writes its own log line.
            If _arrayHeirs(iIdx) > 0 AndAlso Not IsToShare(iIdx) Then
                rSum = CGeneral.Rational.Add(rSum, _arrayShares(iIdx))
            End If
        Next iIdx
        _runningSum = rSum
        ResultAddRow(EResultType.Detail, "..... Jumlah semua bagian waris sekarang : " & CGeneral.Rational.ToStrings(_runningSum), "")
        ' For example, if _whole is 1, a wife at 1/8 and a daughter at 1/2 give a sum of 5/8 and a
        ' remainder of 3/8.
        _remain = CGeneral.Rational.Subtract(_whole, rSum)
        ResultAddRow(EResultType.Detail, "..... Jumlah sisa : " & CGeneral.Rational.ToStrings(_remain), "")
        ResultAddRow(EResultType.Detail, ".....", "")
    End Sub

    Private Function AddsUp() As Boolean
        SumUp()
        ' The sum is recomputed on each call, so this reflects shares changed since the last
        ' check.
        Return CGeneral.Rational.IsZero(_remain)
    End Function

    Private Function CalculateRemainder()
        SumUp()
        Return _remain
    End Function

    Private Function IsOversubscribed()
        ' This reads _runningSum as left by the last SumUp, so AddsUp or CalculateRemainder must
        ' run first. For example, 1/2 + 2/3 = 7/6, which is greater than 1.
        Return CGeneral.Rational.IsGreater(_runningSum, _whole)
    End Function

    Private Function IsUndersubscribed()
        ' This uses the same stale-sum rule: a sum below _whole means a remainder is left to pass
        ' on.
        Return CGeneral.Rational.IsLess(_runningSum, _whole)
    End Function

    Private Function IsRevertTo(ByVal HeirsIndex As Integer) As Boolean
        'KALO MALIKI RADD GA DILAKUIN
        Dim IsRadd As Boolean
        ' The Maliki check and the radd switch return before any logging, so no radd message is
        ' written in those cases.
        If _strMazhab = "Maliki" Then Return False
        'BOLEH NGEHIDUPIN PENGEMBALIAN (3 TERKATILAH)
        If Not _isAllowRudd Then Return False
        'KALO ADA SALAH SATU DIANTARA 3 TERKATILAH
        IsRadd = (HeirsIndex = _daughter) OrElse
            (HeirsIndex = _gdaughter) OrElse
            (HeirsIndex = _mother) OrElse
            (HeirsIndex = _gmotherF) OrElse
            (HeirsIndex = _gmotherM) OrElse
            (HeirsIndex = _olderGMotherF) OrElse
            (HeirsIndex = _olderGMotherM) OrElse
            (HeirsIndex = _sister) OrElse
            (HeirsIndex = _sisterF) OrElse
            (HeirsIndex = _siblingM)
        'RADD SPOUSE????
        If _isAllowRuddToSpouses Then
            ' This note is logged on every call while spouse radd is enabled, once for each heir
            ' checked.
            ResultAddRow(EResultType.Detail, "< Mengikuti pendapat Khalifah Utsman bin Affan untuk menyertakan suami/istri dalam pengembalian >", "")
            IsRadd = IsRadd _
            OrElse (HeirsIndex = _husband) OrElse (HeirsIndex = _wife)
        End If
        ' The membership line is logged only for heirs that are not void, but IsRadd is returned
        ' either way, so callers must check presence themselves.
        If Not IsVoid(HeirsIndex) Then
            If IsRadd Then
                ResultAddRow(EResultType.Detail, "> " & _htHeirsName(HeirsIndex) & " adalah ahli waris yang termasuk ke dalam 'radd' (pengembalian)", "")
            Else
                ResultAddRow(EResultType.Detail, "> " & _htHeirsName(HeirsIndex) & " adalah ahli waris yang tidak termasuk ke dalam 'radd' (pengembalian)", "")
            End If
        End If
        Return IsRadd
    End Function

#End Region

End Class
