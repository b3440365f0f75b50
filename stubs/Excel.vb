' Stand-in for Microsoft Excel (Microsoft.Office.Interop.Excel), which cannot be had here. It keeps
' the cell values the code writes, and while the application is visible, the moment the program
' hands the workbook to the user, it writes each sheet's used cells as tab-separated lines to
' "<sheet name>.txt" in the working folder, so that an export can be read.
Imports System.IO

Namespace Microsoft.Office.Interop.Excel

    Public Enum XlHAlign
        xlHAlignCenter = -4108
        xlHAlignLeft = -4131
        xlHAlignRight = -4152
    End Enum

    Public Enum XlVAlign
        xlVAlignCenter = -4108
    End Enum

    Public Enum XlLineStyle
        xlContinuous = 1
        xlDouble = -4119
        xlLineStyleNone = -4142
    End Enum

    Public Class Application
        Private _visible As Boolean
        Public Property DisplayAlerts As Boolean
        Public ReadOnly Property Workbooks As New Workbooks(Me)

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(ByVal value As Boolean)
                _visible = value
                If value Then Workbooks.Save()
            End Set
        End Property

        Public Sub Quit()
            ' Quitting only clears visibility in this stub, unlike Excel, which closes the
            ' application.
            _visible = False
        End Sub
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        Private ReadOnly _books As New List(Of Workbook)
        Friend ReadOnly Application As Application

        Friend Sub New(ByVal application As Application)
            Me.Application = application
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As Workbook
            Get
                Return _books(index - 1)
            End Get
        End Property

        Public Function Add() As Workbook
            Dim book As New Workbook(Application)
            _books.Add(book)
            Return book
        End Function

        ''' <summary>
        ''' Opens a text file (such as an HTML page) as a workbook of one sheet, named after the
        ''' file, with a line of the file in each row of the first column.
        ''' </summary>
        Public Function Open(ByVal fileName As String) As Workbook
            Dim book As Workbook = Add()
            Dim sheet As Worksheet = book.Worksheets.Add()
            sheet.Name = Path.GetFileNameWithoutExtension(fileName.Replace("\", "/"))
            Dim row As Integer = 1
            For Each line As String In File.ReadAllLines(fileName)
                sheet.Cells(row, 1) = line
                row += 1
            Next
            Return book
        End Function

        Friend Sub Save()
            For Each book As Workbook In _books
                For Each sheet As Worksheet In book.Worksheets
                    sheet.Save()
                Next
            Next
        End Sub
    End Class

    Public Class Workbook
        Public ReadOnly Property Worksheets As Sheets

        Friend Sub New(ByVal application As Application)
            Worksheets = New Sheets(application)
        End Sub

        ''' <summary>
        ''' Writes the used cells of the first sheet to the file named.
        ''' </summary>
        Public Sub SaveAs(ByVal Filename As Object)
            Worksheets(1).Save(CStr(Filename))
        End Sub
    End Class

    Public Class Sheets
        Implements IEnumerable
        Private ReadOnly _sheets As New List(Of Worksheet)
        Private ReadOnly _application As Application

        Friend Sub New(ByVal application As Application)
            _application = application
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As Worksheet
            Get
                Return _sheets(index - 1)
            End Get
        End Property

        Public Function Add() As Worksheet
            Dim sheet As New Worksheet(_application, "Sheet" & (_sheets.Count + 1))
            _sheets.Insert(0, sheet)
            Return sheet
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _sheets.GetEnumerator()
        End Function
    End Class

    Public Class Worksheet
        Friend ReadOnly Values As New Dictionary(Of Point, String)
        Friend ReadOnly Application As Application
        Public Property Name As String
        Public ReadOnly Property Shapes As New List(Of Shape)

        Friend Sub New(ByVal application As Application, ByVal name As String)
            Me.Application = application
            Me.Name = name
        End Sub

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, Integer.MaxValue, Integer.MaxValue)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return Cells
            End Get
        End Property

        Public ReadOnly Property Rows As Range
            Get
                Return Cells
            End Get
        End Property

        Public Function Range(ByVal cell1 As Object, ByVal cell2 As Object) As Range
            ' Both corners must be Range objects in this stub, while Excel also takes address
            ' strings such as "A1".
            Dim first As Range = CType(cell1, Range), last As Range = CType(cell2, Range)
            Return New Range(Me, first.Row, first.Column, last.Row, last.Column)
        End Function

        ''' <summary>
        ''' Writes the used cells, from the first row and column in use, to "Name.txt" or the file
        ''' named.
        ''' </summary>
        Friend Sub Save(Optional ByVal file As String = Nothing)
            If Values.Count = 0 Then Return
            Dim top As Integer = Values.Keys.Min(Function(p) p.Y), bottom As Integer = Values.Keys.Max(Function(p) p.Y)
            Dim left As Integer = Values.Keys.Min(Function(p) p.X), right As Integer = Values.Keys.Max(Function(p) p.X)
            Dim lines As New List(Of String)
            For r As Integer = top To bottom
                Dim cells As New List(Of String)
                For c As Integer = left To right
                    Dim value As String = Nothing
                    Values.TryGetValue(New Point(c, r), value)
                    cells.Add(value)
                Next
                lines.Add(String.Join(vbTab, cells))
            Next
            IO.File.WriteAllLines(If(file, Path.Combine(Directory.GetCurrentDirectory(), Name & ".txt")), lines)
        End Sub
    End Class

    Public Class Shape
    End Class

    Public Class Range
        Private ReadOnly _sheet As Worksheet
        Friend ReadOnly Row, Column, LastRow, LastColumn As Integer
        ''' <summary>
        ''' Alignment, row height, wrapping, font and borders are kept but never reach the saved
        ''' text, unlike Excel, which formats the cells with them.
        ''' </summary>
        Public Property HorizontalAlignment As Object
        Public Property VerticalAlignment As Object
        Public Property RowHeight As Object
        Public Property WrapText As Object
        Public ReadOnly Property Font As New Font()
        Public ReadOnly Property Borders As New Borders()

        Friend Sub New(ByVal sheet As Worksheet, ByVal row As Integer, ByVal column As Integer, ByVal lastRow As Integer, ByVal lastColumn As Integer)
            _sheet = sheet
            Me.Row = row
            Me.Column = column
            Me.LastRow = lastRow
            Me.LastColumn = lastColumn
        End Sub

        ''' <summary>
        ''' Reading gives the cell at (row, column) of this range; writing sets its value. A leading
        ''' apostrophe only marks the value as text, as in Excel.
        ''' </summary>
        Default Public Property Item(ByVal rowIndex As Integer, ByVal columnIndex As Integer) As Object
            Get
                Return New Range(_sheet, Row + rowIndex - 1, Column + columnIndex - 1, Row + rowIndex - 1, Column + columnIndex - 1)
            End Get
            Set(ByVal value As Object)
                Dim text As String = If(value Is Nothing, "", value.ToString())
                If text.StartsWith("'") Then text = text.Substring(1)
                _sheet.Values(New Point(Column + columnIndex - 1, Row + rowIndex - 1)) = text
                If _sheet.Application.Visible Then _sheet.Save()
            End Set
        End Property

        ''' <summary>
        ''' EntireColumn and EntireRow give this same range in this stub, unlike Excel, which widens
        ''' the range to whole columns or rows.
        ''' </summary>
        Public ReadOnly Property EntireColumn As Range
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property EntireRow As Range
            Get
                Return Me
            End Get
        End Property

        ''' <summary>
        ''' Select, Merge and AutoFit do nothing in this stub, unlike Excel, which selects, merges
        ''' or resizes the cells.
        ''' </summary>
        Public Sub [Select]()
        End Sub

        Public Sub Merge()
        End Sub

        Public Sub AutoFit()
        End Sub
    End Class

    Public Class Font
        Public Property Bold As Object
        Public Property Size As Object
    End Class

    Public Class Borders
        Public Property LineStyle As Object
    End Class

End Namespace
