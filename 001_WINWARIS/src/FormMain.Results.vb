' Builds the text, table, HTML and chart views of an inheritance calculation and shows them on
' FormResult. Process resets state, creates FormResult, runs the calculation and writes headings,
' totals and settings as rows of _dtResultText. It then inserts the heirs' and non-heirs' share
' lines under the share heading and flattens the rows into _ResultText for the chosen display
' mode. ShowResultText and ShowResultHTML both read _ResultText and parse the source markers
' embedded in its lines. The other views draw on the share arrays and ShareHeirsAL. Three bequest
' cases (none, a fixed amount, a fraction) are told apart the same way in GetSharesNonHeirs and in
' Process.
Partial Public Class FormMain
    Inherits Form

    ''' <summary>
    ''' Returns two lines, each ending in vbCrLf: one for the heir at index _treasury and one for
    ''' the bequest at index _bequest. The nominal and percent suffixes stay empty unless
    ''' _isShareAmount or _isShowPercent is set.
    ''' </summary>
    Private Function GetSharesNonHeirs()
        Dim strResult As String = Nothing

        Dim shareResult As CGeneral.Rational
        Dim shareBequest As CGeneral.Rational

        Dim strShareAmount As String = ""
        Dim strBequestShareAmount As String = ""
        Dim strShare As String = ""
        Dim strBequestShare As String = ""

        shareResult = New CGeneral.Rational(GetShares(_treasury))
        shareBequest = New CGeneral.Rational(GetShares(_bequest))

        'makenominal
        If _isShareAmount Then
            ' With no fixed bequest amount, both nominal amounts are the share times the net
            ' amount. With one, the bequest line shows the fixed amount itself.
            If _bequestShareAmount = 0 Then
                strShareAmount = ". Dengan jumlah = " & CGeneral.FormatNoPrefix(CGeneral.Rational.Multiply(shareResult, _shareAmountNetto, True))
                strBequestShareAmount = ". Dengan jumlah = " & CGeneral.FormatNoPrefix(CGeneral.Rational.Multiply(shareBequest, _shareAmountNetto, True))
            Else
                strShareAmount = ". Dengan jumlah = " & CGeneral.FormatNoPrefix(CGeneral.Rational.Multiply(shareResult, _shareAmountNetto, True))
                strBequestShareAmount = ". Dengan jumlah = " & _bequestShareAmount
            End If
        End If

        'makepercent
        If _isShowPercent Then
            If _bequestShareAmount = 0 Then
                strShare = " (" & CGeneral.Rational.Multiply(shareResult, 100, True) & "%)"
                strBequestShare = " (" & CGeneral.Rational.Multiply(shareBequest, 100, True) & "%)"
            Else
                ' With a fixed bequest, percentages are taken over net plus bequest, each rounded
                ' to two places. For example, net 1000, bequest 250 and a treasury share of 1/10
                ' give 100 / 1250 * 100 = 8% for the treasury and 250 / 1250 * 100 = 20% for the
                ' bequest.
                strShare = " (" & Math.Round(((CGeneral.Rational.Multiply(shareResult, _shareAmountNetto, True) / (_shareAmountNetto + _bequestShareAmount)) * 100), 2) & "%)"
                strBequestShare = " (" & Math.Round(((_bequestShareAmount / (_shareAmountNetto + _bequestShareAmount)) * 100), 2) & "%)"
            End If
        End If

        'make share
        If _bequestShareAmount = 0 And CGeneral.Rational.IsZero(_bequestShare) Then
            strResult &= "> " & _htHeirsName(_treasury) & ", mendapatkan : " & CGeneral.Rational.ToStrings(shareResult) & strShare & strShareAmount & vbCrLf
            strResult &= "> Wasiat Waris, sebesar : " & CGeneral.Rational.ToStrings(shareBequest) & strBequestShare & strBequestShareAmount & vbCrLf
        ElseIf _bequestShareAmount <> 0 Then
            ' The fraction is rebuilt over net plus bequest, so 300 of 1000 prints as 3/10. Any
            ' fractional amount is rounded.
            strResult &= "> " & _htHeirsName(_treasury) & ", mendapatkan : " & CGeneral.Rational.ToStrings(CGeneral.Rational.Simplify(CGeneral.Rational.Multiply(shareResult, _shareAmountNetto, True), _shareAmountNetto + _bequestShareAmount)) & strShare & strShareAmount & vbCrLf
            strResult &= "> Wasiat Waris, sebesar : " & CGeneral.Rational.ToStrings(CGeneral.Rational.Simplify(_bequestShareAmount, _shareAmountNetto + _bequestShareAmount)) & strBequestShare & strBequestShareAmount & vbCrLf
        Else
            ' A bequest given as a fraction is printed as _bequestShare directly, not as the
            ' GetShares value of the bequest entry.
            strResult &= "> " & _htHeirsName(_treasury) & ", mendapatkan : " & CGeneral.Rational.ToStrings(shareResult) & strShare & strShareAmount & vbCrLf
            strResult &= "> Wasiat Waris, sebesar : " & CGeneral.Rational.ToStrings(_bequestShare) & strBequestShare & strBequestShareAmount & vbCrLf
        End If

        Return strResult
    End Function
    Private Sub Process()
        ' AshobahList is replaced with a new Hashtable on each run, so entries from a previous
        ' calculation do not carry over.
        AshobahList = New Hashtable()

        'calculate
        FormResult = New FormResult(Me, AddressOf Me.btExcelText_Click, AddressOf Me.btExcelTable_Click)
        CalculateShare()
        HeirsList = GetHeirList()

        ResultAddRow(EResultType.Main, "UJI KASUS : < " & cbbCase.Text & " >", "")
        ResultAddRow(EResultType.Main, "SUB UJI KASUS : < " & cbbSubCase.Text & " >", "")
        ResultAddRow(EResultType.Main, "***** AHLI WARIS YANG ADA *****", "")
        ResultAddRow(EResultType.Main, HeirsList & vbCrLf, "")
        ' The heading is kept in a variable because the Detail/Proses branch below searches
        ' _dtResultText for this exact text to find where to insert the share lines.
        Dim strHeirShare As String = "***** BAGIAN HARTA WARIS *****" & vbCrLf
        ResultAddRow(EResultType.Main, strHeirShare, "")
        ResultAddRow(EResultType.Main, vbCrLf, "")
        If _bequestShareAmount = 0 And CGeneral.Rational.IsZero(_bequestShare) Then
            ResultAddRow(EResultType.Main, "..... Jumlah semua bagian waris : " & CGeneral.Rational.ToStrings(_runningSum), "")
            ResultAddRow(EResultType.Main, "..... Jumlah sisa : " & CGeneral.Rational.ToStrings(_remain), "")
        ElseIf _bequestShareAmount <> 0 Then
            ' With a fixed bequest the totals are rebuilt over net plus bequest. A running sum of
            ' 1 on net 1000 with bequest 250 gives (1000 + 250) over 1250, and the remainder is
            ' _remain times 1000 over the same 1250.
            ResultAddRow(EResultType.Main, "..... Jumlah semua bagian waris : " & CGeneral.Rational.ToStrings(CGeneral.Rational.Simplify(CGeneral.Rational.Multiply(_runningSum, _shareAmountNetto, True) + _bequestShareAmount, _shareAmountNetto + _bequestShareAmount)), "")
            ResultAddRow(EResultType.Main, "..... Jumlah sisa : " & CGeneral.Rational.ToStrings(CGeneral.Rational.Simplify(CGeneral.Rational.Multiply(_remain, _shareAmountNetto, True), _shareAmountNetto + _bequestShareAmount)), "")
        Else
            ' With a fractional bequest and a heirs' sum below one, the bequest is added to the
            ' sum and the remainder is one less both. For example, sum 1/2 and bequest 1/4 give
            ' 3/4 and a remainder of 1/4. Otherwise the plain _runningSum and _remain are shown.
            If CGeneral.Rational.IsLessThanOne(_runningSum) Then
                ResultAddRow(EResultType.Main, "..... Jumlah semua bagian waris : " & CGeneral.Rational.ToStrings(CGeneral.Rational.Add(_runningSum, _bequestShare)), "")
                ResultAddRow(EResultType.Main, "..... Jumlah sisa : " & CGeneral.Rational.ToStrings(CGeneral.Rational.Subtract(CGeneral.Rational.One, CGeneral.Rational.Add(_runningSum, _bequestShare))), "")
            Else
                ResultAddRow(EResultType.Main, "..... Jumlah semua bagian waris : " & CGeneral.Rational.ToStrings(_runningSum), "")
                ResultAddRow(EResultType.Main, "..... Jumlah sisa : " & CGeneral.Rational.ToStrings(_remain), "")
            End If
        End If
        ResultAddRow(EResultType.Main, vbCrLf, "")
        ResultAddRow(EResultType.Main, "***** SETTING *****", "")
        ResultAddRow(EResultType.Main, "> Mazhab yang dipakai : " & _strMazhab, "")
        If cbRudd.Checked Then
            ResultAddRow(EResultType.Main, "> Memperbolehkan pengembalian (rodd) ke tiap - tiap keturunan", "")
        Else
            ResultAddRow(EResultType.Main, "> Tidak memperbolehkan pengembalian (rodd) ke tiap - tiap keturunan", "")
        End If
        If cbRuddToSpouse.Checked Then
            ResultAddRow(EResultType.Main, "> Memperbolehkan pengembalian (rodd) ke suami/istri", "")
        Else
            ResultAddRow(EResultType.Main, "> Tidak memperbolehkan pengembalian (rodd) ke suami/istri", "")
        End If
        ResultAddRow(EResultType.Main, vbCrLf, "")

        ResultAddRow(EResultType.Main, vbCrLf, "")

        'make result all
        _ResultText = ""
        ' Only the Detail and Proses modes fill _ResultText. In any other mode it stays empty, so
        ' ShowResultText is skipped and ShowResultHTML gets a single empty line.
        If cbbHasilTampilan.Text = "Detail" OrElse cbbHasilTampilan.Text = "Proses" Then
            Dim sb2 As New Text.StringBuilder()
            Dim nStartInsertShare As Integer = 0
            ' Searching from the end finds the last row equal to the heading. If none matches,
            ' nStartInsertShare stays 0 and the share text goes in at index 1.
            For g As Integer = _dtResultText.Rows.Count - 1 To 0 Step -1
                If _dtResultText.Rows(g)(1) = strHeirShare Then
                    nStartInsertShare = g
                    Exit For
                End If
            Next

            Dim drow As DataRow = Nothing
            drow = _dtResultText.NewRow()
            drow("ResultType") = EResultType.Main
            ' The share lines are built only here, after the totals rows exist, and inserted right
            ' under the share heading so they read above the totals.
            drow("ResultText") = GetSharesHeirs() & vbCrLf & GetSharesNonHeirs()
            _dtResultText.Rows.InsertAt(drow, nStartInsertShare + 1)

            For i As Integer = 0 To _dtResultText.Rows.Count - 1
                ' Column 0 is compared with the type names Main, Detail and Process as text, so a
                ' row's ResultType must hold that name. Main rows are written first, in table
                ' order.
                If _dtResultText.Rows(i)(0) = "Main" Then
                    sb2.Append(_dtResultText.Rows(i)(1) & vbCrLf)
                End If
            Next
            If cbbHasilTampilan.Text = "Detail" Then
                sb2.Append(vbCrLf & vbCrLf & "***** DETAIL *****" & vbCrLf)
                For j As Integer = 0 To _dtResultText.Rows.Count - 1
                    If _dtResultText.Rows(j)(0) = "Detail" Then
                        sb2.Append(_dtResultText.Rows(j)(1) & vbCrLf)
                    End If
                Next
            Else
                ' Proses mode writes the Process rows mixed in with the Detail rows, in table
                ' order, tagging each Process row with [PROCESS].
                sb2.Append(vbCrLf & vbCrLf & "***** DETAIL *****" & vbCrLf)
                For j As Integer = 0 To _dtResultText.Rows.Count - 1
                    If _dtResultText.Rows(j)(0) = "Detail" Then
                        sb2.Append(_dtResultText.Rows(j)(1) & vbCrLf)
                    ElseIf _dtResultText.Rows(j)(0) = "Process" Then
                        sb2.Append("[PROCESS]  " & _dtResultText.Rows(j)(1) & vbCrLf)
                    End If
                Next
            End If

            _ResultText = sb2.ToString()

            ShowResultText()
        End If
        ' ShowResultHTMLTable runs after ShowResultHTML, so HTMLFileName ends up holding the HTML
        ' table file's path.
        ShowResultTable()
        ShowResultHTML()
        ShowResultHTMLTable()
        ShowResultGraphic()
        FormResult.Show()
    End Sub

    ''' <summary>
    ''' Puts the pie chart of the shares on FormResult: each heir who takes a share, with the
    ''' count, and the percent of the estate.
    ''' </summary>
    Private Sub ShowResultGraphic()
        _dtResultGraphic = New DataTable
        _dtResultGraphic.Columns.Add("Ahli Waris")
        _dtResultGraphic.Columns.Add("Percent Bagian Waris")
        For idx As Integer = 0 To _arrayShares.Length - 1
            ' Heirs for which IsVoid is true get no slice. The percent is numerator * 100 /
            ' denominator rounded to two places, so 1/6 gives 16.67.
            If Not IsVoid(idx) Then
                _dtResultGraphic.Rows.Add(_htHeirsName(idx) & " (" & _arrayHeirs(idx) & " orang)", _
                    Decimal.Round(CDec((_arrayShares(idx).Numerator * 100) / _arrayShares(idx).Denominator), 2))
            End If
        Next

        ' The pie control is parented to pnResultGrafik and docked to fill it. DATAKIRIMAN
        ' receives the table plus three caption strings.
        Dim ucGraphic As New UCGraphicPie(FormResult)
        ucGraphic.DATAKIRIMAN(_dtResultGraphic, "Bagian waris", "Ahli waris", "Percent bagian")
        ucGraphic.Parent = FormResult.pnResultGrafik
        ucGraphic.Dock = DockStyle.Fill
    End Sub

    ''' <summary>
    ''' Passed to UCResultText as a callback; the form it hands back is kept in _currentChildForm.
    ''' </summary>
    Private Sub SetCurrentChildForm(ByVal ReceivedForm As Form)
        _currentChildForm = ReceivedForm
    End Sub

    ''' <summary>
    ''' Shows _ResultText in a UCResultText. First it moves each line's source markers out of the
    ''' visible text into _htDalilMapNumber, keyed by the line's index, so the control can link that
    ''' line to entries in _htDalilTitle and _htDalilText.
    ''' </summary>
    Private Sub ShowResultText()
        ' The map is cleared first because indexes from an earlier run would point at the wrong
        ' lines, and Hashtable.Add throws on a key that is already present.
        _htDalilMapNumber.Clear()

        Dim resultSplit() As String = Split(_ResultText, vbCrLf)
        Dim ucResultText As UCResultText
        Dim sb As New Text.StringBuilder
        Dim idx As Integer

        idx = 0
        For w As Integer = 0 To resultSplit.Length - 1
            Dim pos As Integer = resultSplit(w).IndexOf(_strMarkedDalil)
            If pos <> -1 Then
                Dim strKey As String = ""
                ' A line's sources are separated by "|". After a segment is split on the marker,
                ' element 1 is the key, and ShowResultHTML reads element 2 as an image file name.
                ' Blank segments, such as one after a trailing "|", are skipped.
                Dim strDalil() As String = Split(resultSplit(w), "|")
                For dalil As Integer = 0 To strDalil.Length - 1
                    Dim str As String = strDalil(dalil)

                    If str.Trim.Length = 0 Then
                        Continue For
                    End If

                    Dim strDalilParse() As String = Split(str, _strMarkedDalil)
                    ' Keys are joined with ";", as UCResultText splits them, for example "3;7" for
                    ' two sources.
                    strKey &= If(strKey = "", "", ";") & strDalilParse(1)
                Next

                If strKey <> "" Then
                    ' Index w matches the line's position in the text box because every line,
                    ' changed or not, is appended followed by vbCrLf. Remove(pos) then cuts the
                    ' line at its first marker, dropping all of its sources.
                    _htDalilMapNumber.Add(w, strKey)

                    'remove src, #brlp, #
                    resultSplit(w) = resultSplit(w).Remove(pos)
                End If
            End If

            sb.Append(resultSplit(w) & vbCrLf)
        Next

        ucResultText = New UCResultText(_htDalilTitle, _htDalilText, _htDalilMapNumber, AddressOf SetCurrentChildForm)

        ' pnResultTable is also cleared here, which is why Process must call ShowResultTable after
        ' this method.
        FormResult.pnResultText.Controls.Clear()
        FormResult.pnResultTable.Controls.Clear()
        ucResultText.Parent = FormResult.pnResultText
        ucResultText.Dock = DockStyle.Fill

        ucResultText.txtResult.Text = sb.ToString()
        ucResultText.txtResult.Select()
    End Sub
    ''' <summary>
    ''' Turns each line of _ResultText into a row of one HTML table: heading lines get a green
    ''' centred cell, the case lines a bold cell, and others a plain cell. A line with sources is
    ''' followed by an italic row holding each source's image, first text line and title. The page
    ''' goes to a new temp file shown in a WebBrowser in pnResultHTML.
    ''' </summary>
    Private Sub ShowResultHTML()
        'ResultText
        Dim sb As New Text.StringBuilder
        sb.Append("<table width='50%' style='border: thin solid #808080; font-family: arial, Helvetica, sans-serif; font-size: small;'>")

        Dim infileHTML As String
        Dim outfileHTML As String
        Dim txt As String
        Dim resultSplit() As String = Split(_ResultText, vbCrLf)
        Dim idx As Integer
        Dim strDalilImage As New Text.StringBuilder()
        Dim strDalilAll As String = ""
        Dim strDalilKey As String = ""
        Dim strImage As String = ""
        Dim filename As String
        idx = 0
        For w As Integer = 0 To resultSplit.Length - 1
            Dim line As String = resultSplit(w)
            strDalilAll = ""
            strDalilKey = ""
            strImage = ""
            Dim pos As Integer = resultSplit(w).IndexOf(_strMarkedDalil)
            If pos <> -1 Then
                Dim strDalil() As String = Split(resultSplit(w), "|")
                For dalil As Integer = 0 To strDalil.Length - 1
                    Dim str As String = strDalil(dalil)

                    If str.Trim.Length = 0 Then
                        Continue For
                    End If

                    Dim strDalilParse() As String = Split(str, _strMarkedDalil)
                    ' strImage is overwritten for each segment, so after the loop it holds the
                    ' last nonblank segment's image name, which is the one measured below.
                    strImage = strDalilParse(2)

                    If strImage <> "" Then
                        filename = BaseDirImage & strImage
                        strDalilAll &= "<img alt='' src='" & filename & "' /><br/>"
                    End If

                    'get title & text daly
                    Dim title As String
                    Dim text As String
                    Dim dalilnumber As Integer
                    ' The key must parse as an Integer or CType throws. It indexes both
                    ' _htDalilText and _htDalilTitle, and only the text before the first vbCrLf is
                    ' shown.
                    dalilnumber = CType(strDalilParse(1), Integer)

                    Dim ibr As Integer = _htDalilText(dalilnumber).ToString.IndexOf(vbCrLf)
                    text = ""
                    If ibr <> -1 Then
                        text = Mid(_htDalilText(dalilnumber).ToString, 1, ibr) 'only get first till enter
                    Else
                        text = _htDalilText(dalilnumber).ToString
                    End If

                    title = _htDalilTitle(dalilnumber)
                    ' A trailing comma is dropped because the title is wrapped in parentheses
                    ' below, so "Title," prints as "(Title)".
                    If title.EndsWith(",") Then
                        title = title.Remove(title.Length - 1) ', diilangkan
                    End If

                    strDalilKey = String.Format("{0}<br/>({1})<br/>", text, title)
                    strDalilAll &= strDalilKey
                Next

                'remove src, #brlp, #
                line = line.Remove(pos)
            End If

            ' A line containing any of these six headings gets an empty spacer row, then a green
            ' centred row.
            If line.Contains("_____ AWAL PERHITUNGAN _____") Or _
                line.Contains("_____ AKHIR PERHITUNGAN _____") Or _
                line.Contains("***** SETTING *****") Or _
                line.Contains("***** BAGIAN HARTA WARIS *****") Or _
                line.Contains("***** AHLI WARIS YANG ADA *****") Or _
                line.Contains("***** DETAIL *****") Then
                sb.Append("<tr><td></td></tr><tr><td style='border: thin solid #C0C0C0; text-align: center; font-weight: 700; background-color: #99FF99;'>" & line & "</td></tr>")
            ElseIf line.StartsWith("UJI KASUS : ") Or line.StartsWith("SUB UJI KASUS : ") Then
                sb.Append("<td style='font-weight: 700'>" & line & "</td></tr>")
            Else
                sb.Append("<tr><td>" & line & "</td></tr>")
            End If

            Dim fn As String = CInputOutput.TempPath & "Images\" & strImage
            ' The sources row is sized to the image height plus 20 pixels, so a 180-pixel image
            ' gives a 200px row. The height is read from the file under TempPath's Images folder,
            ' and Using releases the image at once.
            If strDalilAll <> "" AndAlso IO.File.Exists(fn) Then
                Dim imageHeight As Integer
                Using img As Drawing.Image = Drawing.Image.FromFile(fn)
                    imageHeight = img.Height
                End Using
                sb.Append("<tr><td style='font-style: italic; text-align: justify; height: " & CType(imageHeight + 20, String) & "px'>" & strDalilAll & "</td></tr>")
            Else
                ' Without that image file, the sources row is written with no fixed height. Lines
                ' without sources get no extra row.
                If strDalilKey <> "" Then
                    sb.Append("<tr><td style='font-style: italic; text-align: justify;'>" & strDalilAll & "</td></tr>")
                End If
            End If
        Next
        sb.Append("</table>")

        ' A new random name is drawn until no file of that name exists under TempPath, so the
        ' File.Copy below does not hit an existing target.
        outfileHTML = CInputOutput.TempPath & "temp" & CGeneral.GetRandomNumber & ".htm"
        Do While IO.File.Exists(outfileHTML)
            outfileHTML = CInputOutput.TempPath & "temp" & CGeneral.GetRandomNumber & ".htm"
        Loop

        infileHTML = CInputOutput.GetApplicationDirectoryPath() & "ResultHTMLBlank.htm"
        ' The template is copied to the new name and then overwritten with the template text, in
        ' which the empty <content></content> element is replaced by the built table.
        IO.File.Copy(infileHTML, outfileHTML)
        txt = IO.File.ReadAllText(infileHTML)
        txt = txt.Replace("<content></content>", sb.ToString())
        IO.File.WriteAllText(outfileHTML, txt)

        FormResult.pnResultHTML.Controls.Clear()
        ' Create the new WebBrowser. 
        Dim frmWebBrowser As WebBrowser = New WebBrowser()
        ' A fresh WebBrowser takes the place of whatever the panel held before Controls.Clear.
        frmWebBrowser.Parent = FormResult.pnResultHTML
        frmWebBrowser.Dock = DockStyle.Fill
        frmWebBrowser.Navigate(outfileHTML)

        HTMLFileName = outfileHTML
        FormResult.HTMLFileName = HTMLFileName
    End Sub
    ''' <summary>
    ''' Builds two HTML tables from ShareHeirsAL: the shares per heir, then the calculation per heir
    ''' with furudh and ashobah totals, grand total and remainder. It shows them in
    ''' pnResultHTMLTable through the same temp-file and WebBrowser steps as ShowResultHTML.
    ''' </summary>
    Private Sub ShowResultHTMLTable()
        Dim sb As New Text.StringBuilder
        sb.Append("<table width='50%' style='border: thin solid #808080; font-family: arial, Helvetica, sans-serif; font-size: small;'>")
        sb.Append("<tr><td></td></tr><tr><td colspan='5' style='border: thin solid #C0C0C0; text-align: center; font-weight: 700; background-color: #99FF99;'>BAGIAN HARTA WARIS</td></tr>")
        sb.Append("<tr><td></td></tr><tr><td style='border: thin solid #C0C0C0; text-align: center; font-weight: 700; background-color: #99FF99;'>Ahli Waris</td><td style='border: thin solid #C0C0C0; text-align: center; font-weight: 700; background-color: #99FF99;'>Jumlah</td><td style='border: thin solid #C0C0C0; text-align: center; font-weight: 700; background-color: #99FF99;'>Nominal</td><td style='border: thin solid #C0C0C0; text-align: center; font-weight: 700; background-color: #99FF99;'>Persentase</td><td style='border: thin solid #C0C0C0; text-align: center; font-weight: 700; background-color: #99FF99;'>Bagian</td></tr>")

        For i As Integer = 0 To ShareHeirsAL.Count - 1
            ' Each ShareHeirsAL entry is a comma-separated string, read here up to field 4 and
            ' below up to field 7: name, count, nominal, percent, share, status, ashobah, furudh.
            ' A comma inside any field would shift every field after it.
            Dim splitParts() As String = Split(CType(ShareHeirsAL(i), String), ",")
            Dim strheirs As String = splitParts(0)
            Dim strTotalHeirs As String = splitParts(1)
            Dim strNominalHeirs As String = splitParts(2)
            Dim strPercentHeirs As String = splitParts(3) & "%"
            Dim strShareHeirs As String = splitParts(4)

            ' A share reading TIDAK ADA is shown as "-".
            If strShareHeirs = "TIDAK ADA" Then strShareHeirs = "-"
            sb.Append("<tr><td>" & strheirs & "</td><td>" & strTotalHeirs & "</td><td>" & strNominalHeirs & "</td><td>" & strPercentHeirs & "</td><td>" & strShareHeirs & "</td></tr>")
        Next

        sb.Append("</table>")

        sb.Append("<table width='50%' style='border: thin solid #808080; font-family: arial, Helvetica, sans-serif; font-size: small;'>")
        sb.Append("<tr><td></td></tr><tr><td colspan='5' style='border: thin solid #C0C0C0; text-align: center; font-weight: 700; background-color: #99FF99;'>PERHITUNGAN BAGIAN HARTA WARIS</td></tr>")
        sb.Append("<tr><td></td></tr><tr><td style='border: thin solid #C0C0C0; text-align: center; font-weight: 700; background-color: #99FF99;'>Ahli Waris</td><td style='border: thin solid #C0C0C0; text-align: center; font-weight: 700; background-color: #99FF99;'>Jumlah</td><td style='border: thin solid #C0C0C0; text-align: center; font-weight: 700; background-color: #99FF99;'>Status</td><td style='border: thin solid #C0C0C0; text-align: center; font-weight: 700; background-color: #99FF99;'>Furudh</td><td style='border: thin solid #C0C0C0; text-align: center; font-weight: 700; background-color: #99FF99;'>Ashobah</td></tr>")

        For i As Integer = 0 To ShareHeirsAL.Count - 1
            Dim splitParts() As String = Split(CType(ShareHeirsAL(i), String), ",")
            Dim strheirs As String = splitParts(0)
            Dim strTotalHeirs As String = splitParts(1)
            Dim strNotHeirs As String = splitParts(5)
            Dim strAshobah As String = splitParts(6)
            ' Fields 6 and 7 are read as ashobah and furudh but written furudh first, matching the
            ' header order above.
            Dim strFurudh As String = splitParts(7)

            sb.Append("<tr><td>" & strheirs & "</td><td>" & strTotalHeirs & "</td><td>" & strNotHeirs & "</td><td>" & strFurudh & "</td><td>" & strAshobah & "</td></tr>")
        Next

        Dim strFurudhAmount As String
        Dim strAshobahAmount As String
        strFurudhAmount = CGeneral.Rational.ToStrings(AmountFurudh)
        ' ToStrings can return the words SEMUANYA or TIDAK ADA; in the totals they are shown as 1
        ' and 0 so the column stays numeric.
        If strFurudhAmount = "SEMUANYA" Then strFurudhAmount = "1"
        If strFurudhAmount = "TIDAK ADA" Then strFurudhAmount = "0"

        strAshobahAmount = CGeneral.Rational.ToStrings(AmountAshobah)
        If strAshobahAmount = "SEMUANYA" Then strAshobahAmount = "1"
        If strAshobahAmount = "TIDAK ADA" Then strAshobahAmount = "0"

        sb.Append("<tr><td colspan='2'>&nbsp</td><td>TOTAL : </td><td>" & strFurudhAmount & "</td><td>" & strAshobahAmount & "</td></tr>")

        Dim StartAmount As CGeneral.Rational

        Dim startStr As String
        Dim endStr As String

        ' The grand total is furudh plus ashobah, and SISA is _whole less that total. For example,
        ' furudh 1/2 and ashobah 1/4 give 3/4, and SISA is _whole minus 3/4.
        StartAmount = CGeneral.Rational.Add(AmountFurudh, AmountAshobah)
        startStr = CGeneral.Rational.ToStrings(StartAmount)
        If startStr = "SEMUANYA" Then startStr = "1"
        If startStr = "TIDAK ADA" Then startStr = "0"

        endStr = CGeneral.Rational.ToStrings(CGeneral.Rational.Subtract(_whole, StartAmount))
        If endStr = "SEMUANYA" Then endStr = "1"
        If endStr = "TIDAK ADA" Then endStr = "0"

        sb.Append("<tr><td colspan='2'>&nbsp</td><td colspan='2'>GRAND TOTAL : </td><td>" & startStr & "</td></tr>")
        sb.Append("<tr><td colspan='2'>&nbsp</td><td colspan='2'>SISA : </td><td>" & endStr & "</td></tr>")

        sb.Append("</table>")

        Dim infileHTML As String
        Dim outfileHTML As String
        Dim txt As String

        outfileHTML = CInputOutput.TempPath & "temp" & CGeneral.GetRandomNumber & ".htm"
        Do While IO.File.Exists(outfileHTML)
            outfileHTML = CInputOutput.TempPath & "temp" & CGeneral.GetRandomNumber & ".htm"
        Loop

        infileHTML = CInputOutput.GetApplicationDirectoryPath() & "ResultHTMLBlank.htm"
        IO.File.Copy(infileHTML, outfileHTML)
        txt = IO.File.ReadAllText(infileHTML)
        txt = txt.Replace("<content></content>", sb.ToString())
        IO.File.WriteAllText(outfileHTML, txt)

        FormResult.pnResultHTMLTable.Controls.Clear()
        ' Create the new WebBrowser. 
        Dim frmWebBrowser As WebBrowser = New WebBrowser()
        frmWebBrowser.Parent = FormResult.pnResultHTMLTable
        frmWebBrowser.Dock = DockStyle.Fill
        frmWebBrowser.Navigate(outfileHTML)

        ' HTMLFileName is overwritten with this file's path, the value it keeps once Process
        ' finishes.
        HTMLFileName = outfileHTML
        FormResult.HTMLTableFileName = HTMLFileName
    End Sub

End Class
