' Builds the main inheritance form's shared state: fixed share fractions, thirty-slot heir count
' and share arrays, heir-name and evidence hashtables, result tables and calculation flags. The
' constructor opens an Access database beside the executable, prepares tables and lists, then lays
' out the panels. Heir counts are kept in step both ways, from the tree through AcceptTreeCount
' and from the grid through AcceptGridCount, matched by name in _htHeirsName.
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

#Region " Class Variables & Constructor "
    'variables
    Private _whole As New CGeneral.Rational(1, 1), _
            _none As New CGeneral.Rational(0, 1), _
            _half As New CGeneral.Rational(1, 2), _
            _third As New CGeneral.Rational(1, 3), _
            _quarter As New CGeneral.Rational(1, 4), _
            _sixth As New CGeneral.Rational(1, 6), _
            _eighth As New CGeneral.Rational(1, 8), _
            _twothirds As New CGeneral.Rational(2, 3), _
            _toShare As New CGeneral.Rational(-1, 1)
    Private _isFormAlreadyLoad As Boolean = False
    'Delegate
    Private _UCBaganKeturunan As New UCBaganKeturunan(AddressOf AcceptTreeCount)
    'Datatable result
    Private _dtResultText As New DataTable
    Private _dtResultTabel As New DataTable
    Private _dtResultGraphic As New DataTable
    'Dalil variable
    Private _htDalilText As New Hashtable, _
            _htDalilTitle As New Hashtable, _
            _htDalilMapNumber As New Hashtable
    'Waris variable
    Private _arrayHeirs(29) As Integer, _
            _arrayShares(29) As CGeneral.Rational, _
            _htHeirsName As New Hashtable
    Private _flagMaleDescendant As Boolean = False, _
            _flagFemaleDescendant As Boolean = False, _
            _flagFemaleAgnates As Boolean = False, _
            _flagGFatherBrother As Boolean = False
    'Mukharij diantas variable
    Private _isAllowRudd As Boolean = True, _
            _isAllowRuddToSpouses As Boolean = False, _
            _isMushtarika As Boolean = False, _
            _isExistsBequest As Boolean = False
    ''' <summary>
    ''' _runningSum starts at 0/1 and _remain at 1/1, so their sum is one whole before any share is
    ''' assigned.
    ''' </summary>
    Private _bequestShare As New CGeneral.Rational(0, 1), _
            _runningSum As New CGeneral.Rational(0, 1), _
            _remain As New CGeneral.Rational(1, 1)
    Private _isShareAmount As Boolean = False, _
            _isShowPercent As Boolean = True
    Private _ResultText As String = "", _
            _strMarkedDalil As String = "#DN:"

    ''' <summary>
    ''' InitializeComponent must run first because the fill routines use the form's controls.
    ''' </summary>
    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        CConnection.MakeConnection(CConnection.ServerType.MsAccess2000, Application.StartupPath & "/Sistem Waris.mdb", "", "", "")

        FormatColumn_dtResultText()
        FormatColumn_dtResultTabel()
        Fill_cbbHasilTampilan()
        Fill_htHeirsName()
        Fill_cbbCase()
        ' Fill_cbbCase has to run before this line, because the sub-case list is loaded from the
        ' case combo's selected value.
        Fill_cbbSubCase(CInt(cbbCase.SelectedValue))
        Generate_rbMazhab()
        Load_DalilTable()

        InitializeVariable()

        SplitContainer2.Panel2Collapsed = True
        ' Both splitters are placed 10 pixels below the height of gbHasilTampilan.
        SplitContainer1.SplitterDistance = gbHasilTampilan.Height + 10
        SplitContainer2.SplitterDistance = gbHasilTampilan.Height + 10
    End Sub
#End Region

#Region " Event GUI (Form) "
    'EVENT FORM
    Private Sub FormMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Activating the main form passes focus on to the current child form, if one is set.
        If Not _currentChildForm Is Nothing Then
            _currentChildForm.Activate()
            _currentChildForm.BringToFront()
        End If
    End Sub
#End Region

#Region " Subs "
    ''' <summary>
    ''' Receives counts from the tree control through the delegate passed to it. It writes Value
    ''' into column 1 of the first grid row whose name matches the heir ID. IDs 6 and 7 exclude each
    ''' other: setting 6 zeroes the next row and setting 7 zeroes the previous row. This only works
    ''' if their rows sit next to each other, with 6 directly before 7. If no row matches, nothing
    ''' changes.
    ''' </summary>
    Private Sub AcceptTreeCount(ByVal Formx As Form, ByVal ID As Integer, ByVal Value As String)
        'Terima class pasang waris
        _currentChildForm = Formx
        'Update datatable inputjumlahahliwaris
        Dim Counter As Integer
        For Counter = 0 To UCInputJumlahAhliWaris.dtData.Rows.Count - 1
            If UCInputJumlahAhliWaris.dtData.Rows.Item(Counter).Item(0) = _htHeirsName(ID) Then
                If ID <> 6 AndAlso ID <> 7 Then
                    UCInputJumlahAhliWaris.dtData.Rows.Item(Counter).Item(1) = Value
                ElseIf ID = 6 Then
                    UCInputJumlahAhliWaris.dtData.Rows.Item(Counter).Item(1) = Value
                    UCInputJumlahAhliWaris.dtData.Rows.Item(Counter + 1).Item(1) = 0
                ElseIf ID = 7 Then
                    UCInputJumlahAhliWaris.dtData.Rows.Item(Counter - 1).Item(1) = 0
                    UCInputJumlahAhliWaris.dtData.Rows.Item(Counter).Item(1) = Value
                End If
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reverse path: the heir name is mapped back to its key, and the count is capped at 100 before
    ''' it is pushed to the tree control. For example, 150 is sent as 100.
    ''' </summary>
    Private Sub AcceptGridCount(ByVal HeirsName As String, ByVal Value As String)
        'Update jumlah nud-pasang waris
        Dim Key As Integer
        For Each Key In _htHeirsName.Keys
            If HeirsName = _htHeirsName.Item(Key) Then
                If Value > 100 Then Value = 100
                _UCBaganKeturunan.SetValueForNud(Key, Value)
                Exit For
            End If
        Next
    End Sub
#End Region

End Class
