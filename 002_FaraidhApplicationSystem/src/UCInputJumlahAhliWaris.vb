''' <summary>
''' Shows an editable count for each heir in a grid and hands every edit to a callback given by the
''' caller. LoadData fills the shared dtData from the Heirs table and binds it to the grid. The
''' constructor that takes the callback also exposes the grid through the shared DGV1, and edits
''' reach Acceptor through the value-changed handler.
''' </summary>
Public Class UCInputJumlahAhliWaris

    Public Shared dtData As New DataTable
    Dim ht As New Hashtable
    Private Acceptor As AcceptSub
    Delegate Sub AcceptSub(ByVal HeirsName As String, ByVal Value As String)
    Public Shared DGV1 As DataGridView

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call LoadData()
    End Sub

    Public Sub New(ByVal Acceptorx As AcceptSub)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Acceptor = Acceptorx
        DGV1 = DGV

        Call LoadData()
    End Sub

    Private Sub LoadData()
        dtData = CCommand.ExecDataAdapter(0, "SELECT HeirsName FROM Heirs WHERE HeirsID >= 0 ORDER BY HeirsID ASC")
        ht = CCommand.ExecDataReaderHT(0, "SELECT HeirsID,HeirsName FROM Heirs WHERE HeirsID >= 0 ORDER BY HeirsID ASC")

        dtData.Columns.Add("JumlahAhliWaris")
        ' Drops the first and last heirs in ID order, so a query result with fewer than two rows
        ' makes these calls fail.
        dtData.Rows.RemoveAt(0)
        dtData.Rows.RemoveAt(dtData.Rows.Count - 1)

        For i = 0 To dtData.Rows.Count - 1
            dtData.Rows(i).Item(1) = 0
        Next

        DGV.DataSource = dtData
        DGV.Columns.Item(0).Frozen = True
        DGV.Columns.Item(0).Width = 127
        DGV.Columns.Item(0).HeaderText = "Ahli Waris"
        DGV.Columns.Item(1).HeaderText = "Jumlah"

    End Sub

    Private Sub DGV_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellContentClick

    End Sub

    Private Sub DGV_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellValueChanged

        If Not e.RowIndex = -1 Then
            ' Non-numeric input is reset to 0, and that assignment raises this event again, so the
            ' callback also receives 0.
            If Not IsNumeric(DGV.Rows(e.RowIndex).Cells(1).Value) Then
                DGV.Rows(e.RowIndex).Cells(1).Value = 0
            End If
            If Not Acceptor Is Nothing Then

                Acceptor.Invoke(DGV.Rows(e.RowIndex).Cells(0).Value, DGV.Rows(e.RowIndex).Cells(1).Value)

            End If
        End If
    End Sub
End Class
