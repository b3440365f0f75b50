' Stand-in for Microsoft Word (Microsoft.Office.Interop.Word), which cannot be had here. It keeps
' what it is given: the documents opened or added, with their text and the tables made in them.
' Running lists the instances that have not quit, the way Word stays open for the user.
Imports System.IO
Imports System.Text

Namespace Microsoft.Office.Interop.Word

    Public Enum WdAlertLevel
        wdAlertsNone = 0
    End Enum

    Public Enum WdLineSpacing
        wdLineSpaceSingle = 0
    End Enum

    Public Enum WdParagraphAlignment
        wdAlignParagraphLeft = 0
        wdAlignParagraphCenter = 1
    End Enum

    Public Enum WdCellVerticalAlignment
        wdCellAlignVerticalCenter = 1
    End Enum

    Public Class Application
        Public Shared ReadOnly Running As New List(Of Application)
        Public Property Visible As Boolean
        Public Property DisplayAlerts As WdAlertLevel
        Public ReadOnly Property Documents As New Documents()

        Public Sub New()
            Running.Add(Me)
        End Sub

        Public ReadOnly Property ActiveDocument As Document
            Get
                Return Documents.Items.Last()
            End Get
        End Property

        ''' <summary>
        ''' Does nothing here, while Word's Activate brings its window to the front.
        ''' </summary>
        Public Sub Activate()
        End Sub

        Public Sub Quit()
            Running.Remove(Me)
        End Sub
    End Class

    Public Class Documents
        Public ReadOnly Items As New List(Of Document)

        Public Function Add() As Document
            Dim doc As New DocumentClass()
            Items.Add(doc)
            Return doc
        End Function

        Public Function Open(ByVal FileName As Object) As Document
            Dim doc As Document = Add()
            doc.FullName = CStr(FileName)
            doc.Content.Append(File.ReadAllText(doc.FullName))
            Return doc
        End Function
    End Class

    Public Class Document
        Public Property FullName As String = ""
        Public ReadOnly Content As New StringBuilder()
        Public ReadOnly Property Tables As New Tables()

        ''' <summary>
        ''' Start and End are ignored and the range always covers the whole document, whereas Word
        ''' returns the span between those positions.
        ''' </summary>
        Public Function Range(Optional ByVal Start As Object = Nothing, Optional ByVal [End] As Object = Nothing) As Range
            Return New Range(Me)
        End Function
    End Class

    Public Class DocumentClass
        Inherits Document
    End Class

    ''' <summary>
    ''' A part of a document; text inserted or set lands in the document's content.
    ''' </summary>
    Public Class Range
        Private ReadOnly _document As Document
        Public ReadOnly Property ParagraphFormat As New ParagraphFormat()
        Public ReadOnly Property Font As New Font()
        Public ReadOnly Property Borders As New Borders()

        Friend Sub New(ByVal document As Document)
            _document = document
        End Sub

        Public Sub InsertAfter(ByVal Text As String)
            If _document IsNot Nothing Then _document.Content.Append(Text)
        End Sub

        Public Property Text As String
            Get
                Return If(_document Is Nothing, "", _document.Content.ToString())
            End Get
            Set(ByVal value As String)
                ' Setting Text appends to the document, unlike Word, where it replaces the range's
                ' text.
                InsertAfter(value)
            End Set
        End Property
    End Class

    Public Class ParagraphFormat
        Public Property SpaceBefore As Single
        Public Property SpaceAfter As Single
        Public Property LineSpacingRule As WdLineSpacing
        Public Property Alignment As WdParagraphAlignment
    End Class

    Public Class Font
        Public Property Bold As Integer
        Public Property Name As String
        Public Property Size As Single
    End Class

    Public Class Borders
        Public Property Enable As Integer
    End Class

    Public Class Tables
        Public ReadOnly Items As New List(Of Table)

        ''' <summary>
        ''' The range and behaviours are ignored; Word would insert the table at that range.
        ''' </summary>
        Public Function Add(ByVal Range As Range, ByVal NumRows As Integer, ByVal NumColumns As Integer, Optional ByVal DefaultTableBehavior As Object = Nothing, Optional ByVal AutoFitBehavior As Object = Nothing) As Table
            Dim table As New Table(NumColumns)
            For i As Integer = 1 To NumRows
                table.Rows.Add()
            Next
            Items.Add(table)
            Return table
        End Function
    End Class

    Public Class Table
        Public ReadOnly Property Rows As Rows

        Friend Sub New(ByVal columns As Integer)
            Rows = New Rows(columns)
        End Sub
    End Class

    Public Class Rows
        Private ReadOnly _rows As New List(Of Row)
        Private ReadOnly _columns As Integer

        Friend Sub New(ByVal columns As Integer)
            _columns = columns
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As Row
            Get
                Return _rows(index - 1)
            End Get
        End Property

        Public Function Add() As Row
            Dim row As New Row(_columns)
            _rows.Add(row)
            Return row
        End Function
    End Class

    Public Class Row
        Private ReadOnly _cells As New List(Of Cell)

        Friend Sub New(ByVal columns As Integer)
            For i As Integer = 1 To columns
                _cells.Add(New Cell())
            Next
        End Sub

        Public ReadOnly Property Cells(ByVal index As Integer) As Cell
            Get
                Return _cells(index - 1)
            End Get
        End Property
    End Class

    Public Class Cell
        ''' <summary>
        ''' Each cell writes into its own new document, while in Word a cell's range belongs to the
        ''' table's document.
        ''' </summary>
        Public ReadOnly Property Range As New Range(New Document())
        Public Property VerticalAlignment As WdCellVerticalAlignment
    End Class

End Namespace
