''' <summary>
''' Answers the program's modal dialogs (MsgBox, InputBox, colour and print-preview dialogs) while a
''' test runs: it records each dialog's text, types the next answer into its text box, if any, and
''' presses OK or Yes, or closes the dialog.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Texts As New List(Of String)
    Private ReadOnly _answers As Queue(Of String)
    Private WithEvents _timer As New Timer With {.Interval = 50}

    Public Sub New(ByVal ParamArray answers() As String)
        _answers = New Queue(Of String)(answers)
        _timer.Start()
    End Sub

    Private Shared Function All(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(All(c)))
    End Function

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs) Handles _timer.Tick
        For Each dialog As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso f.Visible).ToList()
            Dim controls = All(dialog).ToList()
            ' Mono's message box paints its text from a field instead of showing a label.
            Dim message = dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Texts.Add(dialog.Text & vbLf & String.Join(vbLf, controls.OfType(Of Label)().Select(Function(l) l.Text)) & If(message Is Nothing, "", message.GetValue(dialog)))
            Dim box = controls.OfType(Of TextBox)().FirstOrDefault()
            If box IsNot Nothing AndAlso _answers.Count > 0 Then box.Text = _answers.Dequeue()
            Dim ok = controls.OfType(Of Button)().FirstOrDefault(Function(b) b.DialogResult = DialogResult.OK OrElse b.DialogResult = DialogResult.Yes OrElse {"OK", "Yes"}.Contains(b.Text.Replace("&", "")))
            If ok IsNot Nothing Then ok.PerformClick() Else dialog.Close()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _timer.Dispose()
    End Sub
End Class
