''' <summary>
''' Keeps a shared registry of database connections as five parallel lists: server type, server,
''' database, user and password. The same index in every list describes one connection.
''' AddConnection appends one value to each list, so the indices stay aligned, and MakeConnection
''' clears everything first, leaving a single connection at index 0. _ConnectionString reads one
''' index and builds either an OLE DB string for Access or a server-style string. All state is
''' Shared, so every caller in the program sees the same lists.
''' </summary>
Public Class CConnection
    Shared vConnectionString As String
    Public Enum ServerType
        MsAccess2000
        MsAccess2003
        MsAccess2007
        MySQL
        SQL
        Oracle
    End Enum
    Public Shared Property _ServerType() As ArrayList
        'Aturan membuat Connection String
        Get
            Return vServerType
        End Get
        Set(ByVal value As ArrayList)
            vServerType = value
        End Set
    End Property
    Public Shared Property _Server() As ArrayList
        Get
            Return vServerAddress
        End Get
        Set(ByVal value As ArrayList)
            vServerAddress = value
        End Set
    End Property
    Public Shared Property _Database() As ArrayList
        Get
            Return vDatabase
        End Get
        Set(ByVal value As ArrayList)
            vDatabase = value
        End Set
    End Property
    Public Shared Property _User() As ArrayList
        Get
            Return vUser
        End Get
        Set(ByVal value As ArrayList)
            vUser = value
        End Set
    End Property
    Public Shared Property _Password() As ArrayList
        Get
            Return vPassword
        End Get
        Set(ByVal value As ArrayList)
            vPassword = value
        End Set
    End Property
    Public Shared ReadOnly Property _ConnectionString(ByVal Index As String) As String
        Get
            ' Index arrives as a String and is converted implicitly to the list position, so "0"
            ' selects the first connection; a non-numeric value throws a cast error.
            Select Case vServerType(Index)
                ' For Access types, _Server holds the file path, and the database, user and
                ' password entries are ignored.
                Case Is = ServerType.MsAccess2000, Is = ServerType.MsAccess2003
                    Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _Server(Index)
                Case Is = ServerType.MsAccess2007
                    Return "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & _Server(Index)
                Case Else
                    ' MySQL, SQL and Oracle all fall through to this single format.
                    Return "data source=" & _Server(Index) & ";persist security info=True;initial catalog=" & _Database(Index) & ";user id=" & _User(Index) & ";password=" & _Password(Index)
            End Select
        End Get
    End Property
    Public Shared Sub MakeConnection(ByVal ServerType As ServerType, ByVal Server As String, ByVal Database As String, ByVal User As String, ByVal Password As String)
        ClearConnection()
        AddConnection(ServerType, Server, Database, User, Password)
    End Sub
    Public Shared Sub AddConnection(ByVal ServerType As ServerType, ByVal Server As String, ByVal Database As String, ByVal User As String, ByVal Password As String)
        _Server.Add(Server)
        _Database.Add(Database)
        _User.Add(User)
        _Password.Add(Password)
        _ServerType.Add(ServerType)
    End Sub
    Public Shared Sub ClearConnection()
        vServerAddress.Clear()
        vDatabase.Clear()
        vUser.Clear()
        vPassword.Clear()
        vServerType.Clear()
        _Server.Clear()
        _Database.Clear()
        _User.Clear()
        _Password.Clear()
        _ServerType.Clear()
    End Sub
    ''' <summary>
    ''' Shared initializers run when the class is first used, so these lists exist before any
    ''' property or method touches them even though they are declared last.
    ''' </summary>
    Shared vServerType As New ArrayList()
    Shared vServerAddress As New ArrayList()
    Shared vDatabase As New ArrayList()
    Shared vUser As New ArrayList()
    Shared vPassword As New ArrayList()
   
End Class
