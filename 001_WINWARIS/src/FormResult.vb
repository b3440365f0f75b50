''' <summary>
''' Shows analysis results in a tabbed window opened by another form, which stays disabled until
''' this window closes. Buttons open the HTML result and summary files, whose paths are held in the
''' public fields, in Excel or Word. The two Excel exports are not done here: they call back into
''' the caller through the delegates given to the constructor. A pie chart added to the graphic
''' panel is redrawn whenever its inner panel paints.
''' </summary>
Public Class FormResult

    Private CallerForm As Form = Nothing
    Public HTMLFileName As String = ""
    Public HTMLTableFileName As String = ""
    Private AcceptorExportExcelText As AcceptChangeExportExcelText
    Private AcceptorExportExcelTable As AcceptChangeExportExcelTable

    Delegate Sub AcceptChangeExportExcelText()
    Delegate Sub AcceptChangeExportExcelTable()

    Public Sub New(ByVal CallerForm As Form _
                   , ByVal AcceptorExportExcelText As AcceptChangeExportExcelText _
                   , ByVal AcceptorExportExcelTable As AcceptChangeExportExcelTable)

        ' This call is required by the designer.
        InitializeComponent()
        Me.CallerForm = CallerForm
        ' Disabling the caller makes this window act modally even when shown modelessly;
        ' FormClosing enables it again.
        Me.CallerForm.Enabled = False
        Me.AcceptorExportExcelText = AcceptorExportExcelText
        Me.AcceptorExportExcelTable = AcceptorExportExcelTable

    End Sub

    Private Sub FormResult_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not CallerForm Is Nothing Then
            CallerForm.Enabled = True
            CallerForm.BringToFront()
        End If
    End Sub

    Private Sub FormResult_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Opens on the fourth tab (index 3), so the tab control needs at least four pages.
        TabControl1.SelectedTab = TabControl1.TabPages.Item(3)
        ' Sizes the window to 80% of the primary screen and centres it; a 1920x1080 screen gives
        ' 1536x864 at left 192, top 108.
        Width = CInt(Screen.PrimaryScreen.Bounds.Width * 0.8)
        Height = CInt(Screen.PrimaryScreen.Bounds.Height * 0.8)
        Left = CInt((Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2)
        Top = CInt((Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2)
    End Sub

    Private Sub btExcelResultHTML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcelResultHTML.Click
        CExcel.OpenExcel(HTMLFileName)
    End Sub

    Private Sub btWordResultHTML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btWordResultHTML.Click
        CWord.OpenWord(HTMLFileName)
    End Sub

    Private Sub btExcelText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcelText.Click
        ' The caller's delegate does the export, using data only the caller holds.
        AcceptorExportExcelText.Invoke()
    End Sub

    Private Sub btExcelTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcelTable.Click
        AcceptorExportExcelTable.Invoke()
    End Sub

    Private Sub btExcelSummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcelSummary.Click
        CExcel.OpenExcel(HTMLTableFileName)
    End Sub

    ''' <summary>
    ''' Shared by every pie paint handler, so a paint raised while any chart is drawing is skipped.
    ''' </summary>
    Private isDrawingGrafik As Boolean = False

    ''' <summary>
    ''' The pie chart is drawn on its panel without being kept, so it is drawn again each time the
    ''' panel is painted; drawing refreshes the panel itself, which must not start another drawing.
    ''' </summary>
    Private Sub pnResultGrafik_ControlAdded(ByVal sender As Object, ByVal e As ControlEventArgs) Handles pnResultGrafik.ControlAdded
        Dim pie As UCGraphicPie = TryCast(e.Control, UCGraphicPie)
        If pie Is Nothing Then Return
        ' The handler captures this pie, so each added chart redraws only itself.
        AddHandler pie.pnTengah.Paint, Sub()
                                           If isDrawingGrafik Then Return
                                           isDrawingGrafik = True
                                           pie.EXEC_GRAFIK()
                                           isDrawingGrafik = False
                                       End Sub
    End Sub

    Private Sub btWordSummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btWordSummary.Click
        CWord.OpenWord(HTMLTableFileName)
    End Sub

End Class
