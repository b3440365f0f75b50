''' <summary>
''' Keeps per-database connection settings in parallel shared ArrayLists, where one index across all
''' lists describes one database, and turns that index into an OLE DB connection string for
''' CCommand. The server, database, user and password lists are assigned whole through the shared
''' properties and must be filled before a string is requested.
''' </summary>
Public Class CConnection
    Private Shared vServerType As ArrayList = Nothing
    Private Shared vServerAddress As ArrayList = Nothing
    Private Shared vDatabase As ArrayList = Nothing
    Private Shared vUser As ArrayList = Nothing
    Private Shared vPassword As ArrayList = Nothing

    Enum EServerType
        MsAccess = 0
        MySQL = 1
        SQL = 2
        Oracle = 3
    End Enum


    Shared Property _Server() As ArrayList
        Get
            Return vServerAddress
        End Get

        Set(ByVal Value As ArrayList)
            vServerAddress = Value
        End Set
    End Property

    Shared Property _Database() As ArrayList
        Get
            Return vDatabase
        End Get
        Set(ByVal Value As ArrayList)
            vDatabase = Value
        End Set
    End Property

    Shared Property _User() As ArrayList
        Get
            Return vUser
        End Get
        Set(ByVal Value As ArrayList)
            vUser = Value
        End Set
    End Property

    Shared Property _Password() As ArrayList
        Get
            Return vPassword
        End Get
        Set(ByVal Value As ArrayList)
            vPassword = Value
        End Set
    End Property


    Shared ReadOnly Property __ConnectionString(ByVal Index As String) As String
        Get
            ' The server-type entry at Index picks the format: MsAccess uses only the server entry
            ' as the Jet data source, so index 0 holding MsAccess needs just _Server(0); any other
            ' type joins the server, database, user and password entries at that same index.
            Select Case vServerType(Index)
                Case EServerType.MsAccess
                    Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _Server(Index)
                Case Else
                    Return "data source=" & _Server(Index) & _
                          ";persist security info=True;initial catalog=" & _Database(Index) & _
                          ";user id=" & _User(Index) & _
                          ";password=" & _Password(Index)
            End Select
        End Get
    End Property
End Class
