' Stands in for the Crystal Reports engine (CrystalDecisions.CrystalReports.Engine). The real engine
' and its .rpt layouts can't be had, so this ReportDocument reads the plain layout file the program
' ships under Reports\ (see ReportLayout below), keeps the data and parameters the forms give it, and
' renders them plainly (title, parameters, the rows of the data source and of the subreports) to
' the viewer, the printer and a PDF file.
Imports System.Drawing.Printing
Imports System.IO
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    ''' <summary>A report loaded from a layout file, with its data, parameters and subreports.</summary>
    Public Class ReportDocument
        Implements IDisposable

        Private m_Layout As ReportLayout
        Private m_FileName As String = ""
        Private ReadOnly m_Tables As New List(Of DataTable)
        Private ReadOnly m_Parameters As New List(Of KeyValuePair(Of String, Object))
        Private ReadOnly m_Subreports As New Subreports(Me)
        Private m_Formula As String = ""
        Private m_ExportOptions As New ExportOptions()
        Private ReadOnly m_SubreportName As String

        Public Sub New()
        End Sub

        Friend Sub New(ByVal subreportName As String, ByVal layout As ReportLayout)
            m_SubreportName = subreportName
            m_Layout = layout
        End Sub

        ''' <summary>Reads the layout file; the path may use backslashes and any letter case.</summary>
        Public Sub Load(ByVal filename As String)
            Dim path As String = FilePaths.Resolve(filename)
            If Not File.Exists(path) Then Throw New FileNotFoundException("Load report failed: " & filename, filename)
            m_Layout = ReportLayout.Read(path)
            m_FileName = path
        End Sub

        ''' <summary>The data the report lists: a DataTable, a DataSet (all its tables) or a DataView.</summary>
        Public Sub SetDataSource(ByVal dataSource As Object)
            m_Tables.Clear()
            If TypeOf dataSource Is DataSet Then
                For Each t As DataTable In DirectCast(dataSource, DataSet).Tables
                    m_Tables.Add(t)
                Next
            ElseIf TypeOf dataSource Is DataTable Then
                m_Tables.Add(DirectCast(dataSource, DataTable))
            ElseIf TypeOf dataSource Is DataView Then
                m_Tables.Add(DirectCast(dataSource, DataView).ToTable())
            ElseIf dataSource Is Nothing Then
                Throw New ArgumentNullException("dataSource")
            Else
                Throw New ArgumentException("Unsupported data source: " & dataSource.GetType().FullName)
            End If
        End Sub

        ''' <summary>Sets a parameter shown in the report's heading; a second value for a name replaces the first.</summary>
        Public Sub SetParameterValue(ByVal name As String, ByVal val As Object)
            For i As Integer = 0 To m_Parameters.Count - 1
                If String.Equals(m_Parameters(i).Key, name, StringComparison.OrdinalIgnoreCase) Then
                    m_Parameters(i) = New KeyValuePair(Of String, Object)(name, val)
                    Return
                End If
            Next
            m_Parameters.Add(New KeyValuePair(Of String, Object)(name, val))
        End Sub

        ''' <summary>The report's subreports, by position or name.</summary>
        Public ReadOnly Property Subreports As Subreports
            Get
                Return m_Subreports
            End Get
        End Property

        ''' <summary>Crystal record selection ("{TABLE;1.FIELD}&gt;0 AND ..."); rows that fail it are left out.</summary>
        Public Property RecordSelectionFormula As String
            Get
                Return m_Formula
            End Get
            Set(ByVal value As String)
                m_Formula = If(value, "")
            End Set
        End Property

        ''' <summary>Where and how Export writes the report.</summary>
        Public ReadOnly Property ExportOptions As ExportOptions
            Get
                Return m_ExportOptions
            End Get
        End Property

        ''' <summary>Prints the report on the default printer.</summary>
        Public Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
            Dim pages As List(Of List(Of ReportLine)) = ReportText.Paginate(Render(), ReportText.LinesPerPage)
            Dim first As Integer = Math.Max(1, startPageN) - 1
            Dim last As Integer = Math.Min(pages.Count, If(endPageN <= 0, pages.Count, endPageN)) - 1
            Using pd As New PrintDocument()
                pd.DocumentName = Title
                pd.PrinterSettings.Copies = CShort(Math.Max(1, nCopies))
                pd.PrinterSettings.Collate = collated
                Dim current As Integer = first
                AddHandler pd.BeginPrint, Sub(s, e) current = first
                AddHandler pd.PrintPage,
                    Sub(s, e)
                        If current <= last Then ReportText.DrawPage(e.Graphics, e.MarginBounds, pages(current))
                        current += 1
                        e.HasMorePages = current <= last
                    End Sub
                pd.Print()
            End Using
        End Sub

        ''' <summary>Writes the report where ExportOptions say (a PDF file on disk).</summary>
        Public Sub Export()
            If m_ExportOptions.ExportDestinationType <> ExportDestinationType.DiskFile Then
                Throw New NotSupportedException("Only export to a disk file is supported.")
            End If
            If m_ExportOptions.ExportFormatType <> ExportFormatType.PortableDocFormat Then
                Throw New NotSupportedException("Only export to PDF is supported.")
            End If
            Dim disk As DiskFileDestinationOptions = TryCast(m_ExportOptions.DestinationOptions, DiskFileDestinationOptions)
            If disk Is Nothing OrElse String.IsNullOrEmpty(disk.DiskFileName) Then Throw New InvalidOperationException("No export file name is set.")
            PdfWriter.Write(FilePaths.Resolve(disk.DiskFileName), Render(), Title)
        End Sub

        ''' <summary>Releases the report's data.</summary>
        Public Sub Close()
            m_Tables.Clear()
            m_Parameters.Clear()
            m_Subreports.Clear()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        Friend ReadOnly Property Title As String
            Get
                If m_Layout IsNot Nothing AndAlso m_Layout.Title.Length > 0 Then Return m_Layout.Title
                If m_SubreportName IsNot Nothing Then Return m_SubreportName
                Return Path.GetFileNameWithoutExtension(m_FileName)
            End Get
        End Property

        Friend ReadOnly Property Layout As ReportLayout
            Get
                Return m_Layout
            End Get
        End Property

        ''' <summary>The report as lines of text: title, parameters, each table, then each subreport.</summary>
        Friend Function Render() As List(Of ReportLine)
            If m_Layout Is Nothing AndAlso m_SubreportName Is Nothing Then Throw New InvalidOperationException("No report is loaded.")
            Dim lines As New List(Of ReportLine)
            lines.Add(New ReportLine(Title, ReportLineKind.Title))
            For Each p As KeyValuePair(Of String, Object) In m_Parameters
                If m_Layout Is Nothing OrElse m_Layout.ShowsParameter(p.Key) Then
                    lines.Add(New ReportLine(p.Key & ": " & ReportText.FormatValue(p.Value), ReportLineKind.Parameter))
                End If
            Next
            For Each t As DataTable In m_Tables
                lines.Add(New ReportLine("", ReportLineKind.Text))
                If m_Tables.Count > 1 Then lines.Add(New ReportLine(t.TableName, ReportLineKind.Heading))
                lines.AddRange(ReportText.TableLines(Selected(t), If(m_Layout IsNot Nothing, m_Layout.Fields, Nothing)))
            Next
            For Each s As ReportDocument In m_Subreports.Items
                lines.Add(New ReportLine("", ReportLineKind.Text))
                Dim subLines As List(Of ReportLine) = s.Render()
                subLines(0) = New ReportLine(subLines(0).Text, ReportLineKind.Heading)
                lines.AddRange(subLines)
            Next
            Return lines
        End Function

        ''' <summary>The rows of a table that pass RecordSelectionFormula.</summary>
        Private Function Selected(ByVal t As DataTable) As DataTable
            If m_Formula.Trim().Length = 0 Then Return t
            Dim filter As String = System.Text.RegularExpressions.Regex.Replace(m_Formula, "\{[^}]*?\.([^}.]+)\}", "[$1]")
            Dim view As New DataView(t)
            view.RowFilter = filter
            Return view.ToTable()
        End Function
    End Class

    ''' <summary>The subreports of a report. Subreports named by the layout come first; any other position asked for is added.</summary>
    Public Class Subreports
        Private ReadOnly m_Owner As ReportDocument
        Private ReadOnly m_Items As New List(Of ReportDocument)

        Friend Sub New(ByVal owner As ReportDocument)
            m_Owner = owner
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As ReportDocument
            Get
                If index < 0 Then Throw New ArgumentOutOfRangeException("index")
                While m_Items.Count <= index
                    Dim n As Integer = m_Items.Count
                    Dim name As String = "Subreport " & (n + 1)
                    If m_Owner.Layout IsNot Nothing AndAlso n < m_Owner.Layout.Subreports.Count Then name = m_Owner.Layout.Subreports(n)
                    m_Items.Add(New ReportDocument(name, Nothing))
                End While
                Return m_Items(index)
            End Get
        End Property

        Friend ReadOnly Property Items As List(Of ReportDocument)
            Get
                Return m_Items
            End Get
        End Property

        Friend Sub Clear()
            m_Items.Clear()
        End Sub
    End Class

    ''' <summary>The tables of a report (declared by one form, not used further).</summary>
    Public Class Tables
    End Class

    ''' <summary>
    ''' A plain report layout as shipped under Reports\: lines "Key: value" ('#' starts a comment).
    ''' Title: the heading. Fields: the data columns shown, in order, each "Column" or "Column=Caption";
    ''' "*" shows every column in the data's order. Parameters: the parameters printed under the
    ''' title ("*" all). Subreports: the titles of the subreports, in order, separated by "|".
    ''' </summary>
    Friend Class ReportLayout
        Public Title As String = ""
        Public Fields As List(Of KeyValuePair(Of String, String))
        Public ParameterNames As List(Of String)
        Public ReadOnly Subreports As New List(Of String)

        Public Shared Function Read(ByVal path As String) As ReportLayout
            Dim l As New ReportLayout()
            For Each raw As String In File.ReadAllLines(path)
                Dim line As String = raw.Trim()
                If line.Length = 0 OrElse line.StartsWith("#") Then Continue For
                Dim colon As Integer = line.IndexOf(":"c)
                If colon <= 0 Then Throw New InvalidDataException("Bad layout line in " & path & ": " & raw)
                Dim key As String = line.Substring(0, colon).Trim().ToLowerInvariant()
                Dim value As String = line.Substring(colon + 1).Trim()
                Select Case key
                    Case "title"
                        l.Title = value
                    Case "fields"
                        If value <> "*" Then
                            l.Fields = New List(Of KeyValuePair(Of String, String))
                            For Each f As String In value.Split(","c)
                                Dim eq As Integer = f.IndexOf("="c)
                                If eq > 0 Then
                                    l.Fields.Add(New KeyValuePair(Of String, String)(f.Substring(0, eq).Trim(), f.Substring(eq + 1).Trim()))
                                ElseIf f.Trim().Length > 0 Then
                                    l.Fields.Add(New KeyValuePair(Of String, String)(f.Trim(), f.Trim()))
                                End If
                            Next
                        End If
                    Case "parameters"
                        If value <> "*" Then
                            l.ParameterNames = New List(Of String)
                            For Each p As String In value.Split(","c)
                                If p.Trim().Length > 0 Then l.ParameterNames.Add(p.Trim())
                            Next
                        End If
                    Case "subreports"
                        For Each s As String In value.Split("|"c)
                            If s.Trim().Length > 0 Then l.Subreports.Add(s.Trim())
                        Next
                    Case Else
                        Throw New InvalidDataException("Unknown layout key in " & path & ": " & key)
                End Select
            Next
            Return l
        End Function

        Public Function ShowsParameter(ByVal name As String) As Boolean
            If ParameterNames Is Nothing Then Return True
            For Each p As String In ParameterNames
                If String.Equals(p, name, StringComparison.OrdinalIgnoreCase) Then Return True
            Next
            Return False
        End Function
    End Class

    ''' <summary>Turns the program's Windows paths (backslashes, any letter case) into paths of this system.</summary>
    Friend Module FilePaths
        Public Function Resolve(ByVal path As String) As String
            If path Is Nothing Then Return ""
            If IO.Path.DirectorySeparatorChar = "\"c Then Return path
            Dim p As String = path.Replace("\"c, "/"c)
            While p.Contains("//")
                p = p.Replace("//", "/")
            End While
            If File.Exists(p) OrElse Directory.Exists(p) Then Return p
            ' Find each part of the path again, ignoring letter case.
            Dim current As String = If(p.StartsWith("/"), "/", ".")
            For Each part As String In p.Split("/"c)
                If part.Length = 0 Then Continue For
                Dim candidate As String = IO.Path.Combine(current, part)
                If Not (File.Exists(candidate) OrElse Directory.Exists(candidate)) AndAlso Directory.Exists(current) Then
                    For Each entry As String In Directory.GetFileSystemEntries(current)
                        If String.Equals(IO.Path.GetFileName(entry), part, StringComparison.OrdinalIgnoreCase) Then
                            candidate = entry
                            Exit For
                        End If
                    Next
                End If
                current = candidate
            Next
            If Not p.StartsWith("/") AndAlso current.StartsWith("./") Then current = current.Substring(2)
            Return current
        End Function
    End Module

End Namespace
