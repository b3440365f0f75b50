Imports System.Runtime.InteropServices

Public Class UCResultText
    Private _DalilTitleHashTable As New Hashtable
    Private _DalilTextHashTable As New Hashtable
    Private _DalilMapNumber As New Hashtable
    Delegate Sub ChildForm(ByVal ReceiveChildForm As Form)
    Private Acceptor As ChildForm

    Public Sub New(ByVal DalilTitleHashTable As Hashtable, ByVal DalilTextHashTable As Hashtable, ByVal DalilMapNumber As Hashtable, ByVal ReceiveChildForm As ChildForm)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        'digunakan untuk meyimpan dalil dan judul dalil.
        _DalilTitleHashTable = DalilTitleHashTable
        _DalilTextHashTable = DalilTextHashTable
        _DalilMapNumber = DalilMapNumber
        Acceptor = ReceiveChildForm

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub UCResultText_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Paints line numbers into pbNumber to match the visible lines of txtResult.
    ''' </summary>
    Private Sub DrawRichTextBoxLineNumbers(ByRef g As Graphics)
        'Mengatur posisi nomor baris.
        'Digunakan untuk mengatur posisi nomor baris.
        Dim FirstLine As Integer = txtResult.GetPositionFromCharIndex(txtResult.GetFirstCharIndexFromLine(2)).Y
        'Baris pertama yang terlihat di kotak teks RichText.
        Dim FirstIndex As Integer
        'Indeks karakter pertama.
        Dim FirstLineNumber As Integer
        'Nomor baris baris pertama.
        Dim FirstPoint As Integer
        'Menetukan posisi pertama.
        Dim LineHeight As Single
        'Tinggi line.
        LineHeight = FirstLine - txtResult.GetPositionFromCharIndex(txtResult.GetFirstCharIndexFromLine(1)).Y

        ' With too few lines both positions match and LineHeight is 0, or the missing third line
        ' sits at the origin and LineHeight is negative; the loop below would then never end.
        If LineHeight <= 0 Then
            Exit Sub
        End If
        'Jika tinggi garis 0 berarti kita keluar dari sub ini.

        FirstIndex = txtResult.GetCharIndexFromPosition(New Point(0, g.VisibleClipBounds.Y + LineHeight / 3))
        'Menentukan indeks karakter baris pertama yang terlihat.
        FirstLineNumber = txtResult.GetLineFromCharIndex(FirstIndex)
        FirstPoint = txtResult.GetPositionFromCharIndex(FirstIndex).Y
        g.Clear(Color.White)

        'Mencetak nomor baris
        Dim i As Integer = FirstLineNumber
        Dim rowHeight As Single = 0.0F
        Dim f As Font = txtResult.Font

        Do While rowHeight < g.VisibleClipBounds.Y + g.VisibleClipBounds.Height 'Selama nomor baris terlihat di kotak teks RichText.
            rowHeight = FirstPoint + 2 + (LineHeight * (i - FirstLineNumber - 1))
            If i > 0 Then
                ' Right-aligned against the strip's right edge.
                g.DrawString(i.ToString, f, Brushes.DarkGray, pbNumber.Width - g.MeasureString(i.ToString, txtResult.Font).Width, rowHeight)
            End If
            i += 1
        Loop

        ' Links are rebuilt on every repaint of the strip, that is, after each scroll or resize.
        DrawLink(FirstLineNumber, FirstIndex)
    End Sub

    ''' <summary>
    ''' Places one LinkLabel per cited dalil after the end of each line that _DalilMapNumber lists
    ''' by zero-based line index.
    ''' </summary>
    Private Sub DrawLink(ByVal FirstLine As Integer, ByVal FirstIndex As Integer)

        ' Drops labels from the previous paint, and frees them once the current message is done, so
        ' they don't pile up; a click on a link brings this paint about while its mouse-up still runs.
        Dim oldLinks = txtResult.Controls.Cast(Of Control)().ToList()
        txtResult.Controls.Clear()
        BeginInvoke(New MethodInvoker(Sub() oldLinks.ForEach(Sub(oldLink) oldLink.Dispose())))
        txtResult.Refresh()
        Dim f As Font = txtResult.Font
        Dim i = FirstIndex - 1
        Dim l As Integer = 0
        Dim fHeight As Single = txtResult.DisplayRectangle.Height
        Dim fWidth As Single = txtResult.DisplayRectangle.Width
        Dim LinkNum As Integer = 0

        For ln = FirstLine To txtResult.Lines.Length - 1
            l = l + txtResult.Lines(ln).Length + 1
            ' Index of the line's last character. E.g. FirstIndex 0, line length 10: l is 11 and
            ' the index is 9.
            Dim Start As Point = txtResult.GetPositionFromCharIndex(i + l - 1)
            ' A line with no entry splits to a single empty element and gets no links.
            Dim DalilArray() As String = Split(_DalilMapNumber.Item(ln), ";")

            If Not DalilArray(0) = "" Then    'menandakan tidak ada dalil.

                Dim iWidth As Single = 0

                For x = 0 To DalilArray.Length - 1

                    ' Numbering restarts at the first visible line on each paint.
                    LinkNum = LinkNum + 1
                    Dim t As String = "Dalil " & LinkNum & " : " & _DalilTitleHashTable.Item(CInt(DalilArray(x)))
                    Dim a1 As New LinkLabel
                    ' LinkDalil_Click reads the dalil ID back from after the "_".
                    a1.Name = "LLDalil" & ln.ToString & "_" & DalilArray(x)
                    a1.Font = f
                    a1.Text = t
                    a1.ForeColor = Color.Blue
                    a1.BackColor = Color.Transparent
                    ' Labels on one line sit side by side, 10 pixels past the end of the text.
                    a1.Left = Start.X + 10 + iWidth
                    a1.Top = Start.Y
                    a1.Height = a1.Height - (f.Height - 4)
                    a1.Width = TextRenderer.MeasureText(t, f).Width
                    iWidth = iWidth + a1.Width
                    a1.Parent = txtResult
                    AddHandler a1.Click, AddressOf LinkDalil_Click

                Next


            End If

            ' Checked after adding labels, so the first line past the bottom still gets its links.
            If Start.Y > fHeight Then
                Exit Sub
            End If

        Next

    End Sub

    Private Sub LinkDalil_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' E.g. "LLDalil5_12" gives "5_12", then 12.
        Dim Number As Integer = CInt(Split(Split(sender.Name.ToString, "LLDalil")(1), "_")(1))

        Dim DalilText As String = _DalilTextHashTable.Item(Number)
        Dim DalilTitle As String = _DalilTitleHashTable.Item(Number)

        DalilText = DalilText & vbCrLf & "(" & DalilTitle & ")"

        Dim NewFormToolTip As New FormToolTip(Me.ParentForm)
        NewFormToolTip.Text = "Dalil : " & DalilTitle
        NewFormToolTip.txtText.Text = DalilText
        NewFormToolTip.Show()

        ' The owner receives each opened form; the ChildForm delegate given to the constructor
        ' must not be Nothing.
        Acceptor.Invoke(NewFormToolTip)

    End Sub

    Private Sub pbNumber_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles pbNumber.DragDrop

    End Sub

    Private Sub pbNumber_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbNumber.Paint
        DrawRichTextBoxLineNumbers(e.Graphics)
    End Sub

    Private Sub pbNumber_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbNumber.Click

    End Sub

    Private Sub txtResult_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtResult.Resize
        pbNumber.Invalidate()
    End Sub

    Private Sub txtResult_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtResult.TextChanged

    End Sub

    Private Sub txtResult_VScroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtResult.VScroll
        pbNumber.Invalidate()
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        If txtResult.SelectedText <> "" Then
            ' The box holds LF line breaks; the clipboard copy uses CRLF.
            Clipboard.SetText(txtResult.SelectedText.Replace(vbLf, vbCrLf))
        End If
    End Sub
End Class
