Imports System.Data
Imports System.IO.File
Imports System.IO


Public Class CExcel

    ''' <summary>
    ''' A function to save a excel workbook in datatable format
    ''' </summary>
    ''' <param name="dt">The datatable</param>
    ''' <param name="SheetName">The sheetname as index</param>
    ''' <param name="TitleText">Title at first row (can be empty string)</param>
    ''' <param name="TitleHeight">Title height (0 for autofit)</param>
    ''' <param name="SaveFilePath">File path to save the excel workbook(can be empty string)</param>
    Public Shared Sub DataTableToExcel(ByVal dt As DataTable, Optional ByVal SheetName As String = "$Sheet1", _
                                       Optional ByVal TitleText As String = "", Optional ByVal TitleHeight As Integer = 0, _
                                       Optional ByVal SaveFilePath As String = "")

        Dim oExcel As New Excel.Application
        Dim oBooks As Excel.Workbook = Nothing
        Dim oSheet As Excel.Worksheet = Nothing
        Dim oRange As Excel.Range = Nothing
        Dim blnFileOpen As Boolean = False
        Dim nCount As Integer
        Dim nFiles As Integer
        Dim nColumns As Integer
        Dim nRows As Integer
        ' Layout is title on row 3, column names on row 5 (nRowStart - 1) and data from row 6.
        Dim nRowStart As Integer = 6
        Dim data(0) As Object
        Dim oRow As DataRow
        Try
            oExcel.Visible = True
            oExcel.DisplayAlerts = False

            oBooks = oExcel.Workbooks.Add
            oSheet = CType(oBooks.Worksheets.Add, Excel.Worksheet)
            ' The name must be valid and not already used in the new workbook, or the assignment
            ' throws.
            oSheet.Name = SheetName
            oRange = oSheet.Cells
            nColumns = dt.Columns.Count
            nRows = dt.Rows.Count

            'Create title range
            With oSheet.Range(oRange(3, 1), oRange(3, nColumns))
                ' The merged range spans every column of the table, so the table needs at least
                ' one column.
                .Select()
                .Merge()
                .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                .Font.Bold = True
                .Font.Size = 10
            End With
            'Insert title 
            oRange(3, 1) = TitleText

            'Insert Columns Name
            For nFiles = 0 To nColumns - 1
                oRange(nRowStart - 1, nFiles + 1) = dt.Columns(nFiles).ColumnName
            Next
            'Set design for columns
            With oSheet.Range(oRange(nRowStart - 1, 1), oRange(nRowStart - 1, nColumns))
                .Font.Size = 8
                .Font.Bold = True
                .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                .Borders.LineStyle = Excel.XlLineStyle.xlLineStyleNone
            End With
            'Insert data for rows
            For nCount = 0 To nRows - 1
                oRow = dt.Rows(nCount)
                data = oRow.ItemArray
                For nFiles = 0 To UBound(data)
                    ' The leading apostrophe makes Excel store each value as text, so numbers,
                    ' dates and leading zeros are kept as the table gives them.
                    oRange(nCount + nRowStart, nFiles + 1) = "'" & data(nFiles).ToString
                Next
            Next
            'Set design of Data rows
            With oSheet.Range(oRange(nRowStart, 1), oRange(nRowStart + nRows - 1, nColumns))
                .HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                .Borders.LineStyle = Excel.XlLineStyle.xlContinuous
                .Font.Size = 8
            End With
            'Execute Autofit and wrap text command for Title
            oSheet.Columns.EntireColumn.AutoFit()
            oSheet.Rows.EntireRow.AutoFit()
            oSheet.Rows.EntireRow.WrapText = True

            ' TitleHeight is in points. A value of 0 keeps the height set by AutoFit.
            If TitleHeight <> 0 Then
                oSheet.Range(oRange(3, 1), oRange(3, nColumns)).RowHeight = TitleHeight
            End If
            ' A path given saves the workbook there; with none it is left unsaved for the user.
            If SaveFilePath <> "" Then oBooks.SaveAs(SaveFilePath)
            ' This is set only when every step succeeded. The Finally block then leaves Excel open
            ' and visible for the user, and quits and releases the COM objects only after a
            ' failure.
            blnFileOpen = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            If oExcel IsNot Nothing AndAlso blnFileOpen = False Then
                oExcel.Quit()

                CGeneral.ReleaseComObject(oRange)
                CGeneral.ReleaseComObject(oSheet)
                CGeneral.ReleaseComObject(oBooks)
                CGeneral.ReleaseComObject(oExcel)

                oBooks = Nothing
                oSheet = Nothing
                oRange = Nothing
                GC.Collect()
            End If
        End Try

    End Sub


End Class
