' Runs SQL against a database chosen by index and returns a single value, a filled DataTable or a
' success flag. Each shared function builds its own OleDbConnection from
' CConnection.__ConnectionString for that index and opens it for just one call. In Finally it
' disposes the command, then closes and disposes the connection. Errors are never rethrown: the
' message appears in a critical MsgBox and the function returns its fallback value, so callers
' must read failure from the result.
Imports System.Data.OleDb
Imports Aplikasi_Sistem_Waris_Islam.CConnection
Public Class CCommand
    Public Shared Function FExecScalar(ByVal Index As Integer, ByVal SQL As String) As String
        ' Stays Nothing if anything throws, while a query that yields no row or a NULL gives an
        ' empty string, so callers can tell failure from no value.
        Dim vRetVal As String = Nothing
        Dim vConnect As New OleDbConnection(__ConnectionString(Index))
        Dim vCommand As New OleDbCommand

        Try
            With vCommand
                .CommandText = SQL
                .Connection = vConnect
                vConnect.Open()
                Dim v As Object = .ExecuteScalar
                If v Is Nothing Or _
                   IsDBNull(v) = True Then
                    vRetVal = ""
                Else
                    vRetVal = CStr(v)
                End If
                v = Nothing
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not vCommand Is Nothing Then
                vCommand.Dispose()
            End If

            If Not vConnect Is Nothing Then
                vConnect.Close()
            End If

            If Not vConnect Is Nothing Then
                vConnect.Dispose()
            End If
        End Try

        Return vRetVal
    End Function

    Public Shared Function FExecDataAdapter(ByVal Index As Integer, ByVal SQL As String) As DataTable
        ' Created before the Try, so a DataTable, never Nothing, is returned; after an error it
        ' holds only what Fill had loaded, none if Open failed.
        Dim vRetVal As New DataTable
        Dim vConnect As New OleDbConnection(__ConnectionString(Index))
        Dim vCommand As New OleDbCommand
        Try
            With vCommand
                .CommandText = SQL
                .Connection = vConnect
                vConnect.Open()
                Dim vAdapter As New OleDbDataAdapter(vCommand)
                vAdapter.Fill(vRetVal)
                vAdapter.Dispose()
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not vCommand Is Nothing Then
                vCommand.Dispose()
            End If

            If Not vConnect Is Nothing Then
                vConnect.Close()
            End If

            If Not vConnect Is Nothing Then
                vConnect.Dispose()
            End If
        End Try
        Return vRetVal
    End Function

    Public Shared Function FExecNonQuery(ByVal Index As Integer, ByVal SQL As String) As Boolean
        Dim vRetVal As Boolean = False
        Dim vConnect As New OleDbConnection(__ConnectionString(Index))
        Dim vCommand As New OleDbCommand
        Try
            With vCommand
                .CommandText = SQL
                .Connection = vConnect
                vConnect.Open()
                ' The affected-row count is discarded, so an UPDATE or DELETE matching no rows
                ' still yields True; False means only that an exception occurred.
                .ExecuteNonQuery()
                vRetVal = True
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not vCommand Is Nothing Then
                vCommand.Dispose()
            End If

            If Not vConnect Is Nothing Then
                vConnect.Close()
            End If

            If Not vConnect Is Nothing Then
                vConnect.Dispose()
            End If
        End Try
        Return vRetVal
    End Function
End Class
