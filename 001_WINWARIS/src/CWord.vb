''' <summary>
''' Opens Word through COM interop, either to show an existing file or to build a new visible
''' document from plain text, a DataTable or a DataGridView. Grid and table data are written as
''' "name : value" lines per record, or as a Word table. Each method starts its own Word
''' application, makes it visible with alerts turned off, and writes into a new document; no state
''' is shared between calls. The text exports format by character offsets taken from
''' TitleText.Length. Failures are shown in a message box, after Word is quit and its references are
''' handed to CGeneral.ReleaseComObject, followed by GC.Collect.
''' </summary>
Public Class CWord
    Public Shared Sub OpenWord(ByVal FileName As String)
        ' Word is created before the Try, so a failure to start it is not caught here and goes to
        ' the caller.
        Dim oApp As New Microsoft.Office.Interop.Word.Application()

        Try
            oApp.Visible = True
            ' With wdAlertsNone, Word's own dialogs do not stop the automation calls while the
            ' file opens.
            oApp.DisplayAlerts = Microsoft.Office.Interop.Word.WdAlertLevel.wdAlertsNone
            oApp.Documents.Open(FileName)

        Catch ex As Exception
            ' Word is already visible at this point, so on failure it is quit rather than left
            ' open with no document.
            If oApp IsNot Nothing Then
                oApp.Quit()
            End If

            CGeneral.ReleaseComObject(oApp)
            ' Forcing a collection lets any remaining wrappers for the Word objects be finalized
            ' right away.
            GC.Collect()

            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    Public Shared Sub TextToWord(ByVal Text As String, Optional ByVal TitleText As String = "")
        ' This outer Try catches a failure to create the Word application itself, which is
        ' reported as Word not being installed.
        Try

            Dim oApp As New Microsoft.Office.Interop.Word.Application()
            Dim oDoc As Microsoft.Office.Interop.Word.Document = Nothing
            ' bCreated turns True only after every insert succeeds; the Finally reads it to decide
            ' whether Word stays open for the user.
            Dim bCreated As Boolean = False

            Try
                oApp.Visible = True
                oApp.DisplayAlerts = Microsoft.Office.Interop.Word.WdAlertLevel.wdAlertsNone
                oDoc = oApp.Documents.Add()

                ' The document is empty here, so Range(0, 0) is its first paragraph; the
                ' no-spacing, single-line format set on it carries over to the text inserted after
                ' it.
                oDoc.Range(0, 0).ParagraphFormat.SpaceBefore = 0
                oDoc.Range(0, 0).ParagraphFormat.SpaceAfter = 0
                oDoc.Range(0, 0).ParagraphFormat.LineSpacingRule = Microsoft.Office.Interop.Word.WdLineSpacing.wdLineSpaceSingle

                'set pertama untuk TitleText
                oDoc.Range().InsertAfter(TitleText + vbNewLine)

                ' The title fills offsets 0 up to TitleText.Length; for a title "Report" (6
                ' characters), Range(0, 6) becomes bold Verdana 12.
                oDoc.Range(0, TitleText.Length).Font.Bold = True
                oDoc.Range(0, TitleText.Length).Font.Name = "Verdana"
                oDoc.Range(0, TitleText.Length).Font.Size = 12

                'set setelah TitleText
                oDoc.Range(TitleText.Length + 1).Font.Bold = False
                ' A Range with only a start offset begins after the title and the character that
                ' follows it; for "Report" it starts at offset 7. With an empty title the title
                ' range is Range(0, 0).
                oDoc.Range(TitleText.Length + 1).Font.Name = "Verdana"
                oDoc.Range(TitleText.Length + 1).Font.Size = 10

                ' The body text is appended at the end of the document, after the title paragraph.
                oDoc.Range().InsertAfter(Text)

                bCreated = True


            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            Finally
                ' On success Word is left running and visible, and only the interop references are
                ' released; it is quit only when building the document failed.
                If oApp IsNot Nothing AndAlso Not bCreated Then
                    oApp.Quit()
                End If

                CGeneral.ReleaseComObject(oDoc)
                CGeneral.ReleaseComObject(oApp)

                oDoc = Nothing
                GC.Collect()
            End Try

        Catch ex As Exception
            ' Reached only when Word could not be created, since errors while writing are already
            ' handled by the inner Catch.
            MsgBox("Microsoft Word belum ada atau tidak ter-install" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Public Shared Sub DatatableToWord(ByVal dt As DataTable, Optional ByVal TitleText As String = "")
        Try

            Dim oApp As New Microsoft.Office.Interop.Word.Application()
            Dim oDoc As Microsoft.Office.Interop.Word.Document = Nothing
            Dim bCreated As Boolean = False
            Dim Rows, Columns As Integer
            Dim RecordText As System.Text.StringBuilder

            Try
                oApp.Visible = True
                oApp.DisplayAlerts = Microsoft.Office.Interop.Word.WdAlertLevel.wdAlertsNone
                oDoc = oApp.Documents.Add()

                'get rows
                Columns = dt.Columns.Count
                ' Both counts are read once, before the loops that walk rows and columns.
                Rows = dt.Rows.Count

                'set pertama untuk TitleText
                oDoc.Range().InsertAfter(TitleText + vbNewLine)

                oDoc.Range(0, TitleText.Length).Font.Bold = True
                oDoc.Range(0, TitleText.Length).Font.Name = "Verdana"
                oDoc.Range(0, TitleText.Length).Font.Size = 12

                'set setelah TitleText
                oDoc.Range(TitleText.Length + 1).Font.Bold = False
                oDoc.Range(TitleText.Length + 1).Font.Name = "Verdana"
                oDoc.Range(TitleText.Length + 1).Font.Size = 10

                ' This empty line separates the title from the first record.
                oDoc.Range().InsertAfter(vbNewLine)

                ' Each DataRow becomes one block, with one "ColumnName : value" line per column
                ' and then an empty line. Columns Name and Age with the row ("Ann", 30) give "Name
                ' : Ann", "Age : 30" and a blank line. With no rows, only the title is written.
                For fr As Integer = 0 To Rows - 1
                    RecordText = New System.Text.StringBuilder

                    For fc As Integer = 0 To Columns - 1
                        RecordText.Append(dt.Columns(fc).ColumnName & " : " & dt.Rows(fr).Item(fc) & vbNewLine)
                    Next

                    RecordText.Append(vbNewLine)
                    ' Each record goes to Word in a single insert, so there is one COM call per
                    ' row rather than one per cell.
                    oDoc.Range().InsertAfter(RecordText.ToString)
                Next

                bCreated = True

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            Finally
                If oApp IsNot Nothing AndAlso Not bCreated Then
                    oApp.Quit()
                End If

                CGeneral.ReleaseComObject(oDoc)
                CGeneral.ReleaseComObject(oApp)

                oDoc = Nothing
                GC.Collect()
            End Try

        Catch ex As Exception
            MsgBox("Microsoft Word belum ada atau tidak ter-install" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Public Shared Sub DatagridViewToWord(ByVal DGV As DataGridView, Optional ByVal TitleText As String = "")
        Try

            Dim oApp As New Microsoft.Office.Interop.Word.Application()
            Dim oDoc As Microsoft.Office.Interop.Word.Document = Nothing
            Dim bCreated As Boolean = False
            Dim Rows, Columns As Integer
            Dim RecordText As System.Text.StringBuilder

            Try
                oApp.Visible = True
                oApp.DisplayAlerts = Microsoft.Office.Interop.Word.WdAlertLevel.wdAlertsNone
                oDoc = oApp.Documents.Add()

                'get rows
                Columns = DGV.Columns.Count
                Rows = DGV.Rows.Count

                'set pertama untuk TitleText
                oDoc.Range().InsertAfter(TitleText + vbNewLine)

                oDoc.Range(0, TitleText.Length).Font.Bold = True
                oDoc.Range(0, TitleText.Length).Font.Name = "Verdana"
                oDoc.Range(0, TitleText.Length).Font.Size = 12

                'set setelah TitleText
                oDoc.Range(TitleText.Length + 1).Font.Bold = False
                oDoc.Range(TitleText.Length + 1).Font.Name = "Verdana"
                oDoc.Range(TitleText.Length + 1).Font.Size = 10

                oDoc.Range().InsertAfter(vbNewLine)

                For fr As Integer = 0 To Rows - 1
                    RecordText = New System.Text.StringBuilder

                    For fc As Integer = 0 To Columns - 1
                        ' Hidden columns are skipped, and the label is HeaderText rather than the
                        ' column name, so the output matches what the grid shows.
                        If DGV.Columns(fc).Visible Then
                            RecordText.Append(DGV.Columns(fc).HeaderText & " : " & DGV.Rows(fr).Cells(fc).Value & vbNewLine)
                        End If
                    Next

                    RecordText.Append(vbNewLine)
                    oDoc.Range().InsertAfter(RecordText.ToString)
                Next

                bCreated = True

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            Finally
                If oApp IsNot Nothing AndAlso Not bCreated Then
                    oApp.Quit()
                End If

                CGeneral.ReleaseComObject(oDoc)
                CGeneral.ReleaseComObject(oApp)

                oDoc = Nothing
                GC.Collect()
            End Try

        Catch ex As Exception
            MsgBox("Microsoft Word belum ada atau tidak ter-install" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Public Shared Sub DatagridViewToWordTable(ByVal DGV As DataGridView, Optional ByVal TitleText As String = "", Optional ByVal FontHeader As Font = Nothing, Optional ByVal FontData As Font = Nothing)
        ' These defaults apply when no Font is passed; only the name and size are taken from a
        ' supplied Font.
        Dim NameHeader As String = "Arial"
        Dim NameRows As String = "Arial"
        Dim SizeHeader As Single = 12
        Dim SizeRows As Single = 8

        If FontHeader IsNot Nothing Then
            NameHeader = FontHeader.Name
            SizeHeader = FontHeader.Size
        End If

        If FontData IsNot Nothing Then
            NameRows = FontData.Name
            SizeRows = FontData.Size
        End If

        ' As in the other exports, Word is created outside the Try, so a failure to start it is
        ' not caught in this method.
        Dim oApp As New Microsoft.Office.Interop.Word.Application()
        Dim bCreated As Boolean = False
        Dim i As Integer
        Dim oDoc As Microsoft.Office.Interop.Word.DocumentClass
        Dim CellIndex As Integer
        Dim Table As Microsoft.Office.Interop.Word.Table
        Dim counter As Integer

        Try
            ' CounterHidden sets the table width to the number of visible columns; 5 grid columns
            ' with 2 hidden give a table 3 columns wide.
            Dim CounterHidden As Integer = 0

            For i = 0 To DGV.Columns.Count - 1
                If DGV.Columns(i).Visible = False Then
                    CounterHidden = CounterHidden + 1
                End If
            Next i

            oApp.Visible = True
            oApp.DisplayAlerts = Microsoft.Office.Interop.Word.WdAlertLevel.wdAlertsNone
            oDoc = CType(oApp.Documents.Add(), Microsoft.Office.Interop.Word.DocumentClass)

            Dim Start As Integer = 0
            Dim Last As Integer = 0

            ' The title is written only when it is not blank after trimming. Last then equals its
            ' length, and the table is inserted at that offset.
            If TitleText.Trim.Length <> 0 Then
                Start = 1
                Last = TitleText.Length

                oApp.ActiveDocument.Range(0, 0).ParagraphFormat.Alignment = Microsoft.Office.Interop.Word.WdParagraphAlignment.wdAlignParagraphCenter
                ' Setting the text of the empty Range(0, 0) inserts the title at the start of the
                ' document, in the centered paragraph set just above.
                oApp.ActiveDocument.Range(0, 0).Text = TitleText
                oApp.ActiveDocument.Range(0, Last).Font.Bold = 1
                oApp.ActiveDocument.Range(0, Last).Font.Name = NameHeader
                oApp.ActiveDocument.Range(0, Last).Font.Size = SizeHeader
            End If


            ' The table is placed right after the title, and starts with the row of column
            ' headers alone; a row is added below for each grid row.
            Table = oDoc.Tables.Add(oApp.ActiveDocument.Range(Last, Last), 1, DGV.Columns.Count - CounterHidden, System.Type.Missing, 1)

            ' The counter walks every grid column (1-based, so counter - 1 is the grid index),
            ' while CellIndex moves only for visible ones. With column 2 of 3 hidden, counter 1
            ' fills cell 1 and counter 3 fills cell 2.
            CellIndex = 1

            For counter = 1 To DGV.Columns.Count
                If DGV.Columns(counter - 1).Visible Then
                    ' The header row uses the data font name and size, made bold; NameHeader and
                    ' SizeHeader apply only to the title.
                    Table.Rows(1).Cells(CellIndex).Range.Font.Name = NameRows
                    Table.Rows(1).Cells(CellIndex).Range.Font.Size = SizeRows
                    Table.Rows(1).Cells(CellIndex).Range.Font.Bold = 1
                    Table.Rows(1).Cells(CellIndex).Range.ParagraphFormat.Alignment = Microsoft.Office.Interop.Word.WdParagraphAlignment.wdAlignParagraphCenter
                    Table.Rows(1).Cells(CellIndex).Range.Borders.Enable = 1
                    Table.Rows(1).Cells(CellIndex).Range.Text = DGV.Columns(counter - 1).HeaderText
                    Table.Rows(1).Cells(CellIndex).VerticalAlignment = Microsoft.Office.Interop.Word.WdCellVerticalAlignment.wdCellAlignVerticalCenter
                    Table.Rows(1).Cells(CellIndex).Range.ParagraphFormat.SpaceBefore = 1
                    Table.Rows(1).Cells(CellIndex).Range.ParagraphFormat.SpaceAfter = 0
                    CellIndex = CellIndex + 1
                End If
            Next

            ' Grid row i (1-based) goes into table row i + 1, because row 1 holds the headers;
            ' Rows.Add appends that row before it is filled.
            For i = 1 To DGV.Rows.Count
                CellIndex = 1
                Table.Rows.Add()

                For counter = 1 To DGV.Columns.Count
                    If DGV.Columns(counter - 1).Visible Then
                        Table.Rows(i + 1).Cells(CellIndex).Range.Borders.Enable = 1
                        Table.Rows(i + 1).Cells(CellIndex).Range.Font.Name = NameRows
                        Table.Rows(i + 1).Cells(CellIndex).Range.Font.Size = SizeRows
                        Table.Rows(i + 1).Cells(CellIndex).Range.ParagraphFormat.Alignment = Microsoft.Office.Interop.Word.WdParagraphAlignment.wdAlignParagraphLeft
                        ' Convert.ToString turns Nothing and DBNull cell values into an empty
                        ' string, so empty cells stay blank.
                        Table.Rows(i + 1).Cells(CellIndex).Range.Text = Convert.ToString(DGV.Rows(i - 1).Cells(counter - 1).Value)
                        Table.Rows(i + 1).Cells(CellIndex).Range.ParagraphFormat.SpaceBefore = 1
                        Table.Rows(i + 1).Cells(CellIndex).Range.ParagraphFormat.SpaceAfter = 0
                        CellIndex = CellIndex + 1
                    End If
                Next
            Next

            ' Once the table is filled, Word is brought to the front and left open. On this path
            ' no references are released.
            oApp.Activate()

        Catch ex As Exception
            ' The cleanup runs inside its own Try, so an error while quitting Word is ignored and
            ' does not escape the method.
            Try
                If oApp IsNot Nothing AndAlso Not bCreated Then
                    oApp.Quit()
                End If

                CGeneral.ReleaseComObject(oApp)
                GC.Collect()

                MsgBox(ex.Message, MsgBoxStyle.Critical)

            Catch ex3 As Exception
            End Try
        Finally

        End Try
    End Sub
End Class
