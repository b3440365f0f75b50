''' <summary>
''' Keeps connection settings in five shared ArrayLists that act as parallel columns: the same index
''' in each list describes one connection. CCommand passes that index to _ConnectionString for every
''' query. AddConnection appends to all five together, MakeConnection resets the registry to a
''' single entry at index 0, and ClearConnection empties it. A connection must be added before any
''' CCommand call uses its index.
''' </summary>
Public Class CConnection
    Private Shared vConnectionString As String

    Public Enum ServerType
        MsAccess2000
        MsAccess2003
        MsAccess2007
        MySQL
        SQL
        Oracle
    End Enum

#Region "Properties"
    ''' <summary>
    ''' The five lists must stay the same length and in step. Replacing one through its property
    ''' setter without the others would pair settings from different connections.
    ''' </summary>
    Private Shared vServerType As New ArrayList
    Private Shared vServerAddress As New ArrayList
    Private Shared vDatabase As New ArrayList
    Private Shared vUser As New ArrayList
    Private Shared vPassword As New ArrayList


    Public Shared Property _ServerType() As ArrayList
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

#End Region


#Region "Generator"

    'Conditional connection string generator
    Public Shared ReadOnly Property _ConnectionString(ByVal Index As String) As String
        Get
            ' Index is declared as String and converted back to a list position, so callers may
            ' pass an Integer, and an index with no entry throws. The stored ServerType is
            ' compared with the enum values to pick the string format.
            Select Case vServerType(Index)
                Case ServerType.MsAccess2000, ServerType.MsAccess2003
                    ' For Access types the server entry is the database file path, and the
                    ' database, user and password entries are ignored.
                    Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _Server(Index)

                Case ServerType.MsAccess2007
                    Return "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & _Server(Index)
                ' Every other type, including MySQL and Oracle, gets the same string with catalog,
                ' user id and password and no Provider.
                Case Else
                    Return "data source=" & _Server(Index) & _
                           ";persist security info=True;initial catalog=" & _Database(Index) & _
                           ";user id=" & _User(Index) & ";password=" & _Password(Index)

            End Select
        End Get

    End Property


    'Command only take one active connection string
    Public Shared Sub MakeConnection(ByVal ServerType As ServerType, ByVal Server As String, _
                                     ByVal Database As String, ByVal User As String, ByVal Password As String)

        ' Clearing first leaves the new settings at index 0, the only valid index afterwards.
        ClearConnection()
        AddConnection(ServerType, Server, Database, User, Password)


    End Sub

    Public Shared Sub AddConnection(ByVal ServerType As ServerType, ByVal Server As String, _
                                     ByVal Database As String, ByVal User As String, ByVal Password As String)

        _Server.Add(Server)
        _Database.Add(Database)
        _User.Add(User)
        _Password.Add(Password)
        _ServerType.Add(ServerType)

    End Sub

    ''' <summary>
    ''' The properties return these same lists, so the second group of Clear calls acts on lists
    ''' already emptied unless a setter has replaced one.
    ''' </summary>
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

#End Region


End Class
