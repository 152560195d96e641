' Stands in for Excel through COM interop (Microsoft.Office.Interop.Excel), which can't be had here.
' The forms make a new workbook, set Visible = True and write a grid into its first sheet cell by
' cell. This stand-in keeps the cells, the bold rows and the font sizes, and writes the workbook as
' an .xlsx file (through the DocumentFormat.OpenXml package) once Visible is True: at once, and again
' whenever the program's message loop falls idle after more cells were written (the forms show the
' workbook before they fill it, and never save or quit), and last when the program ends.
' Where: <temp folder>/Excel/Book<n>.xlsx (Path.GetTempPath()), n counting up from 1 for each workbook.
Imports System.IO
Imports DocumentFormat.OpenXml
Imports DocumentFormat.OpenXml.Packaging
Imports X = DocumentFormat.OpenXml.Spreadsheet

Namespace Microsoft.Office.Interop.Excel

    ''' <summary>The Excel application: its workbooks, and Visible, which shows (here: writes) them.</summary>
    Public Class Application
        Private ReadOnly m_Workbooks As New Workbooks(Me)
        Private m_Visible As Boolean

        Public ReadOnly Property Workbooks As Workbooks
            Get
                Return m_Workbooks
            End Get
        End Property

        Public Property Visible As Boolean
            Get
                Return m_Visible
            End Get
            Set(ByVal value As Boolean)
                If value = m_Visible Then Return
                m_Visible = value
                If value Then
                    AddHandler System.Windows.Forms.Application.Idle, AddressOf OnIdle
                    AddHandler AppDomain.CurrentDomain.ProcessExit, AddressOf OnIdle
                    SaveChanged()
                Else
                    RemoveHandler System.Windows.Forms.Application.Idle, AddressOf OnIdle
                    RemoveHandler AppDomain.CurrentDomain.ProcessExit, AddressOf OnIdle
                End If
            End Set
        End Property

        Private Sub OnIdle(ByVal sender As Object, ByVal e As EventArgs)
            SaveChanged()
        End Sub

        Friend Sub SaveChanged()
            If Not m_Visible Then Return
            For Each b As Workbook In m_Workbooks.Items
                If b.Changed Then b.Save()
            Next
        End Sub
    End Class

    ''' <summary>Excel's CoClass name for the application; the forms make either.</summary>
    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        Private ReadOnly m_App As Application
        Friend ReadOnly Items As New List(Of Workbook)
        Private Shared s_Count As Integer

        Friend Sub New(ByVal app As Application)
            m_App = app
        End Sub

        ''' <summary>Adds a new workbook with one empty sheet (the template argument is not used).</summary>
        Public Function Add(Optional ByVal Template As Object = Nothing) As Workbook
            Dim n As Integer = Threading.Interlocked.Increment(s_Count)
            Dim dir As String = Path.Combine(Path.GetTempPath(), "Excel")
            Dim b As New Workbook(m_App, Path.Combine(dir, "Book" & n & ".xlsx"))
            Items.Add(b)
            m_App.SaveChanged()
            Return b
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly m_Sheets As Sheets
        Friend ReadOnly FileName As String
        Friend Changed As Boolean = True

        Friend Sub New(ByVal app As Application, ByVal fileName As String)
            Me.FileName = fileName
            m_Sheets = New Sheets(Me)
        End Sub

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return m_Sheets
            End Get
        End Property

        ''' <summary>Writes the workbook to FileName as .xlsx.</summary>
        Friend Sub Save()
            Directory.CreateDirectory(Path.GetDirectoryName(FileName))
            Using doc As SpreadsheetDocument = SpreadsheetDocument.Create(FileName, SpreadsheetDocumentType.Workbook)
                Dim wbPart As WorkbookPart = doc.AddWorkbookPart()
                wbPart.Workbook = New X.Workbook()
                Dim sheetList As X.Sheets = wbPart.Workbook.AppendChild(New X.Sheets())
                Dim id As UInteger = 1
                For Each s As Worksheet In m_Sheets.Items
                    Dim wsPart As WorksheetPart = wbPart.AddNewPart(Of WorksheetPart)()
                    wsPart.Worksheet = s.ToOpenXml(m_Sheets)
                    sheetList.Append(New X.Sheet() With {.Id = wbPart.GetIdOfPart(wsPart), .SheetId = id, .Name = s.Name})
                    id += 1UI
                Next
                ' The fonts are known once every sheet has been written.
                Dim stylesPart As WorkbookStylesPart = wbPart.AddNewPart(Of WorkbookStylesPart)()
                stylesPart.Stylesheet = m_Sheets.Stylesheet()
            End Using
            Changed = False
        End Sub
    End Class

    Public Class Sheets
        Private ReadOnly m_Book As Workbook
        Friend ReadOnly Items As New List(Of Worksheet)
        ' Fonts in use, as (bold, size); index 0 is the default font.
        Friend ReadOnly Fonts As New List(Of Tuple(Of Boolean, Double)) From {Tuple.Create(False, 11.0)}

        Friend Sub New(ByVal book As Workbook)
            m_Book = book
            Items.Add(New Worksheet(book, "Sheet1"))
        End Sub

        ''' <summary>A sheet by its 1-based position or its name.</summary>
        Default Public ReadOnly Property Item(ByVal Index As Object) As Worksheet
            Get
                If TypeOf Index Is String Then
                    For Each s As Worksheet In Items
                        If String.Equals(s.Name, CStr(Index), StringComparison.OrdinalIgnoreCase) Then Return s
                    Next
                    Throw New ArgumentException("No sheet named " & CStr(Index))
                End If
                Dim i As Integer = CInt(Index)
                If i < 1 OrElse i > Items.Count Then Throw New ArgumentOutOfRangeException("Index")
                Return Items(i - 1)
            End Get
        End Property

        Friend Function FontIndex(ByVal bold As Boolean, ByVal size As Double) As Integer
            Dim key As Tuple(Of Boolean, Double) = Tuple.Create(bold, size)
            Dim i As Integer = Fonts.IndexOf(key)
            If i < 0 Then
                Fonts.Add(key)
                i = Fonts.Count - 1
            End If
            Return i
        End Function

        Friend Function Stylesheet() As X.Stylesheet
            Dim fontsEl As New X.Fonts()
            For Each f As Tuple(Of Boolean, Double) In Fonts
                Dim font As New X.Font()
                If f.Item1 Then font.Append(New X.Bold())
                font.Append(New X.FontSize() With {.Val = f.Item2})
                font.Append(New X.FontName() With {.Val = "Calibri"})
                fontsEl.Append(font)
            Next
            fontsEl.Count = CUInt(Fonts.Count)
            Dim fills As New X.Fills(New X.Fill(New X.PatternFill() With {.PatternType = X.PatternValues.None}),
                                     New X.Fill(New X.PatternFill() With {.PatternType = X.PatternValues.Gray125}))
            fills.Count = 2UI
            Dim borders As New X.Borders(New X.Border())
            borders.Count = 1UI
            Dim xfs As New X.CellFormats()
            For i As Integer = 0 To Fonts.Count - 1
                xfs.Append(New X.CellFormat() With {.FontId = CUInt(i), .FillId = 0UI, .BorderId = 0UI, .ApplyFont = (i > 0)})
            Next
            xfs.Count = CUInt(Fonts.Count)
            Return New X.Stylesheet(fontsEl, fills, borders, xfs)
        End Function
    End Class

    Public Class Worksheet
        Private ReadOnly m_Book As Workbook
        Friend ReadOnly Name As String
        Friend ReadOnly Values As New Dictionary(Of Long, Object)
        Friend ReadOnly BoldRows As New HashSet(Of Integer)
        Friend ReadOnly RowSizes As New Dictionary(Of Integer, Double)
        Friend AutoFitColumns As Boolean

        Friend Sub New(ByVal book As Workbook, ByVal name As String)
            m_Book = book
            Me.Name = name
        End Sub

        Friend Sub Touch()
            m_Book.Changed = True
        End Sub

        Friend Shared Function Key(ByVal row As Integer, ByVal col As Integer) As Long
            Return CLng(row) * 100000L + col
        End Function

        ''' <summary>All the sheet's cells; Cells(row, column) is one cell.</summary>
        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 0, 0, 0, 0)
            End Get
        End Property

        ''' <summary>Whole rows: Rows(5), or Rows("1:4") (Excel reads "4:1" the same way).</summary>
        Public ReadOnly Property Rows(ByVal RowIndex As Object) As Range
            Get
                If TypeOf RowIndex Is String AndAlso CStr(RowIndex).Contains(":") Then
                    Dim parts As String() = CStr(RowIndex).Split(":"c)
                    Dim a As Integer = CInt(parts(0)), b As Integer = CInt(parts(1))
                    Return New Range(Me, System.Math.Min(a, b), 0, System.Math.Max(a, b), 0)
                End If
                Dim r As Integer = CInt(RowIndex)
                Return New Range(Me, r, 0, r, 0)
            End Get
        End Property

        Friend Function ToOpenXml(ByVal sheets As Sheets) As X.Worksheet
            Dim byRow As New SortedDictionary(Of Integer, SortedDictionary(Of Integer, Object))
            Dim maxLen As New Dictionary(Of Integer, Integer)
            For Each kv As KeyValuePair(Of Long, Object) In Values
                Dim r As Integer = CInt(kv.Key \ 100000L), c As Integer = CInt(kv.Key Mod 100000L)
                If Not byRow.ContainsKey(r) Then byRow(r) = New SortedDictionary(Of Integer, Object)
                byRow(r)(c) = kv.Value
                Dim len As Integer = If(kv.Value Is Nothing, 0, Convert.ToString(kv.Value).Length)
                Dim old As Integer
                maxLen.TryGetValue(c, old)
                maxLen(c) = System.Math.Max(old, len)
            Next
            Dim data As New X.SheetData()
            For Each rowKv As KeyValuePair(Of Integer, SortedDictionary(Of Integer, Object)) In byRow
                Dim size As Double
                If Not RowSizes.TryGetValue(rowKv.Key, size) Then size = 11.0
                Dim style As Integer = sheets.FontIndex(BoldRows.Contains(rowKv.Key), size)
                Dim row As New X.Row() With {.RowIndex = CUInt(rowKv.Key)}
                For Each cellKv As KeyValuePair(Of Integer, Object) In rowKv.Value
                    row.Append(MakeCell(rowKv.Key, cellKv.Key, cellKv.Value, style))
                Next
                data.Append(row)
            Next
            Dim ws As New X.Worksheet()
            If AutoFitColumns AndAlso maxLen.Count > 0 Then
                Dim cols As New X.Columns()
                For Each c As Integer In New SortedSet(Of Integer)(maxLen.Keys)
                    cols.Append(New X.Column() With {.Min = CUInt(c), .Max = CUInt(c), .Width = System.Math.Min(100, maxLen(c) + 2), .CustomWidth = True})
                Next
                ws.Append(cols)
            End If
            ws.Append(data)
            Return ws
        End Function

        Private Shared Function ColumnName(ByVal col As Integer) As String
            Dim s As String = ""
            While col > 0
                Dim m As Integer = (col - 1) Mod 26
                s = ChrW(65 + m) & s
                col = (col - m - 1) \ 26
            End While
            Return s
        End Function

        Private Shared Function MakeCell(ByVal r As Integer, ByVal c As Integer, ByVal v As Object, ByVal style As Integer) As X.Cell
            Dim cell As New X.Cell() With {.CellReference = ColumnName(c) & r}
            If style > 0 Then cell.StyleIndex = CUInt(style)
            If v Is Nothing OrElse v Is DBNull.Value Then Return cell
            If TypeOf v Is Byte OrElse TypeOf v Is Short OrElse TypeOf v Is Integer OrElse TypeOf v Is Long OrElse
               TypeOf v Is Single OrElse TypeOf v Is Double OrElse TypeOf v Is Decimal Then
                cell.DataType = X.CellValues.Number
                cell.CellValue = New X.CellValue(Convert.ToDouble(v).ToString("R", Globalization.CultureInfo.InvariantCulture))
            ElseIf TypeOf v Is Boolean Then
                cell.DataType = X.CellValues.Boolean
                cell.CellValue = New X.CellValue(If(CBool(v), "1", "0"))
            Else
                Dim text As String = If(TypeOf v Is DateTime, DirectCast(v, DateTime).ToString("dd-MM-yyyy"), Convert.ToString(v))
                cell.DataType = X.CellValues.InlineString
                cell.InlineString = New X.InlineString(New X.Text(text) With {.Space = SpaceProcessingModeValues.Preserve})
            End If
            Return cell
        End Function
    End Class

    ''' <summary>
    ''' A block of cells: row1..row2 by col1..col2, where 0 means "all" (whole rows, whole columns
    ''' or the whole sheet). Indexing it as (row, column) gives one cell, counted from its corner.
    ''' </summary>
    Public Class Range
        Private ReadOnly m_Sheet As Worksheet
        Private ReadOnly m_Row1, m_Col1, m_Row2, m_Col2 As Integer

        Friend Sub New(ByVal sheet As Worksheet, ByVal row1 As Integer, ByVal col1 As Integer, ByVal row2 As Integer, ByVal col2 As Integer)
            m_Sheet = sheet
            m_Row1 = row1 : m_Col1 = col1 : m_Row2 = row2 : m_Col2 = col2
        End Sub

        Default Public ReadOnly Property Item(ByVal RowIndex As Object, Optional ByVal ColumnIndex As Object = Nothing) As Range
            Get
                Dim r As Integer = System.Math.Max(m_Row1, 1) + CInt(RowIndex) - 1
                Dim c As Integer = System.Math.Max(m_Col1, 1) + If(ColumnIndex Is Nothing, 1, CInt(ColumnIndex)) - 1
                If r < 1 OrElse c < 1 Then Throw New ArgumentOutOfRangeException("RowIndex")
                Return New Range(m_Sheet, r, c, r, c)
            End Get
        End Property

        Private ReadOnly Property IsCell As Boolean
            Get
                Return m_Row1 > 0 AndAlso m_Col1 > 0 AndAlso m_Row1 = m_Row2 AndAlso m_Col1 = m_Col2
            End Get
        End Property

        ''' <summary>The value of the block's first cell; setting it sets every cell of a bounded block.</summary>
        Public Property Value As Object
            Get
                Dim v As Object = Nothing
                m_Sheet.Values.TryGetValue(Worksheet.Key(System.Math.Max(m_Row1, 1), System.Math.Max(m_Col1, 1)), v)
                Return v
            End Get
            Set(ByVal v As Object)
                If m_Row1 = 0 OrElse m_Col1 = 0 Then Throw New NotSupportedException("Values are set on cells or bounded ranges only.")
                For r As Integer = m_Row1 To m_Row2
                    For c As Integer = m_Col1 To m_Col2
                        If v Is Nothing Then m_Sheet.Values.Remove(Worksheet.Key(r, c)) Else m_Sheet.Values(Worksheet.Key(r, c)) = v
                    Next
                Next
                m_Sheet.Touch()
            End Set
        End Property

        ''' <summary>Selecting changes nothing in the file.</summary>
        Public Function [Select]() As Object
            Return True
        End Function

        ''' <summary>Deletes the block's cells (the forms delete the whole sheet before filling it).</summary>
        Public Function Delete(Optional ByVal Shift As Object = Nothing) As Object
            Dim gone As New List(Of Long)
            For Each k As Long In m_Sheet.Values.Keys
                Dim r As Integer = CInt(k \ 100000L), c As Integer = CInt(k Mod 100000L)
                If (m_Row1 = 0 OrElse (r >= m_Row1 AndAlso r <= m_Row2)) AndAlso (m_Col1 = 0 OrElse (c >= m_Col1 AndAlso c <= m_Col2)) Then gone.Add(k)
            Next
            For Each k As Long In gone
                m_Sheet.Values.Remove(k)
            Next
            If m_Row1 = 0 AndAlso m_Col1 = 0 Then
                m_Sheet.BoldRows.Clear()
                m_Sheet.RowSizes.Clear()
            End If
            m_Sheet.Touch()
            Return True
        End Function

        Public ReadOnly Property Columns As Range
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property EntireColumn As Range
            Get
                Return New Range(m_Sheet, 0, m_Col1, 0, m_Col2)
            End Get
        End Property

        ''' <summary>Widens the columns to their longest text when the file is written.</summary>
        Public Function AutoFit() As Object
            m_Sheet.AutoFitColumns = True
            m_Sheet.Touch()
            Return True
        End Function

        ''' <summary>The font of the block's rows: bold and size are kept per row.</summary>
        Public ReadOnly Property Font As Font
            Get
                Return New Font(m_Sheet, m_Row1, m_Row2)
            End Get
        End Property
    End Class

    Public Class Font
        Private ReadOnly m_Sheet As Worksheet
        Private ReadOnly m_Row1, m_Row2 As Integer

        Friend Sub New(ByVal sheet As Worksheet, ByVal row1 As Integer, ByVal row2 As Integer)
            m_Sheet = sheet
            m_Row1 = row1
            m_Row2 = row2
        End Sub

        ''' <summary>"Bold" (or "Bold Italic"…) makes the rows bold; "Regular" undoes it.</summary>
        Public Property FontStyle As Object
            Get
                Return If(m_Sheet.BoldRows.Contains(m_Row1), "Bold", "Regular")
            End Get
            Set(ByVal value As Object)
                Dim bold As Boolean = Convert.ToString(value).IndexOf("bold", StringComparison.OrdinalIgnoreCase) >= 0
                For r As Integer = System.Math.Max(1, m_Row1) To m_Row2
                    If bold Then m_Sheet.BoldRows.Add(r) Else m_Sheet.BoldRows.Remove(r)
                Next
                m_Sheet.Touch()
            End Set
        End Property

        Public Property Size As Object
            Get
                Dim s As Double
                If Not m_Sheet.RowSizes.TryGetValue(m_Row1, s) Then s = 11.0
                Return s
            End Get
            Set(ByVal value As Object)
                For r As Integer = System.Math.Max(1, m_Row1) To m_Row2
                    m_Sheet.RowSizes(r) = Convert.ToDouble(value)
                Next
                m_Sheet.Touch()
            End Set
        End Property
    End Class

End Namespace
