' Stand-in for Microsoft Access (Microsoft.Office.Interop.Access), which cannot be had here. The
' database behind the OLE DB stand-in is a SQLite file, which needs no compaction: CompactDatabase
' copies it to the target, so that the caller's copy back and delete run their course.
Imports System.IO

Namespace Microsoft.Office.Interop.Access

    Public Class Application
        Public ReadOnly Property DBEngine As New DBEngine()
    End Class

    Public Class DBEngine
        Public Sub CompactDatabase(ByVal SrcName As String, ByVal DstName As String)
            File.WriteAllBytes(DstName, File.ReadAllBytes(SrcName))
        End Sub
    End Class

End Namespace
