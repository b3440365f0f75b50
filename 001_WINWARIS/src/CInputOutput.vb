' Static helpers for a desktop app: probing a URL by requesting it, splitting backslash-separated
' paths, reading a file into bytes, and tidying a per-user temp folder. CreateTempFolder fills
' TempPath with a copy of the application's Images folder. DeleteTempFiles later removes files
' whose names start with "temp" or "~$" from both the application directory and TempPath. Several
' helpers swallow exceptions, so failures show up as Nothing, False or files silently left in
' place.
Imports System.IO
Imports System.Diagnostics
Imports System.Net
Public Class CInputOutput

    ''' <summary>
    ''' Ends with a backslash so file names can be appended directly.
    ''' </summary>
    Public Shared TempPath As String = IO.Path.Combine(IO.Path.GetTempPath(), "WINWARIS") & "\"
    Public Shared Function CheckURL(ByVal psUrl As String) As Boolean

        ' The Uri is built outside the Try, so a malformed URL throws to the caller instead of
        ' returning False.
        Dim oUrlUri As New Uri(psUrl)
        Dim oReqForm As WebRequest = WebRequest.Create(oUrlUri)
        Dim oResponse As WebResponse = Nothing

        ' Reachable means GetResponse returned without throwing; WebRequest throws on HTTP error
        ' statuses, so those also return False.
        Try
            oResponse = oReqForm.GetResponse

            oResponse.Close()
            oReqForm = Nothing

            Return (True)

        Catch oException As Exception

            If Not oResponse Is Nothing Then oResponse.Close()
            oReqForm = Nothing

            Return (False)

        End Try

    End Function
    Public Shared Function GetDirectoryName(ByVal Input As String) As String
        Dim fullPath As String()
        Dim x As Integer = 0
        Dim strFinal As String = Nothing

        ' Keeps every segment but the last, each followed by a backslash: "C:\a\b.txt" gives
        ' "C:\a\"; input without a backslash gives Nothing.
        fullPath = Split(Input, "\")
        For x = 0 To fullPath.Length - 2
            strFinal = strFinal & fullPath(x) & "\"
        Next
        Return strFinal
    End Function
    Public Shared Function GetDirectoryPath(ByVal Path As String) As String
        ' Drops trailing characters until the path ends in a separator, e.g. "C:\app\x.exe"
        ' becomes "C:\app\".
        While (Path.EndsWith("\") = False AndAlso Path.EndsWith(IO.Path.DirectorySeparatorChar) = False)
            Path = Path.Remove(Path.Length - 1, 1)
        End While
        Return Path
    End Function
    Public Shared Function GetApplicationDirectoryPath() As String
        Return GetDirectoryPath(Application.ExecutablePath)
    End Function
    Public Shared Function GetFileExtension(ByVal Path As String) As String
        If (Not Path.Contains(".")) Then Return Nothing
        ' Returns the text after the last dot anywhere in the path, so "a.b.txt" gives "txt".
        Dim arr As String() = Split(Path, ".")
        If (arr.Length > 1) Then
            Return (arr(arr.Length - 1))
        Else
            Return Nothing
        End If
    End Function
    Public Shared Function GetFileNameOnly(ByVal Path As String, Optional WithExtension As Boolean = False) As String
        Dim arr As String() = Split(Path, "\")
        If (WithExtension = True) Then
            Return (arr(arr.Length - 1))
        Else
            ' Takes the text before the first dot, so "a.b.txt" gives "a".
            Return Split(arr(arr.Length - 1), ".")(0)
        End If
    End Function
    Public Shared Sub RunURL(ByVal URL As String)
        Process.Start(URL)
    End Sub
    Public Shared Sub DeleteFiles(ByVal DirectoryPath As String, ByVal ContainsFileText As String)
        Dim fls As Array = Directory.GetFiles(DirectoryPath)
        For x = 0 To fls.Length - 1
            Try
                ' Contains tests the full path, so text that occurs in DirectoryPath matches every
                ' file.
                If File.Exists(fls(x)) AndAlso CStr(fls(x)).Contains(ContainsFileText) Then
                    File.Delete(fls(x))
                End If
            Catch
            End Try
        Next
    End Sub
    Public Shared Sub DeleteTempFiles()
        Dim fls As Array
        Dim fstr As Array
        Dim dstr As Array

        Dim fls1 As Array = System.IO.Directory.GetFiles(GetApplicationDirectoryPath())
        For f = 0 To fls1.Length - 1
            Try
                ' Separators are turned into backslashes before the last segment, the bare file
                ' name, is tested for its prefix.
                fstr = Split(Replace(fls1(f), IO.Path.DirectorySeparatorChar, "\"), "\")
                If Mid(fstr(fstr.Length - 1), 1, 4) = "temp" Or Mid(fstr(fstr.Length - 1), 1, 2) = "~$" Then File.Delete(fls1(f))
            Catch

            End Try
        Next

        ' GetFiles sits outside any Try, so TempPath must already exist, as CreateTempFolder
        ' ensures.
        fls = System.IO.Directory.GetFiles(TempPath)
        For d = 0 To fls.Length - 1
            Try
                dstr = Split(Replace(fls(d), IO.Path.DirectorySeparatorChar, "\"), "\")
                If Mid(dstr(dstr.Length - 1), 1, 4) = "temp" Or Mid(dstr(dstr.Length - 1), 1, 2) = "~$" Then File.Delete(fls(d))
            Catch

            End Try
        Next
    End Sub
    Public Shared Function FileToByte(ByVal Filename As String) As Byte()
        Dim B() As Byte = Nothing
        Try
            Dim FS As New System.IO.FileStream(Filename, IO.FileMode.Open, IO.FileAccess.Read)
            ' ReDim takes the upper bound, so a 10-byte file gives B(0 To 9).
            ReDim B(CInt(FS.Length) - 1)
            FS.Read(B, 0, CInt(FS.Length))
            FS.Close()
            FS.Dispose()
        Catch ex As Exception
            B = Nothing
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
        End Try
        Return B
    End Function
    Public Shared Sub CreateTempFolder()
        Try
            If Not System.IO.Directory.Exists(TempPath) Then System.IO.Directory.CreateDirectory(TempPath)
            Dim root As String = TempPath & "\Images"

            ' Images are copied only when the folder is first created, so an existing folder is
            ' never refreshed. It is created only once the application's Images folder is read.
            If Not System.IO.Directory.Exists(root) Then
                Dim appdt As String = GetApplicationDirectoryPath() & "\Images"
                Dim s As String
                Dim fls As String() = System.IO.Directory.GetFiles(appdt)
                System.IO.Directory.CreateDirectory(root)
                For i = 0 To fls.Length - 1
                    s = fls(i)
                    ' Overwrite is True, so a file already in the target folder is replaced.
                    System.IO.File.Copy(s, root & "\" & System.IO.Path.GetFileName(fls(i)), True)
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
