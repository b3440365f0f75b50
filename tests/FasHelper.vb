Imports Faraidh_Application_System

''' <summary>
''' Drives 002's FormMain as a user would: counts go into the family tree, the calculation runs from
''' btProcess, and the results are read from the controls that show them.
''' </summary>
Public Module FasHelper
    ''' <summary>
    ''' The database that both parts open beside the program, which here is the test host.
    ''' </summary>
    Public ReadOnly Database As String = IO.Path.Combine(Application.StartupPath, "Sistem Waris.mdb")

    ''' <summary>
    ''' Puts the database script beside the program and deletes the database made from it, so the
    ''' next start makes it afresh.
    ''' </summary>
    Public Sub FreshDatabase()
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Sistem Waris.sql"), IO.Path.ChangeExtension(Database, ".sql"), True)
        IO.File.Delete(Database)
    End Sub

    ''' <summary>
    ''' Starts FormMain on a database made afresh from its script.
    ''' </summary>
    Public Function OpenFas(Optional ByVal fresh As Boolean = True) As FormMain
        If fresh Then FreshDatabase()
        Dim form As New FormMain()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>
    ''' Starts a program from an empty folder, as a shortcut may, where it must still find its
    ''' database beside the program without a message.
    ''' </summary>
    Public Function StartedElsewhere(Of T)(ByVal start As Func(Of T)) As T
        Dim home = IO.Directory.GetCurrentDirectory()
        IO.Directory.SetCurrentDirectory(IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "elsewhere")).FullName)
        Try
            Using d As New Dialogs()
                Dim started = start()
                Assert.Empty(d.Texts)
                Return started
            End Using
        Finally
            IO.Directory.SetCurrentDirectory(home)
        End Try
    End Function

    Public Function Tree(ByVal form As FormMain) As UCBaganKeturunan
        Return form.SCInputJumlahAhliWaris.Panel2.Controls.OfType(Of UCBaganKeturunan)().First()
    End Function

    ''' <summary>
    ''' Sets the counts by Tag (6 the husband, 7 the wife) in the tree and runs the calculation.
    ''' </summary>
    Public Sub Calculate(ByVal form As FormMain, ByVal ParamArray counts() As Integer)
        For i As Integer = 0 To counts.Length - 1 Step 2
            If counts(i) = 6 Then Tree(form).rbSuami.Checked = True
            If counts(i) = 7 Then Tree(form).rbIstri.Checked = True
            Tree(form).SetValueForNud(counts(i), counts(i + 1))
        Next
        form.TabControl1.SelectedIndex = 0
        form.btProcess.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The count the heirs' grid shows for the heir of that name, in either part.
    ''' </summary>
    Public Function GridCount(ByVal heir As String) As String
        Return UCInputJumlahAhliWaris.dtData.Rows.Cast(Of DataRow)().First(Function(r) CStr(r(0)) = heir)(1).ToString()
    End Function

    Public Function ResultText(ByVal form As FormMain) As String
        Return form.pnResultText.Controls.OfType(Of UCResultText)().First().txtResult.Text
    End Function

    ''' <summary>
    ''' The share of each group of heirs in the result table, by the heir's name.
    ''' </summary>
    Public Function Shares(ByVal form As FormMain) As Dictionary(Of String, String)
        Dim grid = form.pnResultTable.Controls.OfType(Of DataGridView)().First()
        Return grid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Convert.ToString(r.Cells(2).Value) <> "") _
            .ToDictionary(Function(r) Convert.ToString(r.Cells(0).Value), Function(r) Convert.ToString(r.Cells(2).Value))
    End Function

    Public Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    Public Function Find(Of T As Control)(ByVal parent As Control) As T
        Return parent.Controls.Cast(Of Control)().Select(Function(c) If(TypeOf c Is T, DirectCast(c, T), Find(Of T)(c))).FirstOrDefault(Function(c) c IsNot Nothing)
    End Function

    Public Sub ClickLink(ByVal link As LinkLabel)
        Dim onLinkClicked = GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        onLinkClicked.Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
    End Sub

    ''' <summary>
    ''' Presses and releases the left button over the control's top-left corner, through the
    ''' messages its window receives.
    ''' </summary>
    Public Sub MouseClick(ByVal control As Control)
        Dim wndProc = GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        wndProc.Invoke(control, {Message.Create(control.Handle, &H201, New IntPtr(1), New IntPtr(&H20002))})
        wndProc.Invoke(control, {Message.Create(control.Handle, &H202, IntPtr.Zero, New IntPtr(&H20002))})
        Application.DoEvents()
    End Sub
End Module
