' Shows text in a popup that blocks its caller form. Constructing it disables the caller, and the
' optional acceptor callback receives the new form from inside the constructor. SET_DATA fills the
' text box, and closing re-enables and raises the caller.
Imports System.Windows.Forms

Public Class FormToolTip

    Private _currentChildForm As Form
    Public Delegate Sub AcceptedSub(ByVal Formx As Form)
    Private Acceptor As AcceptedSub
    Private CallerForm As Form 'caller of this subform

    Public Sub New(ByVal callerformx As Form)
        Acceptor = Nothing
        CallerForm = Nothing
        InitializeComponent()
        CallerForm = callerformx
        ' The caller stays disabled until FormClosed runs, so this form must be closed before the
        ' caller takes input again.
        CallerForm.Enabled = False
    End Sub

    Public Sub New(ByVal callerformx As Form, ByVal acceptorx As AcceptedSub)
        Acceptor = Nothing
        CallerForm = Nothing
        InitializeComponent()
        CallerForm = callerformx
        CallerForm.Enabled = False
        Acceptor = acceptorx
        ' Runs after InitializeComponent, so the callback can already use the controls; acceptorx
        ' must not be Nothing.
        Acceptor.Invoke(Me)
    End Sub


    Private Sub FormToolTip_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' When a child form is tracked, activation is passed on to it.
        If _currentChildForm IsNot Nothing Then
            _currentChildForm.Activate()
            _currentChildForm.BringToFront()
        End If
    End Sub

    Private Sub FormToolTip_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If CallerForm IsNot Nothing Then
            CallerForm.Enabled = True
            CallerForm.BringToFront()
        End If

    End Sub

    Private Sub FormToolTip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
    Public Sub SET_DATA(ByVal textData As String)
        txtText.Text = textData
    End Sub

    Private Sub btClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClose.Click
        Me.Close()
    End Sub
  
End Class
