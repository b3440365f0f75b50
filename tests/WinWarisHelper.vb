Imports Faraidh_Application_System

''' <summary>
''' Drives 001's FormMain as a user would; its results open in FormResult.
''' </summary>
Public Module WinWarisHelper
    ''' <summary>
    ''' Starts 001's FormMain on a database made afresh from its script.
    ''' </summary>
    Public Function OpenWinWaris(Optional ByVal fresh As Boolean = True) As WINWARIS.FormMain
        If fresh Then IO.File.Delete("Sistem Waris.mdb")
        Dim form As New WINWARIS.FormMain()
        form.Show()
        Application.DoEvents()
        Return form
    End Function
End Module
