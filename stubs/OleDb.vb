' Stand-in for the Jet OLE DB provider (System.Data.OleDb), which Mono does not implement. It keeps
' the members the parts' CCommand classes call and hands the work on to SQLite through
' Mono.Data.Sqlite. The classes stand in the global namespace, so that a project referencing this
' library finds them before its files' "Imports System.Data.OleDb".
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Public Class OleDbConnection
    Implements IDisposable

    Friend ReadOnly Inner As SqliteConnection
    Private ReadOnly _file As String

    ''' <summary>
    ''' Only the Data Source of a Jet connection string is used: it names the database file.
    ''' </summary>
    Public Sub New(ByVal connectionString As String)
        Dim builder As New Common.DbConnectionStringBuilder()
        builder.ConnectionString = connectionString
        _file = CStr(builder("Data Source"))
        Inner = New SqliteConnection("Data Source=" & _file)
    End Sub

    ''' <summary>
    ''' A database file that does not exist yet is created from the script of the same name ending
    ''' in ".sql" beside it, when there is one.
    ''' </summary>
    Public Sub Open()
        Dim script As String = Path.ChangeExtension(_file, ".sql")
        Dim isNew As Boolean = Not File.Exists(_file) AndAlso File.Exists(script)
        Inner.Open()
        If isNew Then
            Using create As New SqliteCommand(File.ReadAllText(script), Inner)
                create.ExecuteNonQuery()
            End Using
        End If
    End Sub

    Public Sub Close()
        Inner.Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Inner.Dispose()
    End Sub
End Class

Public Class OleDbCommand
    Implements IDisposable

    Friend ReadOnly Inner As New SqliteCommand()

    Public Property CommandText As String
        Get
            Return Inner.CommandText
        End Get
        Set(ByVal value As String)
            Inner.CommandText = value
        End Set
    End Property

    Public WriteOnly Property Connection As OleDbConnection
        Set(ByVal value As OleDbConnection)
            Inner.Connection = value.Inner
        End Set
    End Property

    Public ReadOnly Property Parameters As New OleDbParameterCollection()

    ''' <summary>
    ''' OLE DB binds parameters by position, whatever their names: the n-th placeholder of the text
    ''' takes the n-th parameter.
    ''' </summary>
    Friend Function Bound() As SqliteCommand
        If Parameters.Values.Count > 0 AndAlso Inner.Parameters.Count = 0 Then
            Dim n As Integer = -1
            Inner.CommandText = Regex.Replace(Inner.CommandText, "[@?]\w*", Function(m)
                                                                              n += 1
                                                                              Return "@p" & n
                                                                          End Function)
            For i As Integer = 0 To Parameters.Values.Count - 1
                Inner.Parameters.Add(New SqliteParameter("@p" & i, Parameters.Values(i)))
            Next
        End If
        Return Inner
    End Function

    Public Function ExecuteScalar() As Object
        Return Bound().ExecuteScalar()
    End Function

    Public Function ExecuteNonQuery() As Integer
        Return Bound().ExecuteNonQuery()
    End Function

    Public Function ExecuteReader() As OleDbDataReader
        Return New OleDbDataReader(Bound().ExecuteReader())
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Inner.Dispose()
    End Sub
End Class

Public Class OleDbParameterCollection
    Friend ReadOnly Values As New List(Of Object)

    Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
        Values.Add(value)
    End Sub
End Class

Public Class OleDbDataReader
    Private ReadOnly _reader As SqliteDataReader

    Friend Sub New(ByVal reader As SqliteDataReader)
        _reader = reader
    End Sub

    Public ReadOnly Property FieldCount As Integer
        Get
            Return _reader.FieldCount
        End Get
    End Property

    Public Function GetName(ByVal i As Integer) As String
        Return _reader.GetName(i)
    End Function

    Public Function GetFieldType(ByVal i As Integer) As Type
        Return _reader.GetFieldType(i)
    End Function

    Public Function GetValue(ByVal i As Integer) As Object
        Return _reader.GetValue(i)
    End Function

    Public Function Read() As Boolean
        Return _reader.Read()
    End Function

    Public Sub Close()
        _reader.Close()
    End Sub
End Class

Public Class OleDbDataAdapter
    Implements IDisposable

    Private ReadOnly _adapter As SqliteDataAdapter

    Public Sub New(ByVal command As OleDbCommand)
        _adapter = New SqliteDataAdapter(command.Bound())
    End Sub

    Public Function Fill(ByVal table As DataTable) As Integer
        Return _adapter.Fill(table)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        _adapter.Dispose()
    End Sub
End Class
