' Runs SQL against connections registered in CConnection, opening a new OleDbConnection from the
' connection string at the given index for each call. Each method executes its statement, then
' closes and disposes the command and connection in Finally. Errors are shown in a critical
' message box rather than thrown, so callers learn of a failure only through the return value.
' That value is Nothing for ExecScalar, False for ExecNonQuery and ExecInsertOrUpdate, and an
' empty or partly filled table or hashtable for the reader methods. ExecInsertOrUpdate builds its
' parameterised statement through the private GenerateSQLInsertCommand, and CompactDatabase
' compacts the Access file beside the executable through Access automation.
Imports System.IO.Directory
Imports System.IO.File
Imports System.IO
Imports System.Data
Imports System.Data.OleDb

Public Class CCommand

    ''' <summary>
    ''' Function to compact MsAccess database
    ''' </summary>
    ''' <param name="IsShowErrorMessage">Indicator to show error message box</param>
    Public Shared Sub CompactDatabase(Optional ByVal IsShowErrorMessage As Boolean = False)

        Dim oAccess As Access.Application
        Dim TempFile As String
        Try
            ' The name only has to be unused: DBEngine.CompactDatabase writes to a new file and
            ' fails if the destination already exists, hence the loop that redraws the random
            ' number until no such file exists in the current directory.
            TempFile = GetCurrentDirectory & "\temp" & CGeneral.GetRandomNumber & ".ldb"
            While File.Exists(TempFile) = True
                TempFile = GetCurrentDirectory & "\temp" & CGeneral.GetRandomNumber & ".ldb"
            End While
            oAccess = New Access.Application
            ' The database is the one beside the executable, which FormMain opens.
            oAccess.DBEngine.CompactDatabase(Application.StartupPath & "\Sistem Waris.mdb", TempFile)
            Copy(TempFile, Application.StartupPath & "\Sistem Waris.mdb", True)
            File.Delete(TempFile)
        Catch ex As Exception
            ' Any failure while compacting, copying back or deleting the temp file is swallowed;
            ' it is reported only when IsShowErrorMessage is True.
            If IsShowErrorMessage = True Then
                MsgBox("Cannot compact database : " & vbNewLine & ex.Message, MsgBoxStyle.Critical)
            End If
        End Try
    End Sub

#Region "Sql Processing command"
    ''' <summary>
    ''' Returns the first column of the first row as a string. No row (Nothing) and a database NULL
    ''' (DBNull) both map to NullValue, so a lookup matching no record returns "" by default. On an
    ''' exception the result is Nothing instead, which lets callers tell an error apart from an
    ''' empty result.
    ''' </summary>
    Public Shared Function ExecScalar(ByVal ConnectionIndex As Integer, ByVal SQL As String, Optional ByVal NullValue As String = "") As String

        Dim oCommand As OleDbCommand
        Dim oConnection As OleDbConnection

        Dim oResult As Object
        Dim nRowAffected As Integer
        Dim sReturn As String = Nothing

        oConnection = New OleDbConnection(CConnection._ConnectionString(ConnectionIndex))
        oCommand = New OleDbCommand
        Try
            oCommand.CommandText = SQL
            oCommand.Connection = oConnection
            oConnection.Open()

            oResult = oCommand.ExecuteScalar()

            nRowAffected = If(oResult IsNot Nothing AndAlso Not IsDBNull(oResult), 1, 0)

            ' nRowAffected is 1 or 0 and is converted to Boolean here. The assignment below
            ' converts the result implicitly to a string, so numbers and dates come back as text.
            If nRowAffected Then
                sReturn = oResult ' success

            Else
                sReturn = NullValue
            End If

            oResult = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not oCommand Is Nothing Then
                oCommand.Dispose()
            End If
            If Not oConnection Is Nothing Then
                oConnection.Close()
                oConnection.Dispose()
            End If
        End Try

        Return sReturn
    End Function

    ''' <summary>
    ''' Fills a new DataTable through an adapter on an already opened connection. On failure the
    ''' table returned is empty or holds the rows filled before the error, which looks like a normal
    ''' result to the caller.
    ''' </summary>
    Public Shared Function ExecDataAdapter(ByVal ConnectionIndex As Integer, ByVal SQL As String) As DataTable
        Dim oCommand As OleDbCommand
        Dim oConnection As OleDbConnection

        Dim oAdapter As OleDbDataAdapter
        Dim oDT As New DataTable

        oConnection = New OleDbConnection(CConnection._ConnectionString(ConnectionIndex))
        oCommand = New OleDbCommand

        Try
            oCommand.CommandText = SQL
            oCommand.Connection = oConnection
            oConnection.Open()

            oAdapter = New OleDbDataAdapter(oCommand)
            oAdapter.Fill(oDT)
            oAdapter.Dispose()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not oCommand Is Nothing Then
                oCommand.Dispose()
            End If
            If Not oConnection Is Nothing Then
                oConnection.Close()
                oConnection.Dispose()
            End If
        End Try

        Return oDT
    End Function

    ''' <summary>
    ''' Builds the table by hand from a data reader instead of an adapter. Columns are created from
    ''' the reader's names and field types, and each row is copied value by value by ordinal.
    ''' </summary>
    Public Shared Function ExecDataReader(ByVal ConnectionIndex As Integer, ByVal SQL As String) As DataTable

        Dim oCommand As OleDbCommand
        Dim oConnection As OleDbConnection

        Dim oReader As OleDbDataReader
        Dim oDT As New DataTable
        Dim oDR As DataRow

        Dim nFields As Integer
        Dim nColumn As Integer

        oConnection = New OleDbConnection(CConnection._ConnectionString(ConnectionIndex))
        oCommand = New OleDbCommand

        Try
            oCommand.CommandText = SQL
            oCommand.Connection = oConnection
            oConnection.Open()
            oReader = oCommand.ExecuteReader

            nFields = oReader.FieldCount
            For nColumn = 0 To nFields - 1
                ' A repeated column name, such as two ID columns from a join, would make Add
                ' throw. The duplicate is therefore added with no name and the table gives it a
                ' default one; it still sits at the same ordinal, which the row copy below relies
                ' on.
                If oDT.Columns.Contains(oReader.GetName(nColumn)) Then
                    oDT.Columns.Add(Nothing, oReader.GetFieldType(nColumn))
                Else
                    oDT.Columns.Add(oReader.GetName(nColumn), oReader.GetFieldType(nColumn))
                End If
            Next
            While (oReader.Read)
                oDR = oDT.NewRow

                For nColumn = 0 To nFields - 1

                    ' Database NULLs arrive as DBNull and are stored as such.
                    oDR(nColumn) = oReader.GetValue(nColumn)
                Next
                oDT.Rows.Add(oDR)
            End While
            oReader.Close()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not oCommand Is Nothing Then
                oCommand.Dispose()
            End If
            If Not oConnection Is Nothing Then
                oConnection.Close()
                oConnection.Dispose()
            End If
        End Try

        Return oDT
    End Function

    ''' <summary>
    ''' Maps the first column of each row to the second, so the query must return at least two
    ''' columns. A repeated key makes Hashtable.Add throw, which ends the read; after the message
    ''' box, the table holds only the pairs read before that row.
    ''' </summary>
    Public Shared Function ExecDataReaderHT(ByVal ConnectionIndex As Integer, ByVal SQL As String) As Hashtable


        Dim oCommand As OleDbCommand
        Dim oConnection As OleDbConnection

        Dim oReader As OleDbDataReader
        Dim oHT As New Hashtable

        oConnection = New OleDbConnection(CConnection._ConnectionString(ConnectionIndex))
        oCommand = New OleDbCommand

        Try
            oCommand.CommandText = SQL
            oCommand.Connection = oConnection
            oConnection.Open()
            oReader = oCommand.ExecuteReader
            While (oReader.Read)
                oHT.Add(oReader.GetValue(0), oReader.GetValue(1))
            End While
            oReader.Close()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not oCommand Is Nothing Then
                oCommand.Dispose()
            End If
            If Not oConnection Is Nothing Then
                oConnection.Close()
                oConnection.Dispose()
            End If
        End Try

        Return oHT
    End Function

    ''' <summary>
    ''' Returns True once ExecuteNonQuery completes, whatever the affected-row count, so an UPDATE
    ''' or DELETE that matches no rows still reports success.
    ''' </summary>
    Public Shared Function ExecNonQuery(ByVal ConnectionIndex As Integer, ByVal SQL As String) As Boolean

        Dim oCommand As OleDbCommand
        Dim oConnection As OleDbConnection

        Dim bRet As Boolean = False


        oConnection = New OleDbConnection(CConnection._ConnectionString(ConnectionIndex))
        oCommand = New OleDbCommand
        Try
            oCommand.CommandText = SQL
            oCommand.Connection = oConnection
            oConnection.Open()
            oCommand.ExecuteNonQuery()
            bRet = True
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not oCommand Is Nothing Then
                oCommand.Dispose()
            End If
            If Not oConnection Is Nothing Then
                oConnection.Close()
                oConnection.Dispose()
            End If
        End Try

        Return bRet
    End Function

#End Region

#Region "Enum byte"
    ''' <summary>
    ''' Selects which statement GenerateSQLInsertCommand builds and ExecInsertOrUpdate runs.
    ''' </summary>
    Public Enum InsertOrUpdate As Integer
        Insert = 0
        Update = 1
    End Enum

#End Region

#Region "Insert Command Generator"

    Private Shared Function GenerateSQLInsertCommand(ByVal TableName As String, _
    ByVal FieldValues As CGeneral.TwoArraylist, _
    ByVal InsertOrUpdate As InsertOrUpdate, _
    Optional ByVal SQLWhere As String = "") As OleDbCommand

        Dim oCommand As New OleDbCommand
        Dim nCount As Integer


        Dim sFields As String = Nothing
        Dim sValues As String = Nothing
        Dim sSQL As String = Nothing

        Select Case InsertOrUpdate
            Case InsertOrUpdate.Insert

                For nCount = 0 To (FieldValues.Count - 1)
                    ' For fields Name and Age this gives "Name,Age," and "@PName,@PAge," with
                    ' parameters @PName and @PAge added in that order.
                    sFields = sFields & FieldValues(nCount) & ","
                    sValues = sValues & "@P" & FieldValues(nCount) & ","
                    oCommand.Parameters.AddWithValue("@P" & FieldValues(nCount), FieldValues.Item2(nCount))
                Next
                ' After the loop nCount equals FieldValues.Count, so the trailing comma is trimmed
                ' only when at least one field was added. With no fields the strings are still
                ' Nothing and Remove would fail.
                If nCount > 0 Then
                    sFields = sFields.Remove(sFields.Length - 1, 1)
                    sValues = sValues.Remove(sValues.Length - 1, 1)
                End If

                oCommand.CommandText = "INSERT INTO " & TableName & "(" & sFields & ") VALUES (" & sValues & ")"

            Case InsertOrUpdate.Update

                For nCount = 0 To (FieldValues.Count - 1)
                    sSQL = sSQL & FieldValues(nCount) & " = @P" & FieldValues(nCount) & ","
                    oCommand.Parameters.AddWithValue(FieldValues(nCount), FieldValues.Item2(nCount))
                Next
                If nCount > 0 Then
                    sSQL = sSQL.Remove(sSQL.Length - 1, 1)
                End If
                ' SQLWhere is appended directly after the last assignment, so it must start with a
                ' space: " WHERE ID = 3" gives "UPDATE T SET Name = @PName WHERE ID = 3". With the
                ' default "" every row in the table is updated.
                oCommand.CommandText = "UPDATE " & TableName & " SET " & sSQL & SQLWhere
        End Select

        Return oCommand
    End Function

    ''' <summary>
    ''' Runs the generated INSERT or UPDATE on its own connection and returns True only if it
    ''' executes without an exception; the affected-row count is not checked.
    ''' </summary>
    Public Shared Function ExecInsertOrUpdate(ByVal ConnectionIndex As Integer, ByVal TableName As String, _
                                    ByVal FieldValues As CGeneral.TwoArraylist, ByVal InsertOrUpdate As InsertOrUpdate, _
                                    Optional ByVal SQLWhere As String = "") As Boolean


        Dim oCommand As OleDbCommand
        Dim oConnection As OleDbConnection

        Dim bRet As Boolean = False


        oConnection = New OleDbConnection(CConnection._ConnectionString(ConnectionIndex))
        oCommand = New OleDbCommand
        Try
            ' The command built here replaces the one created above. The connection is attached
            ' only after generation because GenerateSQLInsertCommand returns a command without
            ' one.
            oCommand = GenerateSQLInsertCommand(TableName, FieldValues, InsertOrUpdate, SQLWhere)
            oCommand.Connection = oConnection
            oConnection.Open()
            oCommand.ExecuteNonQuery()
            bRet = True
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not oCommand Is Nothing Then
                oCommand.Dispose()
            End If
            If Not oConnection Is Nothing Then
                oConnection.Close()
                oConnection.Dispose()
            End If
        End Try

        Return bRet
    End Function

#End Region

End Class
