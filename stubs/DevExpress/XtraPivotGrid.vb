' Stands in for DevExpress (DevExpress.XtraPivotGrid), which can't be had here. The pivot grid lays its
' fields out from the bound data: one line per combination of row-area values, one column per combination
' of column-area values and data field, each cell the summary (sum, min, ...) of the rows that fall in it.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.Data.PivotGrid

Namespace DevExpress.XtraPivotGrid

    ''' <summary>
    ''' Builds a pivot table from a DataTable, a DataView (copied with ToTable) or the first table
    ''' of a DataSet, and shows it in a read-only DataGridView. LayoutFields groups the rows by the
    ''' row-area and column-area fields, adds one grid column per column group and data field, and
    ''' keeps a PivotCell for each grid cell in m_Cells. The CellFormatting handler reads those
    ''' cells to format the text and to raise CustomCellDisplayText and CustomAppearance. Setting
    ''' DataSource or ShowRowGrandTotals, calling AddRange, Clear or Refresh lays the table out
    ''' again, and a flag stops a nested layout.
    ''' </summary>
    Public Enum PivotArea
        RowArea = 0
        ColumnArea = 1
        FilterArea = 2
        DataArea = 3
    End Enum

    Public Class PivotGridFieldAppearances
        Public ReadOnly Property Cell As New AppearanceObject
        Public ReadOnly Property Header As New AppearanceObject
        Public ReadOnly Property Value As New AppearanceObject
    End Class

    Public Class PivotGridFieldSortBySummaryInfo
        Public Property Field As PivotGridField
    End Class

    Public Class PivotGridField
        Inherits Component

        Public Sub New()
        End Sub

        Public Property Area As PivotArea = PivotArea.FilterArea
        Public Property AreaIndex As Integer
        Public Property FieldName As String = ""
        Public Property Caption As String = ""
        Public Property Name As String = ""
        Public Property Width As Integer = 100
        Public Property SummaryType As PivotSummaryType = PivotSummaryType.Sum
        Public ReadOnly Property CellFormat As New FormatInfo
        Public ReadOnly Property Appearance As New PivotGridFieldAppearances
        Public ReadOnly Property SortBySummaryInfo As New PivotGridFieldSortBySummaryInfo

        ''' <summary>Collapses the field's values (the stand-in always shows every value).</summary>
        Public Sub CollapseAll()
        End Sub

        Friend Function Title() As String
            Return If(Caption <> "", Caption, FieldName)
        End Function

        ''' <summary>The field's summary over the given rows.</summary>
        Friend Function Summary(rows As IEnumerable(Of DataRow)) As Object
            Dim values = rows.Select(Function(r) r(FieldName)).Where(Function(v) Not IsDBNull(v)).ToList()
            Select Case SummaryType
                Case PivotSummaryType.Count : Return values.Count
                Case PivotSummaryType.Min : Return If(values.Count = 0, Nothing, values.Min())
                Case PivotSummaryType.Max : Return If(values.Count = 0, Nothing, values.Max())
            End Select
            Dim total As Decimal = 0
            For Each v In values
                total += Convert.ToDecimal(v, Globalization.CultureInfo.CurrentCulture)
            Next
            If SummaryType = PivotSummaryType.Average Then Return If(values.Count = 0, Nothing, CObj(total / values.Count))
            If values.Count = 0 Then Return Nothing
            Return total
        End Function
    End Class

    Public Class PivotGridFieldCollection
        Inherits List(Of PivotGridField)
        Friend Owner As PivotGridControl

        ''' <summary>
        ''' In this stub only AddRange and Clear lay the table out again. The inherited Add, Insert
        ''' and Remove do not, and neither does changing a field's Area or other properties, so
        ''' Refresh is needed after those. The DevExpress grid updates itself after such changes.
        ''' </summary>
        Public Shadows Sub AddRange(fields As IEnumerable(Of PivotGridField))
            MyBase.AddRange(fields)
            Owner?.LayoutFields()
        End Sub

        Public Shadows Sub Clear()
            MyBase.Clear()
            Owner?.LayoutFields()
        End Sub

        Default Public Shadows ReadOnly Property Item(fieldName As String) As PivotGridField
            Get
                Return Me.FirstOrDefault(Function(f) String.Equals(f.FieldName, fieldName, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property
    End Class

    Public Class PivotGridOptionsView
        Friend Owner As PivotGridControl
        Private m_ShowRowGrandTotals As Boolean = True
        Public Property ShowRowGrandTotals As Boolean
            Get
                Return m_ShowRowGrandTotals
            End Get
            Set(value As Boolean)
                m_ShowRowGrandTotals = value
                Owner?.LayoutFields()
            End Set
        End Property
        ''' <summary>
        ''' Unlike ShowRowGrandTotals, setting this does not lay the table out again in this stub,
        ''' so the change shows only at the next layout. DevExpress applies either option at once.
        ''' </summary>
        Public Property ShowColumnGrandTotals As Boolean = True
    End Class

    Public Class PivotGridAppearances
        Public ReadOnly Property Cell As New AppearanceObject
        Public ReadOnly Property ColumnHeaderArea As New AppearanceObject
        Public ReadOnly Property CustomTotalCell As New AppearanceObject
        Public ReadOnly Property DataHeaderArea As New AppearanceObject
        Public ReadOnly Property FieldHeader As New AppearanceObject
        Public ReadOnly Property FieldValueGrandTotal As New AppearanceObject
        Public ReadOnly Property FieldValueTotal As New AppearanceObject
        Public ReadOnly Property FilterHeaderArea As New AppearanceObject
        Public ReadOnly Property GrandTotalCell As New AppearanceObject
        Public ReadOnly Property HeaderArea As New AppearanceObject
        Public ReadOnly Property HeaderGroupLine As New AppearanceObject
        Public ReadOnly Property RowHeaderArea As New AppearanceObject
    End Class

    ''' <summary>What one cell of the pivot table stands for.</summary>
    Friend Class PivotCell
        Public RowValues As Object()
        Public ColumnValues As Object()
        Public DataField As PivotGridField
        Public Value As Object
        Public IsGrandTotal As Boolean
    End Class

    Public Class PivotCellDisplayTextEventArgs
        Inherits EventArgs
        Friend Sub New(cell As PivotCell, text As String)
            Me.DataField = cell.DataField : Me.Value = cell.Value : Me.DisplayText = text
        End Sub
        Public ReadOnly Property DataField As PivotGridField
        Public ReadOnly Property Value As Object
        Public Property DisplayText As String
    End Class

    Public Class PivotCustomAppearanceEventArgs
        Inherits EventArgs
        Private ReadOnly m_Cell As PivotCell
        Private ReadOnly m_Owner As PivotGridControl
        Friend Sub New(owner As PivotGridControl, cell As PivotCell, appearance As AppearanceObject)
            m_Owner = owner : m_Cell = cell : Me.Appearance = appearance
        End Sub
        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property DataField As PivotGridField
            Get
                Return m_Cell.DataField
            End Get
        End Property
        Public ReadOnly Property Value As Object
            Get
                Return m_Cell.Value
            End Get
        End Property

        ''' <summary>The value of a row or column field for this cell; for a data field, the cell's summary of it.</summary>
        Public Function GetFieldValue(field As PivotGridField) As Object
            Dim i = m_Owner.RowFields.IndexOf(field)
            If i >= 0 AndAlso m_Cell.RowValues IsNot Nothing AndAlso i < m_Cell.RowValues.Length Then Return m_Cell.RowValues(i)
            i = m_Owner.ColumnFields.IndexOf(field)
            If i >= 0 AndAlso m_Cell.ColumnValues IsNot Nothing AndAlso i < m_Cell.ColumnValues.Length Then Return m_Cell.ColumnValues(i)
            If field Is m_Cell.DataField Then Return m_Cell.Value
            Return Nothing
        End Function
    End Class

    ''' <summary>The pivot table, shown in a read-only DataGridView.</summary>
    Public Class PivotGridControl
        Inherits UserControl
        Implements ISupportInitialize

        Private ReadOnly m_Grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
            .AllowUserToDeleteRows = False, .RowHeadersVisible = False, .Name = "PivotTable"}
        Private m_DataSource As Object
        Private m_Cells As New List(Of PivotCell())
        Private m_Layingout As Boolean

        Public Sub New()
            Fields.Owner = Me
            OptionsView.Owner = Me
            Controls.Add(m_Grid)
            AddHandler m_Grid.CellFormatting, AddressOf Grid_CellFormatting
            AddHandler m_Grid.Click, Sub(s, e) OnClick(e)
        End Sub

        Public ReadOnly Property Fields As New PivotGridFieldCollection
        Public ReadOnly Property OptionsView As New PivotGridOptionsView
        Public ReadOnly Property Appearance As New PivotGridAppearances

        Public Event CustomCellDisplayText As EventHandler(Of PivotCellDisplayTextEventArgs)
        Public Event CustomAppearance As EventHandler(Of PivotCustomAppearanceEventArgs)

        Public Property DataSource As Object
            Get
                Return m_DataSource
            End Get
            Set(value As Object)
                m_DataSource = value
                LayoutFields()
            End Set
        End Property

        Private ReadOnly Property Table As DataTable
            Get
                If TypeOf m_DataSource Is DataTable Then Return DirectCast(m_DataSource, DataTable)
                If TypeOf m_DataSource Is DataView Then Return DirectCast(m_DataSource, DataView).ToTable()
                If TypeOf m_DataSource Is DataSet AndAlso DirectCast(m_DataSource, DataSet).Tables.Count > 0 Then Return DirectCast(m_DataSource, DataSet).Tables(0)
                Return Nothing
            End Get
        End Property

        Private Function AreaFields(area As PivotArea) As List(Of PivotGridField)
            Dim t = Table
            Return Fields.Where(Function(f) f.Area = area AndAlso t IsNot Nothing AndAlso t.Columns.Contains(f.FieldName)).OrderBy(Function(f) f.AreaIndex).ToList()
        End Function

        Friend ReadOnly Property RowFields As List(Of PivotGridField)
            Get
                Return AreaFields(PivotArea.RowArea)
            End Get
        End Property

        Friend ReadOnly Property ColumnFields As List(Of PivotGridField)
            Get
                Return AreaFields(PivotArea.ColumnArea)
            End Get
        End Property

        Private Shared Function KeyOf(r As DataRow, fields As List(Of PivotGridField)) As String
            Return String.Join(ChrW(1), fields.Select(Function(f) Convert.ToString(r(f.FieldName))))
        End Function

        ''' <summary>Lays the table out again from the data and the fields.</summary>
        Friend Sub LayoutFields()
            If m_Layingout Then Exit Sub
            m_Layingout = True
            Try
                m_Grid.Rows.Clear()
                m_Grid.Columns.Clear()
                m_Cells.Clear()
                Dim t = Table
                If t Is Nothing Then Exit Sub
                Dim rFields = RowFields, cFields = ColumnFields, dFields = AreaFields(PivotArea.DataArea)
                Dim rows = t.Rows.Cast(Of DataRow)().ToList()

                ' Row groups in order: by the sort field's summary where one is given, else by value.
                Dim rowGroups = rows.GroupBy(Function(r) KeyOf(r, rFields)).ToList()
                Dim ordered As IOrderedEnumerable(Of IGrouping(Of String, DataRow)) = Nothing
                For i = 0 To rFields.Count - 1
                    Dim f = rFields(i)
                    Dim sortField = f.SortBySummaryInfo.Field
                    Dim keySel As Func(Of IGrouping(Of String, DataRow), Object)
                    If sortField IsNot Nothing AndAlso t.Columns.Contains(sortField.FieldName) Then
                        Dim rf = rFields.Take(i + 1).ToList()
                        keySel = Function(g) sortField.Summary(rows.Where(Function(r) KeyOf(r, rf) = KeyOf(g.First(), rf)))
                    Else
                        keySel = Function(g) g.First()(f.FieldName)
                    End If
                    ordered = If(ordered Is Nothing, rowGroups.OrderBy(keySel, Comparer(Of Object).Default), ordered.ThenBy(keySel, Comparer(Of Object).Default))
                Next
                Dim rowList = If(ordered Is Nothing, rowGroups, ordered.ToList())
                Dim colGroups = rows.GroupBy(Function(r) KeyOf(r, cFields)).OrderBy(Function(g) g.Key).ToList()

                For Each f In rFields
                    m_Grid.Columns.Add("r" & m_Grid.Columns.Count, f.Title())
                Next
                Dim colSpecs As New List(Of Tuple(Of String, PivotGridField, Boolean))
                For Each cg In colGroups
                    For Each df In dFields
                        Dim head = String.Join(" / ", cFields.Select(Function(f) Convert.ToString(cg.First()(f.FieldName))))
                        If dFields.Count > 1 OrElse head = "" Then head = If(head = "", df.Title(), head & " - " & df.Title())
                        colSpecs.Add(Tuple.Create(cg.Key, df, False))
                        Dim c = m_Grid.Columns(m_Grid.Columns.Add("c" & m_Grid.Columns.Count, head))
                        c.Width = df.Width
                        c.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Next
                Next
                If OptionsView.ShowColumnGrandTotals AndAlso cFields.Count > 0 Then
                    For Each df In dFields
                        colSpecs.Add(Tuple.Create("", df, True))
                        Dim c = m_Grid.Columns(m_Grid.Columns.Add("c" & m_Grid.Columns.Count, "Grand Total" & If(dFields.Count > 1, " - " & df.Title(), "")))
                        c.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Next
                End If

                If m_Grid.Columns.Count = 0 Then Exit Sub
                Dim addLine = Sub(rowValues As Object(), lineRows As List(Of DataRow), grand As Boolean)
                                  Dim cells(m_Grid.Columns.Count - 1) As PivotCell
                                  Dim values(m_Grid.Columns.Count - 1) As Object
                                  For i = 0 To rFields.Count - 1
                                      values(i) = If(grand, If(i = 0, "Grand Total", ""), rowValues(i))
                                  Next
                                  For j = 0 To colSpecs.Count - 1
                                      Dim spec = colSpecs(j)
                                      Dim inCell = If(spec.Item3, lineRows, lineRows.Where(Function(r) KeyOf(r, cFields) = spec.Item1).ToList())
                                      Dim cell As New PivotCell With {.RowValues = rowValues, .DataField = spec.Item2, .IsGrandTotal = grand OrElse spec.Item3,
                                          .ColumnValues = If(spec.Item3 OrElse inCell.Count = 0, Nothing, cFields.Select(Function(f) inCell(0)(f.FieldName)).ToArray()),
                                          .Value = If(inCell.Count = 0, Nothing, spec.Item2.Summary(inCell))}
                                      cells(rFields.Count + j) = cell
                                      values(rFields.Count + j) = cell.Value
                                  Next
                                  m_Grid.Rows.Add(values)
                                  m_Cells.Add(cells)
                              End Sub
                For Each g In rowList
                    addLine(rFields.Select(Function(f) g.First()(f.FieldName)).ToArray(), g.ToList(), False)
                Next
                If OptionsView.ShowRowGrandTotals Then addLine(New Object(rFields.Count - 1) {}, rows, True)
            Finally
                m_Layingout = False
            End Try
        End Sub

        Private Sub Grid_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)
            If e.RowIndex < 0 OrElse e.RowIndex >= m_Cells.Count Then Exit Sub
            Dim cell = m_Cells(e.RowIndex)(e.ColumnIndex)
            If cell Is Nothing Then Exit Sub
            Dim text = cell.DataField.CellFormat.Format(cell.Value)
            Dim te As New PivotCellDisplayTextEventArgs(cell, text)
            RaiseEvent CustomCellDisplayText(Me, te)
            Dim ap As New AppearanceObject
            Dim baseAp = If(cell.IsGrandTotal, Appearance.GrandTotalCell, Appearance.Cell)
            baseAp.ApplyTo(e.CellStyle)
            cell.DataField.Appearance.Cell.ApplyTo(e.CellStyle)
            RaiseEvent CustomAppearance(Me, New PivotCustomAppearanceEventArgs(Me, cell, ap))
            ap.ApplyTo(e.CellStyle)
            e.Value = If(te.DisplayText, "")
            e.FormattingApplied = True
        End Sub

        ''' <summary>Sizes the columns to their contents.</summary>
        Public Sub BestFit()
            m_Grid.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
        End Sub

        Public Overrides Sub Refresh()
            LayoutFields()
            MyBase.Refresh()
        End Sub

        ''' <summary>Shows the pivot table as text in a preview window.</summary>
        Public Sub ShowRibbonPrintPreview()
            Dim rows As New List(Of String())
            rows.Add(m_Grid.Columns.Cast(Of DataGridViewColumn)().Select(Function(c) c.HeaderText).ToArray())
            For Each r As DataGridViewRow In m_Grid.Rows
                rows.Add(r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) Convert.ToString(c.FormattedValue)).ToArray())
            Next
            DevExpress.XtraPrinting.GridExporter.ShowLines(DevExpress.XtraPrinting.GridExporter.PlainLines(New List(Of String), rows, New List(Of String)), New DevExpress.XtraPrinting.PrintingSystemBase())
        End Sub

        ''' <summary>
        ''' BeginInit and EndInit do nothing in this stub, so each change made between them lays the
        ''' table out at once. DevExpress defers its updates until EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
