' Stands in for DevExpress (the export and print preview of DevExpress.XtraGrid views through
' DevExpress.XtraPrinting), which can't be had here. Writes the rows a view shows, as text, to the file
' formats the program asks for, and shows them in a preview window that can print them.
Imports System.IO
Imports System.IO.Compression
Imports System.Net
Imports System.Text
Imports System.Drawing.Printing
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraPrinting

    ''' <summary>
    ''' Each format here is built from the view's cell texts, the page header and the footer lines
    ''' alone. Colours, fonts, column widths and cell appearance, which DevExpress carries into its
    ''' exports, are not reproduced.
    ''' </summary>
    Friend Module GridExporter

        ''' <summary>Title lines: the view's page header text.</summary>
        Private Function TitleLines(view As ColumnView) As List(Of String)
            Dim t = If(view?.OptionsPrint.RtfPageHeader, "")
            Return t.Replace(vbCrLf, vbLf).Split({vbLf(0)}, StringSplitOptions.RemoveEmptyEntries).ToList()
        End Function

        Friend Sub Write(view As ColumnView, filePath As String, format As String)
            Dim rows = view.TextRows()
            Dim footer = view.FooterLines()
            Dim title = TitleLines(view)
            Dim dir = Path.GetDirectoryName(filePath)
            If dir <> "" AndAlso Not Directory.Exists(dir) Then Directory.CreateDirectory(dir)
            Select Case format
                Case "csv"
                    File.WriteAllText(filePath, String.Join(vbCrLf, rows.Select(Function(r) String.Join(",", r.Select(AddressOf CsvField)))) & vbCrLf, New UTF8Encoding(True))
                Case "txt"
                    Dim lines = rows.Select(Function(r) String.Join(vbTab, r)).Concat(footer)
                    File.WriteAllText(filePath, String.Join(vbCrLf, lines) & vbCrLf, New UTF8Encoding(True))
                Case "html"
                    File.WriteAllText(filePath, Html(title, rows, footer), New UTF8Encoding(False))
                Case "mht"
                    File.WriteAllText(filePath, Mht(Html(title, rows, footer)), New UTF8Encoding(False))
                Case "rtf"
                    File.WriteAllText(filePath, Rtf(title, rows, footer), Encoding.ASCII)
                Case "xls"
                    ' The xls case writes SpreadsheetML XML text with a .xls name. DevExpress
                    ' writes xls as a binary Excel 97-2003 workbook.
                    File.WriteAllText(filePath, SpreadsheetXml(rows, footer), New UTF8Encoding(False))
                Case "xlsx"
                    WriteXlsx(filePath, rows, footer)
                Case "docx"
                    WriteDocx(filePath, title, rows, footer)
                ' The PDF holds only the plain lines from PlainLines, set in Courier. DevExpress
                ' PDF export renders the grid's printed layout with its own fonts and appearance.
                Case "pdf"
                    Dim ps As New PrintingSystemBase()
                    view.RaisePrintInitialize(ps)
                    WritePdf(filePath, PlainLines(title, rows, footer), ps.PageSettings)
            End Select
        End Sub

        Private Function CsvField(s As String) As String
            If s.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then Return """" & s.Replace("""", """""") & """"
            Return s
        End Function

        Private Function Html(title As List(Of String), rows As List(Of String()), footer As List(Of String)) As String
            Dim sb As New StringBuilder()
            sb.AppendLine("<!DOCTYPE html><html><head><meta charset=""utf-8""><title></title></head><body>")
            For Each t In title
                sb.Append("<h3>").Append(WebUtility.HtmlEncode(t)).AppendLine("</h3>")
            Next
            sb.AppendLine("<table border=""1"" cellspacing=""0"" cellpadding=""2"">")
            For i = 0 To rows.Count - 1
                Dim tag = If(i = 0, "th", "td")
                sb.Append("<tr>")
                For Each c In rows(i)
                    sb.Append("<").Append(tag).Append(">").Append(WebUtility.HtmlEncode(c)).Append("</").Append(tag).Append(">")
                Next
                sb.AppendLine("</tr>")
            Next
            sb.AppendLine("</table>")
            For Each f In footer
                sb.Append("<p>").Append(WebUtility.HtmlEncode(f)).AppendLine("</p>")
            Next
            sb.AppendLine("</body></html>")
            Return sb.ToString()
        End Function

        Private Function Mht(html As String) As String
            Dim b = "----=_NextPart_000_0000"
            Dim sb As New StringBuilder()
            sb.Append("MIME-Version: 1.0").Append(vbCrLf)
            sb.Append("Content-Type: multipart/related; boundary=""").Append(b).Append("""; type=""text/html""").Append(vbCrLf).Append(vbCrLf)
            sb.Append("--").Append(b).Append(vbCrLf)
            sb.Append("Content-Type: text/html; charset=""utf-8""").Append(vbCrLf)
            sb.Append("Content-Transfer-Encoding: base64").Append(vbCrLf).Append(vbCrLf)
            Dim data = Convert.ToBase64String(Encoding.UTF8.GetBytes(html))
            For i = 0 To data.Length - 1 Step 76
                sb.Append(data.Substring(i, Math.Min(76, data.Length - i))).Append(vbCrLf)
            Next
            sb.Append("--").Append(b).Append("--").Append(vbCrLf)
            Return sb.ToString()
        End Function

        Private Function RtfText(s As String) As String
            Dim sb As New StringBuilder()
            For Each ch As Char In s
                Select Case ch
                    Case "\"c, "{"c, "}"c : sb.Append("\").Append(ch)
                    Case Else
                        If AscW(ch) > 127 Then
                            sb.Append("\u").Append(CShort(AscW(ch) And &H7FFF) - If(AscW(ch) > 32767, 32768, 0)).Append("?")
                        Else
                            sb.Append(ch)
                        End If
                End Select
            Next
            Return sb.ToString()
        End Function

        Private Function Rtf(title As List(Of String), rows As List(Of String()), footer As List(Of String)) As String
            Dim sb As New StringBuilder()
            sb.Append("{\rtf1\ansi\deff0{\fonttbl{\f0 Arial;}}\fs18").Append(vbCrLf)
            For Each t In title
                sb.Append("{\b ").Append(RtfText(t)).Append("}\par").Append(vbCrLf)
            Next
            Dim n = If(rows.Count > 0, rows(0).Length, 0)
            For r = 0 To rows.Count - 1
                sb.Append("\trowd\trgaph60")
                For c = 1 To n
                    sb.Append("\clbrdrt\brdrs\clbrdrl\brdrs\clbrdrb\brdrs\clbrdrr\brdrs\cellx").Append(c * Math.Max(600, 9600 \ Math.Max(n, 1)))
                Next
                For Each cell In rows(r)
                    sb.Append("\pard\intbl ").Append(If(r = 0, "{\b " & RtfText(cell) & "}", RtfText(cell))).Append("\cell ")
                Next
                sb.Append("\row").Append(vbCrLf)
            Next
            sb.Append("\pard")
            For Each f In footer
                sb.Append(RtfText(f)).Append("\par").Append(vbCrLf)
            Next
            sb.Append("}")
            Return sb.ToString()
        End Function

        Private Function Xml(s As String) As String
            Return System.Security.SecurityElement.Escape(If(s, ""))
        End Function

        Private Function SpreadsheetXml(rows As List(Of String()), footer As List(Of String)) As String
            Dim sb As New StringBuilder()
            sb.AppendLine("<?xml version=""1.0"" encoding=""utf-8""?>")
            sb.AppendLine("<?mso-application progid=""Excel.Sheet""?>")
            sb.AppendLine("<Workbook xmlns=""urn:schemas-microsoft-com:office:spreadsheet"" xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet"">")
            sb.AppendLine("<Worksheet ss:Name=""Sheet1""><Table>")
            For Each r In rows.Concat(footer.Select(Function(f) New String() {f}))
                sb.Append("<Row>")
                For Each c In r
                    sb.Append(XlsCell(c))
                Next
                sb.AppendLine("</Row>")
            Next
            sb.AppendLine("</Table></Worksheet></Workbook>")
            Return sb.ToString()
        End Function

        Private Function IsNumberText(s As String, ByRef d As Decimal) As Boolean
            Return s <> "" AndAlso Decimal.TryParse(s, Globalization.NumberStyles.Number, Globalization.CultureInfo.CurrentCulture, d)
        End Function

        Private Function XlsCell(s As String) As String
            Dim d As Decimal
            If IsNumberText(s, d) Then Return "<Cell><Data ss:Type=""Number"">" & d.ToString(Globalization.CultureInfo.InvariantCulture) & "</Data></Cell>"
            Return "<Cell><Data ss:Type=""String"">" & Xml(s) & "</Data></Cell>"
        End Function

        Private Sub AddEntry(zip As ZipArchive, name As String, content As String)
            Dim entry = zip.CreateEntry(name)
            Using w As New StreamWriter(entry.Open(), New UTF8Encoding(False))
                w.Write(content)
            End Using
        End Sub

        Private Function ColumnName(i As Integer) As String
            Dim s = ""
            i += 1
            While i > 0
                Dim m = (i - 1) Mod 26
                s = ChrW(65 + m) & s
                i = (i - 1) \ 26
            End While
            Return s
        End Function

        Private Sub WriteXlsx(filePath As String, rows As List(Of String()), footer As List(Of String))
            If File.Exists(filePath) Then File.Delete(filePath)
            Using zip = ZipFile.Open(filePath, ZipArchiveMode.Create)
                AddEntry(zip, "[Content_Types].xml", "<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?><Types xmlns=""http://schemas.openxmlformats.org/package/2006/content-types""><Default Extension=""rels"" ContentType=""application/vnd.openxmlformats-package.relationships+xml""/><Default Extension=""xml"" ContentType=""application/xml""/><Override PartName=""/xl/workbook.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.sheet.main+xml""/><Override PartName=""/xl/worksheets/sheet1.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.worksheet+xml""/></Types>")
                AddEntry(zip, "_rels/.rels", "<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?><Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/officeDocument"" Target=""xl/workbook.xml""/></Relationships>")
                AddEntry(zip, "xl/workbook.xml", "<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?><workbook xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main"" xmlns:r=""http://schemas.openxmlformats.org/officeDocument/2006/relationships""><sheets><sheet name=""Sheet1"" sheetId=""1"" r:id=""rId1""/></sheets></workbook>")
                AddEntry(zip, "xl/_rels/workbook.xml.rels", "<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?><Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/worksheet"" Target=""worksheets/sheet1.xml""/></Relationships>")
                Dim sb As New StringBuilder()
                sb.Append("<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?><worksheet xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main""><sheetData>")
                Dim all = rows.Concat(footer.Select(Function(f) New String() {f})).ToList()
                For r = 0 To all.Count - 1
                    sb.Append("<row r=""").Append(r + 1).Append(""">")
                    For c = 0 To all(r).Length - 1
                        Dim refName = ColumnName(c) & (r + 1).ToString()
                        Dim d As Decimal
                        If r > 0 AndAlso IsNumberText(all(r)(c), d) Then
                            sb.Append("<c r=""").Append(refName).Append("""><v>").Append(d.ToString(Globalization.CultureInfo.InvariantCulture)).Append("</v></c>")
                        Else
                            sb.Append("<c r=""").Append(refName).Append(""" t=""inlineStr""><is><t>").Append(Xml(all(r)(c))).Append("</t></is></c>")
                        End If
                    Next
                    sb.Append("</row>")
                Next
                sb.Append("</sheetData></worksheet>")
                AddEntry(zip, "xl/worksheets/sheet1.xml", sb.ToString())
            End Using
        End Sub

        Private Sub WriteDocx(filePath As String, title As List(Of String), rows As List(Of String()), footer As List(Of String))
            If File.Exists(filePath) Then File.Delete(filePath)
            Using zip = ZipFile.Open(filePath, ZipArchiveMode.Create)
                AddEntry(zip, "[Content_Types].xml", "<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?><Types xmlns=""http://schemas.openxmlformats.org/package/2006/content-types""><Default Extension=""rels"" ContentType=""application/vnd.openxmlformats-package.relationships+xml""/><Default Extension=""xml"" ContentType=""application/xml""/><Override PartName=""/word/document.xml"" ContentType=""application/vnd.openxmlformats-officedocument.wordprocessingml.document.main+xml""/></Types>")
                AddEntry(zip, "_rels/.rels", "<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?><Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/officeDocument"" Target=""word/document.xml""/></Relationships>")
                Dim sb As New StringBuilder()
                sb.Append("<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?><w:document xmlns:w=""http://schemas.openxmlformats.org/wordprocessingml/2006/main""><w:body>")
                For Each t In title
                    sb.Append("<w:p><w:r><w:rPr><w:b/></w:rPr><w:t xml:space=""preserve"">").Append(Xml(t)).Append("</w:t></w:r></w:p>")
                Next
                sb.Append("<w:tbl><w:tblPr><w:tblBorders><w:top w:val=""single"" w:sz=""4""/><w:left w:val=""single"" w:sz=""4""/><w:bottom w:val=""single"" w:sz=""4""/><w:right w:val=""single"" w:sz=""4""/><w:insideH w:val=""single"" w:sz=""4""/><w:insideV w:val=""single"" w:sz=""4""/></w:tblBorders></w:tblPr>")
                For r = 0 To rows.Count - 1
                    sb.Append("<w:tr>")
                    For Each c In rows(r)
                        sb.Append("<w:tc><w:p><w:r>").Append(If(r = 0, "<w:rPr><w:b/></w:rPr>", "")).Append("<w:t xml:space=""preserve"">").Append(Xml(c)).Append("</w:t></w:r></w:p></w:tc>")
                    Next
                    sb.Append("</w:tr>")
                Next
                sb.Append("</w:tbl>")
                For Each f In footer
                    sb.Append("<w:p><w:r><w:t xml:space=""preserve"">").Append(Xml(f)).Append("</w:t></w:r></w:p>")
                Next
                sb.Append("</w:body></w:document>")
                AddEntry(zip, "word/document.xml", sb.ToString())
            End Using
        End Sub

        ''' <summary>Title, rows in columns padded to their widest text (at most 40 characters), and the footer lines.</summary>
        Friend Function PlainLines(title As List(Of String), rows As List(Of String()), footer As List(Of String)) As List(Of String)
            Dim lines As New List(Of String)(title)
            If title.Count > 0 Then lines.Add("")
            If rows.Count > 0 Then
                Dim n = rows(0).Length
                Dim widths(n - 1) As Integer
                For Each r In rows
                    For c = 0 To n - 1
                        widths(c) = Math.Min(40, Math.Max(widths(c), If(r(c), "").Length))
                    Next
                Next
                For i = 0 To rows.Count - 1
                    Dim r = rows(i)
                    Dim cells As New List(Of String)
                    For c = 0 To n - 1
                        Dim s = If(r(c), "")
                        If s.Length > widths(c) Then s = s.Substring(0, widths(c))
                        Dim d As Decimal
                        cells.Add(If(i > 0 AndAlso IsNumberText(s, d), s.PadLeft(widths(c)), s.PadRight(widths(c))))
                    Next
                    lines.Add(String.Join(" ", cells).TrimEnd())
                    If i = 0 Then lines.Add(New String("-"c, Math.Max(1, widths.Sum() + n - 1)))
                Next
            End If
            If footer.Count > 0 Then lines.Add("")
            lines.AddRange(footer)
            Return lines
        End Function

        Private Function PdfText(s As String) As String
            Dim sb As New StringBuilder()
            For Each ch As Char In s
                Select Case ch
                    Case "("c, ")"c, "\"c : sb.Append("\").Append(ch)
                    ' Every character outside printable ASCII becomes a question mark, so
                    ' non-English text is lost in this PDF. DevExpress PDF export embeds fonts and
                    ' keeps such text.
                    Case Else : sb.Append(If(AscW(ch) < 32 OrElse AscW(ch) > 126, "?"c, ch))
                End Select
            Next
            Return sb.ToString()
        End Function

        ''' <summary>A PDF of the lines in 8-point Courier, on pages of the settings' paper and margins.</summary>
        Friend Sub WritePdf(filePath As String, lines As List(Of String), settings As XtraPageSettings)
            Dim w As Double = 595, h As Double = 842
            If settings.PaperKind = PaperKind.Letter Then w = 612 : h = 792
            Dim widest = If(lines.Count = 0, 0, lines.Max(Function(l) l.Length))
            If settings.Landscape OrElse widest * 4.8 > w - 72 Then
                Dim t = w : w = h : h = t
            End If
            Dim left = Math.Max(settings.LeftMargin, 20) * 0.72, top = Math.Max(settings.TopMargin, 20) * 0.72, bottom = Math.Max(settings.BottomMargin, 20) * 0.72
            Dim fontSize As Double = 8
            If widest * 0.6 * fontSize > w - 2 * left AndAlso widest > 0 Then fontSize = Math.Max(4, (w - 2 * left) / (widest * 0.6))
            Dim leading = fontSize * 1.2
            Dim perPage = Math.Max(1, CInt(Math.Floor((h - top - bottom) / leading)))
            Dim pages As New List(Of List(Of String))
            For i = 0 To Math.Max(lines.Count - 1, 0) Step perPage
                pages.Add(lines.Skip(i).Take(perPage).ToList())
            Next
            If pages.Count = 0 Then pages.Add(New List(Of String))

            Dim inv = Globalization.CultureInfo.InvariantCulture
            Dim objects As New List(Of String)
            objects.Add("<< /Type /Catalog /Pages 2 0 R >>")
            Dim kids = String.Join(" ", Enumerable.Range(0, pages.Count).Select(Function(p) (4 + p * 2).ToString() & " 0 R"))
            objects.Add("<< /Type /Pages /Kids [" & kids & "] /Count " & pages.Count & " >>")
            objects.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Courier /Encoding /WinAnsiEncoding >>")
            For p = 0 To pages.Count - 1
                Dim content As New StringBuilder()
                content.Append("BT /F1 ").Append(fontSize.ToString("0.##", inv)).Append(" Tf ").Append(leading.ToString("0.##", inv)).Append(" TL ")
                content.Append(left.ToString("0.##", inv)).Append(" ").Append((h - top - fontSize).ToString("0.##", inv)).Append(" Td").Append(vbLf)
                For Each l In pages(p)
                    content.Append("(").Append(PdfText(l)).Append(") Tj T*").Append(vbLf)
                Next
                content.Append("ET")
                objects.Add("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " & w.ToString("0.##", inv) & " " & h.ToString("0.##", inv) & "] /Resources << /Font << /F1 3 0 R >> >> /Contents " & (5 + p * 2) & " 0 R >>")
                objects.Add("<< /Length " & Encoding.ASCII.GetByteCount(content.ToString()) & " >>" & vbLf & "stream" & vbLf & content.ToString() & vbLf & "endstream")
            Next
            Using fs As New FileStream(filePath, FileMode.Create, FileAccess.Write)
                Dim offsets As New List(Of Long)
                Dim put = Sub(s As String)
                              Dim b = Encoding.ASCII.GetBytes(s)
                              fs.Write(b, 0, b.Length)
                          End Sub
                put("%PDF-1.4" & vbLf)
                For i = 0 To objects.Count - 1
                    offsets.Add(fs.Position)
                    put((i + 1) & " 0 obj" & vbLf & objects(i) & vbLf & "endobj" & vbLf)
                Next
                Dim xref = fs.Position
                put("xref" & vbLf & "0 " & (objects.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
                For Each o In offsets
                    put(o.ToString("0000000000") & " 00000 n " & vbLf)
                Next
                put("trailer" & vbLf & "<< /Size " & (objects.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
            End Using
        End Sub

        ''' <summary>A window with the rows as the printout lays them out, and a button that prints them.</summary>
        Friend Sub ShowPreview(view As ColumnView, ps As PrintingSystemBase)
            ' This preview is a read-only monospace text box of the plain lines, with only Print
            ' and Close buttons. The DevExpress print preview shows the rendered pages with zoom,
            ' page navigation and export tools.
            ShowLines(If(view Is Nothing, New List(Of String), PlainLines(TitleLines(view), view.TextRows(), view.FooterLines())), ps)
        End Sub

        Friend Sub ShowLines(lines As List(Of String), ps As PrintingSystemBase)
            Dim frm As New Form With {.Text = "Print Preview", .Width = 900, .Height = 650, .StartPosition = FormStartPosition.CenterScreen, .KeyPreview = True}
            Dim box As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False, .Dock = DockStyle.Fill,
                .Font = New Font(FontFamily.GenericMonospace, 9), .Text = String.Join(vbCrLf, lines), .Name = "PreviewText"}
            Dim bar As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 32}
            Dim print As New Button With {.Text = "Print", .Name = "BtnPrint"}
            Dim close As New Button With {.Text = "Close", .Name = "BtnClose"}
            AddHandler print.Click, Sub() PrintLines(lines, ps.PageSettings)
            AddHandler close.Click, Sub() frm.Close()
            AddHandler frm.KeyDown, Sub(s, e) If e.KeyCode = Keys.Escape Then frm.Close()
            AddHandler frm.Shown, Sub() box.Select(0, 0)
            bar.Controls.Add(print)
            bar.Controls.Add(close)
            frm.Controls.Add(box)
            frm.Controls.Add(bar)
            frm.Show()
        End Sub

        Private Sub PrintLines(lines As List(Of String), settings As XtraPageSettings)
            Dim doc As New PrintDocument()
            Dim font As New Font(FontFamily.GenericMonospace, 8)
            Dim index As Integer = 0
            doc.DefaultPageSettings.Landscape = settings.Landscape
            doc.DefaultPageSettings.Margins = New Margins(settings.LeftMargin, settings.RightMargin, settings.TopMargin, settings.BottomMargin)
            ' Each page draws the next plain lines one below another inside the margin bounds
            ' until the next line would pass the bottom margin, then asks for another page while
            ' lines remain. DevExpress instead prints the grid's laid-out pages with their
            ' appearance.
            AddHandler doc.PrintPage, Sub(s, e)
                                          Dim y As Single = e.MarginBounds.Top
                                          While index < lines.Count AndAlso y + font.GetHeight(e.Graphics) <= e.MarginBounds.Bottom
                                              e.Graphics.DrawString(lines(index), font, Brushes.Black, e.MarginBounds.Left, y)
                                              y += font.GetHeight(e.Graphics)
                                              index += 1
                                          End While
                                          e.HasMorePages = index < lines.Count
                                      End Sub
            Try
                Using dlg As New PrintDialog With {.Document = doc, .UseEXDialog = True}
                    If dlg.ShowDialog() = DialogResult.OK Then doc.Print()
                End Using
            Catch ex As Exception When TypeOf ex Is InvalidPrinterException OrElse TypeOf ex Is System.ComponentModel.Win32Exception
                MessageBox.Show(ex.Message, "Print", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try
        End Sub

    End Module

End Namespace
