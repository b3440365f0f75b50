''' <summary>
''' Shows a block of text in a small window and keeps the calling form disabled while it is open.
''' Either constructor disables the caller, callers fill the text through SET_DATA, and closing
''' re-enables the caller and brings it forward.
''' </summary>
Public Class FormToolTip
    Private Sub FormToolTip_Activated(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles Me.Activated
        If _currentChildForm Is Nothing = False Then
            _currentChildForm.Activate()
            _currentChildForm.BringToFront()
        End If
    End Sub

    Private Sub FormToolTip_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If CallerForm Is Nothing = False Then
            CallerForm.Enabled = True
            CallerForm.BringToFront()
        End If
    End Sub
    Private _currentChildForm As Form


    Sub New(ByVal callerformx As Form)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()


        CallerForm = callerformx
        ' Disabling the caller gives modal-like behaviour without ShowDialog; FormClosed undoes
        ' it.
        CallerForm.Enabled = False
    End Sub


    Private Acceptor As AcceptedSub = Nothing
    Private CallerForm As Form = Nothing
    Sub New(ByVal callerformx As Form, ByVal acceptorx As AcceptedSub)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        CallerForm = callerformx
        CallerForm.Enabled = False
        Acceptor = acceptorx
        ' The acceptor runs during construction, after InitializeComponent, so it sees the
        ' controls already created but the form not yet shown.
        Acceptor(Me)
    End Sub


    Private Sub FormToolTip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Public Sub SET_DATA(ByVal textData As String)
        ' Replaces any earlier text entirely.
        txtText.Text = textData
    End Sub

    Private Sub btClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClose.Click
        Me.Close()
    End Sub

    Public Delegate Sub AcceptedSub(ByVal Formx As Form)
End Class
