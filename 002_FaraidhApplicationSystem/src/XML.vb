' Saves and loads a DataTable as XML, returning False on failure instead of throwing. It also
' points a WebBrowser at a file next to the executable, whose folder AmbilNamaFolder works out.
Imports system.IO
Public Class XML

   Public Shared Function LoadXML(ByRef DataTablex As DataTable, ByVal FileName As String) As Boolean

      Try
         DataTablex.ReadXml(FileName)
         Return True
      Catch ex As Exception
         Return False
      End Try

   End Function

   Public Shared Function SaveXML(ByVal DataTablex As DataTable, ByVal TableName As String, ByVal FileName As String) As Boolean

      Try
         DataTablex.TableName = TableName
         ' Writing the schema lets ReadXml rebuild the columns and their types into an empty
         ' table.
         DataTablex.WriteXml(FileName, XmlWriteMode.WriteSchema)
         Return True
      Catch ex As Exception
         Return False
      End Try

   End Function

   Public Shared Function LoadNewURL(ByVal WB As WebBrowser, ByVal FileName As String) As Boolean

      Dim u As Uri = WB.Url

      Dim alamatWeb As String = ""

      alamatWeb = XML.AmbilNamaFolder(Application.ExecutablePath)
      alamatWeb = alamatWeb & FileName
      WB.Navigate(alamatWeb)
      Return True

   End Function

   Public Shared Function AmbilNamaFolder(ByVal Input As String) As String

      Dim ArrayString() As String
      Dim AlamatWeb As String
      Dim i As Integer = 0

      ArrayString = Split(Input, "\")

      ' Keeps every segment but the last, each followed by a backslash, so C:\App\run.exe gives
      ' C:\App\.
      For i = 0 To ArrayString.Length - 2
         AlamatWeb = AlamatWeb + ArrayString(i) + "\"
      Next

      Return AlamatWeb

   End Function

End Class
