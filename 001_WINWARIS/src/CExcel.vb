Imports micexcel = Microsoft.Office.Interop.Excel
' Tambahkan References -> Tab COM -> Microsoft Office [ver] Object Library
Public Class CExcel
    ''' <summary>
    ''' On success Excel stays open and visible for the user. Excel is quit only when opening or
    ''' reading the file fails.
    ''' </summary>
    Public Shared Sub OpenExcel(ByVal FileName As String)
        Try
            ' Membuat variable :.
            ' Application mewakili Microsoft Excel.
            ' Workbooks mewakili kumpulan file-file excel yang sedang terbuka. misalnya: File1, File2, File3 dan seterusnya.
            ' Workbook mewakili file excel yang sedang terbuka saat ini. misalnya: File1
            ' Worksheets mewakili kumpulan sheet dalam Workbook saat ini. misalnya: Sheet1, Sheet2, Sheet3 dan seterusnya.
            ' Worksheet mewakili sheet file saat ini yang sedang diolah. misalnya: Sheet3.
            Dim Excel As New micexcel.ApplicationClass
            Dim workbook As micexcel.Workbook = Nothing
            Dim worksheet As micexcel.Worksheet = Nothing
            Try
                ' Mempersiapkan Excel Application
                Excel.Visible = True
                ' Stops Excel prompts from blocking this code while it works.
                Excel.DisplayAlerts = False

                ' Membuka File Excel.
                Excel.Workbooks.Open(FileName)

                ' Mengakses buku (file) 1.
                workbook = Excel.Workbooks(1)

                ' Mengakses sheet 1.
                worksheet = workbook.Worksheets(1)

                For Each shp As micexcel.Shape In worksheet.Shapes
                Next
            Catch ex As Exception
                If Excel IsNot Nothing Then Excel.Quit()
                CGeneral.ReleaseComObject(Excel)
                CGeneral.ReleaseComObject(workbook)
                CGeneral.ReleaseComObject(worksheet)
                Excel = Nothing
                workbook = Nothing
                worksheet = Nothing
                GC.Collect()
                MsgBox(ex.Message, vbCritical)
            End Try

        Catch ex As Exception
            ' Reached when the Excel instance cannot be created, for example when Excel is not
            ' installed.
            MsgBox("Microsoft Excel belum ada atau tidak ter-install" & vbCrLf & vbCrLf & ex.Message, vbCritical)
        End Try
    End Sub
    ''' <summary>
    ''' Layout: title merged across row 3, column names in row 5, data from row 6. Example: 3
    ''' columns and 4 rows give headers in A5:C5 and data in A6:C9.
    ''' </summary>
    Public Shared Sub DataTableToExcel(ByVal dt As DataTable, Optional ByVal SheetName As String = "$Sheet1", Optional ByVal TitleText As String = "", Optional ByVal TitleHeight As Integer = 0, Optional ByVal SaveFilePath As String = "")
        Dim Excel As New micexcel.ApplicationClass
        Dim Workbook As micexcel.Workbook = Nothing
        Dim Worksheet As micexcel.Worksheet = Nothing
        Dim Range As micexcel.Range = Nothing
        Dim Succeed As Boolean = False
        Try
            ' Mempersiapkan Excel Application
            Excel.Visible = True
            Excel.DisplayAlerts = False

            ' Membuat File Excel baru.
            Workbook = Excel.Workbooks.Add

            ' Membuat sheet baru
            Worksheet = Workbook.Worksheets.Add

            ' Merubah nama sheet baru dari Sheet1 ke SheetName.
            Worksheet.Name = SheetName

            'Mengambil interface Range sel/cell dalam format Range.
            Range = Worksheet.Cells

            ' The header row is RowStart - 1. The title stays at row 3 whatever RowStart is.
            Dim RowStart As Integer = 6 ' di row ke-6.
            Dim ColumnCount As Integer = dt.Columns.Count
            Dim RowCount As Integer = dt.Rows.Count

            ' Membuat judul.
            Dim MyRange = Worksheet.Range(Range(3, 1), Range(3, ColumnCount))
            MyRange.Select()
            MyRange.Merge()
            MyRange.HorizontalAlignment = micexcel.XlHAlign.xlHAlignCenter
            MyRange.VerticalAlignment = micexcel.XlHAlign.xlHAlignCenter
            MyRange.Font.Bold = True
            MyRange.Font.Size = 10
            MyRange = Nothing

            ' Only the top-left cell of a merged range shows its value.
            Range(3, 1) = TitleText ' Cells(3, 1) artinya row-3, column-A atau disebut juga kolom A baris ke 3.

            ' Membuat baris judul dari nama-nama column misalnya: NIM, NAMA, JENIS_KELAMIN dan seterusnya.
            For Column As Integer = 0 To ColumnCount - 1
                Range(RowStart - 1, Column + 1) = dt.Columns(Column).ColumnName
            Next

            ' Memformat baris judul.
            Dim MyRange2 = Worksheet.Range(Range(RowStart - 1, 1), Range(RowStart - 1, ColumnCount))
            MyRange2.Font.Size = 8
            MyRange2.Font.Bold = True
            MyRange2.HorizontalAlignment = micexcel.XlHAlign.xlHAlignCenter
            MyRange2.VerticalAlignment = micexcel.XlHAlign.xlHAlignCenter
            MyRange2.Borders.LineStyle = micexcel.XlLineStyle.xlDouble
            MyRange2 = Nothing

            ''''''''''''''''  Bagian Data DataTable  ''''''''''''''''
            For Row As Integer = 0 To RowCount - 1
                Dim DR As DataRow = dt.Rows(Row)
                Dim ItemArray() As Object = DR.ItemArray
                For Column As Integer = 0 To UBound(ItemArray)
                    ' The leading apostrophe stores the value as text, so leading zeros and digit
                    ' strings are not turned into numbers or dates. A DBNull value becomes empty
                    ' text.
                    Range(Row + RowStart, Column + 1) = "'" & ItemArray(Column).ToString ' karakter " ' " merupakan penanda pada excel bahwa data dibaca sebagai string.
                Next
            Next

            ''''''''''''''''  Akhir Bagian Data DataTable  ''''''''''''''''

            ' Merapikan tampilan.
            Dim MyRange3 = Worksheet.Range(Range(RowStart, 1), Range(RowStart - 1 + RowCount, ColumnCount))
            MyRange3.HorizontalAlignment = micexcel.XlHAlign.xlHAlignLeft
            MyRange3.VerticalAlignment = micexcel.XlHAlign.xlHAlignCenter
            MyRange3.Borders.LineStyle = micexcel.XlLineStyle.xlContinuous
            MyRange3.Font.Size = 8
            MyRange3 = Nothing


            ' menyesuaikan kolom dan baris dengan konten.
            Worksheet.Columns.EntireColumn.AutoFit()
            Worksheet.Rows.EntireRow.AutoFit()
            ' Wrapping is set after AutoFit, so column widths are measured from unwrapped text.
            Worksheet.Rows.EntireRow.WrapText = True

            ' A TitleHeight of 0 keeps the auto-fitted height of the title row.
            If TitleHeight <> 0 Then
                Worksheet.Range(Range(3, 1), Range(3, ColumnCount)).RowHeight = TitleHeight
            End If

            ' A path given saves the workbook there; with none it is left unsaved for the user.
            If SaveFilePath <> "" Then Workbook.SaveAs(SaveFilePath)
            Succeed = True
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical)
        Finally
            ' On success Excel is left open for the user. References are released either way so
            ' Excel can close once the user exits.
            If Excel IsNot Nothing AndAlso Not Succeed Then Excel.Quit()
            CGeneral.ReleaseComObject(Range)
            CGeneral.ReleaseComObject(Worksheet)
            CGeneral.ReleaseComObject(Workbook)
            CGeneral.ReleaseComObject(Excel)
            Workbook = Nothing
            Worksheet = Nothing
            Range = Nothing
            GC.Collect()
        End Try
    End Sub
End Class
