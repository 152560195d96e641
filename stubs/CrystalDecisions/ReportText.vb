' Part of the stand-in for the Crystal Reports engine: the plain rendering of a report as lines of
' fixed-width text, cut into pages and drawn on a Graphics (viewer and printer) or written as PDF.
Imports System.Globalization
Imports System.Text

Namespace CrystalDecisions.CrystalReports.Engine

    Friend Enum ReportLineKind
        Title
        Heading
        Parameter
        ColumnHeader
        Text
    End Enum

    Friend Structure ReportLine
        Public ReadOnly Text As String
        Public ReadOnly Kind As ReportLineKind
        Public Sub New(ByVal text As String, ByVal kind As ReportLineKind)
            Me.Text = text
            Me.Kind = kind
        End Sub
    End Structure

    Friend Module ReportText
        ''' <summary>
        ''' Pages hold a fixed 60 lines whatever the paper, where Crystal lays out pages from the
        ''' report's own page setup.
        ''' </summary>
        Public Const LinesPerPage As Integer = 60
        Private Const MaxColumnWidth As Integer = 40

        Public Function FormatValue(ByVal v As Object) As String
            If v Is Nothing OrElse v Is DBNull.Value Then Return ""
            If TypeOf v Is DateTime Then
                Dim d As DateTime = DirectCast(v, DateTime)
                ' Dates always come out as day/month/year in the invariant culture, where Crystal
                ' formats each field by the report's settings.
                Return d.ToString(If(d.TimeOfDay = TimeSpan.Zero, "dd/MM/yyyy", "dd/MM/yyyy HH:mm"), CultureInfo.InvariantCulture)
            End If
            If TypeOf v Is Decimal OrElse TypeOf v Is Double OrElse TypeOf v Is Single Then
                ' Every Decimal, Double and Single value shows exactly two decimals here, whereas
                ' Crystal applies each field's own number format.
                Return Convert.ToDecimal(v).ToString("0.00", CultureInfo.InvariantCulture)
            End If
            ' Picture data becomes the text [image], where Crystal draws such a field as a
            ' picture.
            If TypeOf v Is Byte() Then Return "[image]"
            Return Convert.ToString(v, CultureInfo.InvariantCulture).Replace(vbCr, " ").Replace(vbLf, " ")
        End Function

        Private Function IsNumber(ByVal t As Type) As Boolean
            Return t Is GetType(Decimal) OrElse t Is GetType(Double) OrElse t Is GetType(Single) OrElse t Is GetType(Integer) OrElse
                   t Is GetType(Long) OrElse t Is GetType(Short) OrElse t Is GetType(Byte)
        End Function

        ''' <summary>A table as a header line, a rule and one line a row; fields as the layout lists them (all when Nothing).</summary>
        Public Function TableLines(ByVal t As DataTable, ByVal fields As List(Of KeyValuePair(Of String, String))) As List(Of ReportLine)
            Dim cols As New List(Of DataColumn)
            Dim captions As New List(Of String)
            If fields Is Nothing Then
                For Each c As DataColumn In t.Columns
                    cols.Add(c)
                    captions.Add(c.ColumnName)
                Next
            Else
                For Each f As KeyValuePair(Of String, String) In fields
                    If t.Columns.Contains(f.Key) Then
                        cols.Add(t.Columns(f.Key))
                        captions.Add(f.Value)
                    End If
                Next
            End If
            Dim cells As New List(Of String())
            For Each r As DataRow In t.Rows
                If r.RowState = DataRowState.Deleted Then Continue For
                Dim line(cols.Count - 1) As String
                For i As Integer = 0 To cols.Count - 1
                    line(i) = FormatValue(r(cols(i)))
                Next
                cells.Add(line)
            Next
            Dim widths(cols.Count - 1) As Integer
            For i As Integer = 0 To cols.Count - 1
                widths(i) = captions(i).Length
                For Each line As String() In cells
                    widths(i) = Math.Max(widths(i), line(i).Length)
                Next
                widths(i) = Math.Min(widths(i), MaxColumnWidth)
            Next
            Dim result As New List(Of ReportLine)
            result.Add(New ReportLine(JoinCells(captions.ToArray(), widths, Nothing), ReportLineKind.ColumnHeader))
            Dim rule As New StringBuilder()
            For i As Integer = 0 To cols.Count - 1
                If i > 0 Then rule.Append(" "c)
                rule.Append("-"c, widths(i))
            Next
            result.Add(New ReportLine(rule.ToString(), ReportLineKind.Text))
            Dim numeric(cols.Count - 1) As Boolean
            For i As Integer = 0 To cols.Count - 1
                numeric(i) = IsNumber(cols(i).DataType)
            Next
            For Each line As String() In cells
                result.Add(New ReportLine(JoinCells(line, widths, numeric), ReportLineKind.Text))
            Next
            result.Add(New ReportLine(cells.Count & " record(s)", ReportLineKind.Text))
            Return result
        End Function

        Private Function JoinCells(ByVal values As String(), ByVal widths As Integer(), ByVal rightAlign As Boolean()) As String
            Dim sb As New StringBuilder()
            For i As Integer = 0 To values.Length - 1
                If i > 0 Then sb.Append(" "c)
                Dim v As String = values(i)
                If v.Length > widths(i) Then v = v.Substring(0, widths(i))
                If rightAlign IsNot Nothing AndAlso rightAlign(i) Then sb.Append(v.PadLeft(widths(i))) Else sb.Append(v.PadRight(widths(i)))
            Next
            Return sb.ToString().TrimEnd()
        End Function

        ''' <summary>Cuts the lines into pages; the column header of the table in progress is repeated on each new page.</summary>
        Public Function Paginate(ByVal lines As List(Of ReportLine), ByVal perPage As Integer) As List(Of List(Of ReportLine))
            Dim pages As New List(Of List(Of ReportLine))
            Dim page As New List(Of ReportLine)
            Dim header As ReportLine? = Nothing
            For Each l As ReportLine In lines
                If l.Kind = ReportLineKind.ColumnHeader Then header = l
                If l.Kind = ReportLineKind.Title OrElse l.Kind = ReportLineKind.Heading Then header = Nothing
                If page.Count >= perPage Then
                    pages.Add(page)
                    page = New List(Of ReportLine)
                    If header.HasValue AndAlso l.Kind = ReportLineKind.Text Then page.Add(header.Value)
                End If
                page.Add(l)
            Next
            If page.Count > 0 OrElse pages.Count = 0 Then pages.Add(page)
            Return pages
        End Function

        Public Function LongestLine(ByVal lines As IEnumerable(Of ReportLine)) As Integer
            Dim n As Integer = 1
            For Each l As ReportLine In lines
                n = Math.Max(n, l.Text.Length)
            Next
            Return n
        End Function

        ''' <summary>Draws one page in a box, with a monospaced font small enough for its longest line.</summary>
        Public Sub DrawPage(ByVal g As Graphics, ByVal box As Rectangle, ByVal page As List(Of ReportLine))
            Dim lineHeight As Single = box.Height / CSng(LinesPerPage)
            Dim charWidth As Single = box.Width / CSng(Math.Max(80, LongestLine(page)))
            Dim size As Single = Math.Max(4.0F, Math.Min(lineHeight * 0.8F, charWidth / 0.6F))
            Using regular As New Font(FontFamily.GenericMonospace, size, FontStyle.Regular, GraphicsUnit.Point),
                  bold As New Font(FontFamily.GenericMonospace, size, FontStyle.Bold, GraphicsUnit.Point),
                  big As New Font(FontFamily.GenericMonospace, size * 1.4F, FontStyle.Bold, GraphicsUnit.Point)
                Dim y As Single = box.Top
                For Each l As ReportLine In page
                    Dim f As Font = regular
                    If l.Kind = ReportLineKind.Title Then
                        f = big
                    ElseIf l.Kind = ReportLineKind.Heading OrElse l.Kind = ReportLineKind.ColumnHeader Then
                        f = bold
                    End If
                    g.DrawString(l.Text, f, Brushes.Black, box.Left, y)
                    y += If(l.Kind = ReportLineKind.Title, lineHeight * 1.5F, lineHeight)
                Next
            End Using
        End Sub
    End Module

    ''' <summary>Writes report lines as a PDF file: A4 pages of Courier text (the PDF standard fonts need no embedding).</summary>
    Friend Module PdfWriter
        Public Sub Write(ByVal path As String, ByVal lines As List(Of ReportLine), ByVal title As String)
            Dim pages As List(Of List(Of ReportLine)) = Paginate(lines, LinesPerPage)
            ' Every exported page is A4 with Courier text only, while a Crystal PDF export follows
            ' the report's page size, fonts and layout.
            Const pageW As Single = 595, pageH As Single = 842, margin As Single = 36
            Dim objects As New List(Of String)
            ' 1 catalog, 2 pages, 3 regular font, 4 bold font, then a page and its content for each page.
            objects.Add("<< /Type /Catalog /Pages 2 0 R >>")
            Dim kids As New StringBuilder()
            For i As Integer = 0 To pages.Count - 1
                kids.Append(5 + i * 2).Append(" 0 R ")
            Next
            objects.Add("<< /Type /Pages /Kids [" & kids.ToString().Trim() & "] /Count " & pages.Count & " >>")
            objects.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Courier /Encoding /WinAnsiEncoding >>")
            objects.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Courier-Bold /Encoding /WinAnsiEncoding >>")
            For i As Integer = 0 To pages.Count - 1
                Dim page As List(Of ReportLine) = pages(i)
                Dim lineHeight As Single = (pageH - 2 * margin) / LinesPerPage
                Dim size As Single = Math.Max(4.0F, Math.Min(lineHeight * 0.85F, (pageW - 2 * margin) / (0.6F * Math.Max(80, LongestLine(page)))))
                Dim content As New StringBuilder()
                Dim y As Single = pageH - margin - lineHeight
                For Each l As ReportLine In page
                    Dim fontName As String = If(l.Kind = ReportLineKind.Text OrElse l.Kind = ReportLineKind.Parameter, "/F1", "/F2")
                    Dim s As Single = If(l.Kind = ReportLineKind.Title, size * 1.4F, size)
                    content.Append("BT ").Append(fontName).Append(" ").Append(Num(s)).Append(" Tf ").
                        Append(Num(margin)).Append(" ").Append(Num(y)).Append(" Td (").Append(Escape(l.Text)).Append(") Tj ET").Append(vbLf)
                    y -= If(l.Kind = ReportLineKind.Title, lineHeight * 1.5F, lineHeight)
                Next
                objects.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " & Num(pageW) & " " & Num(pageH) & "] /Resources << /Font << /F1 3 0 R /F2 4 0 R >> >> /Contents " & (6 + i * 2) & " 0 R >>")
                Dim stream As String = content.ToString()
                objects.Add("<< /Length " & Latin1.GetByteCount(stream) & " >>" & vbLf & "stream" & vbLf & stream & "endstream")
            Next
            objects.Add("<< /Title (" & Escape(title) & ") /Producer (CrystalDecisions stand-in) >>")

            Using fs As New IO.FileStream(path, IO.FileMode.Create, IO.FileAccess.Write)
                Dim offsets As New List(Of Long)
                WriteText(fs, "%PDF-1.4" & vbLf)
                For i As Integer = 0 To objects.Count - 1
                    offsets.Add(fs.Position)
                    WriteText(fs, (i + 1) & " 0 obj" & vbLf & objects(i) & vbLf & "endobj" & vbLf)
                Next
                Dim xref As Long = fs.Position
                Dim sb As New StringBuilder()
                sb.Append("xref" & vbLf & "0 " & (objects.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
                For Each o As Long In offsets
                    sb.Append(o.ToString("0000000000", CultureInfo.InvariantCulture) & " 00000 n " & vbLf)
                Next
                sb.Append("trailer" & vbLf & "<< /Size " & (objects.Count + 1) & " /Root 1 0 R /Info " & objects.Count & " 0 R >>" & vbLf)
                sb.Append("startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
                WriteText(fs, sb.ToString())
            End Using
        End Sub

        Private ReadOnly Latin1 As Encoding = Encoding.GetEncoding(28591)

        Private Sub WriteText(ByVal fs As IO.Stream, ByVal s As String)
            Dim b As Byte() = Latin1.GetBytes(s)
            fs.Write(b, 0, b.Length)
        End Sub

        Private Function Num(ByVal v As Single) As String
            Return v.ToString("0.##", CultureInfo.InvariantCulture)
        End Function

        Private Function Escape(ByVal s As String) As String
            Dim sb As New StringBuilder()
            For Each ch As Char In s
                Select Case ch
                    Case "("c, ")"c, "\"c
                        sb.Append("\"c).Append(ch)
                    Case Else
                        sb.Append(If(AscW(ch) < 32 OrElse AscW(ch) > 255, "?"c, ch))
                End Select
            Next
            Return sb.ToString()
        End Function
    End Module

End Namespace
