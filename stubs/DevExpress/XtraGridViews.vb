' Stands in for DevExpress (DevExpress.XtraGrid views: BaseView, ColumnView, GridView, CardView, LayoutView),
' which can't be had here. A view works on a DataView of the grid's DataSource; a row handle is the index
' of a row in that DataView (grouping sorts by the group columns, the group summaries go in the footer). The
' grid shows the rows in virtual mode; the new-item row is a detached row added to the table once it is
' given a value and left, or Enter or Down is pressed in it, or the focus leaves the grid.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.Data
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraGrid.Views.Base

    ''' <summary>A view of a GridControl.</summary>
    Public Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Private m_GridControl As GridControl
        Public Property Name As String = ""
        Public Property Tag As Object

        Public Event KeyDown As KeyEventHandler
        Public Event KeyPress As KeyPressEventHandler
        Public Event Click As EventHandler
        Public Event DoubleClick As EventHandler

        Public Property GridControl As GridControl
            Get
                Return m_GridControl
            End Get
            Set(value As GridControl)
                m_GridControl = value
            End Set
        End Property

        Friend ReadOnly Property IsMainView As Boolean
            Get
                Return m_GridControl IsNot Nothing AndAlso m_GridControl.MainView Is Me
            End Get
        End Property

        Friend Sub RaiseKeyDown(e As KeyEventArgs)
            RaiseEvent KeyDown(Me, e)
        End Sub

        Friend Sub RaiseKeyPress(e As KeyPressEventArgs)
            RaiseEvent KeyPress(Me, e)
        End Sub

        Friend Sub RaiseClick(e As EventArgs)
            RaiseEvent Click(Me, e)
        End Sub

        Friend Sub RaiseDoubleClick(e As EventArgs)
            RaiseEvent DoubleClick(Me, e)
        End Sub

        ''' <summary>Binds the view to its grid's data (called by the grid when it is the main view).</summary>
        Friend Overridable Sub Bind()
        End Sub

        ''' <summary>
        ''' Both bodies are empty in this stub, so nothing is held back between BeginInit and
        ''' EndInit; DevExpress's view suspends its updates after BeginInit and applies them at
        ''' EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A view with columns over rows of data: what GridView, CardView and LayoutView share.</summary>
    Public Class ColumnView
        Inherits BaseView

        Private m_Data As DataView
        Private m_Criteria As DevExpress.Data.Filtering.CriteriaOperator
        Private m_FindText As String = ""
        Private m_SortField As String = ""
        Private m_SortDesc As Boolean
        Private m_LayoutDirty As Boolean = True
        Private m_DataDirty As Boolean = True
        Private m_Building As Boolean
        Private m_FocusedHandle As Integer = GridControl.InvalidRowHandle
        Private m_FocusedColumn As GridColumn
        Private m_ActiveEditor As DevExpress.XtraEditors.BaseEdit
        Private m_PendingValue As Object
        Private m_HasPending As Boolean
        Private m_Editing As Boolean
        Private m_Validating As Boolean
        Private ReadOnly m_HookedEditors As New List(Of Control)
        Private m_EditStartText As String
        Private m_ShowNewRow As Boolean
        Private m_NewRow As DataRow
        Private m_NewRowDirty As Boolean
        Private m_SelectorColumn As GridColumn

        Public Sub New()
            Columns = New GridColumnCollection(Me)
            GroupSummary.View = Me
            OptionsBehavior.View = Me
        End Sub

        Public ReadOnly Property Columns As GridColumnCollection
        Public ReadOnly Property GroupSummary As New GridGroupSummaryItemCollection
        Public ReadOnly Property OptionsBehavior As New ColumnViewOptionsBehavior
        Public ReadOnly Property OptionsPrint As New ViewPrintOptions

        Public Event FocusedRowChanged As EventHandler(Of FocusedRowChangedEventArgs)
        Public Event FocusedColumnChanged As EventHandler(Of FocusedColumnChangedEventArgs)
        Public Event CustomColumnDisplayText As EventHandler(Of CustomColumnDisplayTextEventArgs)
        Public Event ValidatingEditor As EventHandler(Of BaseContainerValidateEditorEventArgs)
        Public Event ShownEditor As EventHandler
        Public Event CustomUnboundColumnData As EventHandler(Of CustomColumnDataEventArgs)
        Public Event CustomFilterDisplayText As EventHandler(Of ConvertEditValueEventArgs)
        Public Event PrintInitialize As EventHandler(Of PrintInitializeEventArgs)

        Friend ReadOnly Property Grid As GridInnerView
            Get
                If Not IsMainView Then Return Nothing
                Return GridControl.InnerGrid
            End Get
        End Property

        Friend ReadOnly Property Table As DataTable
            Get
                Return m_Data?.Table
            End Get
        End Property

#Region "binding and layout"

        Friend Overrides Sub Bind()
            Dim dv As DataView = ResolveSource(GridControl?.DataSource)
            If m_Data IsNot Nothing Then RemoveHandler m_Data.ListChanged, AddressOf Data_ListChanged
            m_NewRow = Nothing
            m_NewRowDirty = False
            If dv Is Nothing Then
                m_Data = Nothing
            Else
                m_Data = New DataView(dv.Table, dv.RowFilter, dv.Sort, dv.RowStateFilter)
                AddHandler m_Data.ListChanged, AddressOf Data_ListChanged
                m_SortField = ""
                If Columns.Count = 0 Then PopulateColumns()
            End If
            Dim oldHandle = m_FocusedHandle
            m_FocusedHandle = If(m_Data IsNot Nothing AndAlso m_Data.Count > 0, 0, GridControl.InvalidRowHandle)
            m_LayoutDirty = True
            m_DataDirty = True
            EnsureLayout()
            ' New data moves the focus to its first row (or to none), as the grid reports.
            If m_FocusedHandle <> oldHandle Then RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(oldHandle, m_FocusedHandle))
        End Sub

        Private Shared Function ResolveSource(src As Object) As DataView
            If TypeOf src Is DataView Then Return DirectCast(src, DataView)
            If TypeOf src Is DataTable Then Return DirectCast(src, DataTable).DefaultView
            If TypeOf src Is DataSet AndAlso DirectCast(src, DataSet).Tables.Count > 0 Then Return DirectCast(src, DataSet).Tables(0).DefaultView
            If TypeOf src Is BindingSource Then
                Dim bs = DirectCast(src, BindingSource)
                If TypeOf bs.List Is DataView Then Return DirectCast(bs.List, DataView)
            End If
            Return Nothing
        End Function

        ''' <summary>Makes one column per field of the data, as the grid does for a view without columns.</summary>
        Friend Sub PopulateColumns()
            If Table Is Nothing Then Exit Sub
            Dim i As Integer = 0
            For Each dc As DataColumn In Table.Columns
                Dim c As New GridColumn()
                c.FieldName = dc.ColumnName
                c.Name = "col" & dc.ColumnName
                c.Caption = If(String.IsNullOrEmpty(dc.Caption), dc.ColumnName, dc.Caption)
                c.VisibleIndex = i
                i += 1
                Columns.Add(c)
            Next
        End Sub

        ''' <summary>Something that changes what the grid shows was set: lay the grid out again soon.</summary>
        Friend Sub LayoutChanged()
            m_LayoutDirty = True
            m_DataDirty = True
            If IsMainView AndAlso Not m_Building Then GridControl.ScheduleLayout()
        End Sub

        Friend Sub ColumnWidthChanged(c As GridColumn)
            Dim g = Grid
            If g Is Nothing OrElse m_LayoutDirty Then Exit Sub
            For Each gc As DataGridViewColumn In g.Columns
                If gc.Tag Is c Then gc.Width = Math.Max(c.Width, 5)
            Next
        End Sub

        Friend Function GroupColumns() As List(Of GridColumn)
            Return Columns.Where(Function(c) c.GroupIndex >= 0).OrderBy(Function(c) c.GroupIndex).ToList()
        End Function

        ''' <summary>The columns the grid shows: the group columns first (the rows are sorted by them), then the visible ones.</summary>
        Friend Function DisplayColumns() As List(Of GridColumn)
            Dim cols = GroupColumns()
            cols.AddRange(Columns.Where(Function(c) c.Visible AndAlso c.GroupIndex < 0).OrderBy(Function(c) c.VisibleIndex))
            Return cols
        End Function

        Public ReadOnly Property VisibleColumns As IList(Of GridColumn)
            Get
                Return Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex).ToList()
            End Get
        End Property

        Private Function HasField(field As String) As Boolean
            Return Table IsNot Nothing AndAlso Not String.IsNullOrEmpty(field) AndAlso Table.Columns.Contains(field)
        End Function

        ''' <summary>Puts the sort (group columns first) and the filter (criteria and find text) on the data.</summary>
        Friend Sub EnsureData()
            If m_Data Is Nothing OrElse Not m_DataDirty Then Exit Sub
            m_DataDirty = False
            Dim parts As New List(Of String)
            For Each c In GroupColumns()
                If HasField(c.FieldName) Then parts.Add("[" & c.FieldName & "] ASC")
            Next
            If m_SortField <> "" AndAlso HasField(m_SortField) Then parts.Add("[" & m_SortField & "]" & If(m_SortDesc, " DESC", " ASC"))
            Dim sort = String.Join(", ", parts)
            If sort <> "" AndAlso m_Data.Sort <> sort Then m_Data.Sort = sort

            Dim filters As New List(Of String)
            If m_Criteria IsNot Nothing AndAlso m_Criteria.ToString() <> "" Then filters.Add("(" & m_Criteria.ToString() & ")")
            If m_FindText <> "" Then
                Dim pat = LikeEscape(m_FindText)
                Dim ors As New List(Of String)
                For Each c In Columns.Where(Function(x) x.Visible)
                    If HasField(c.FieldName) Then ors.Add("CONVERT([" & c.FieldName & "], 'System.String') LIKE '%" & pat & "%'")
                Next
                If ors.Count > 0 Then filters.Add("(" & String.Join(" OR ", ors) & ")")
            End If
            Dim filter = String.Join(" AND ", filters)
            If m_Data.RowFilter <> filter Then m_Data.RowFilter = filter
        End Sub

        Private Shared Function LikeEscape(s As String) As String
            Dim sb As New System.Text.StringBuilder()
            For Each ch As Char In s
                Select Case ch
                    Case "["c, "]"c, "*"c, "%"c : sb.Append("[").Append(ch).Append("]")
                    Case "'"c : sb.Append("''")
                    Case Else : sb.Append(ch)
                End Select
            Next
            Return sb.ToString()
        End Function

        ''' <summary>Lays the inner grid out from the columns and options, if anything changed since the last time.</summary>
        Friend Sub EnsureLayout()
            EnsureData()
            Dim g = Grid
            ' While an edit is checked the grid is laid out afterwards (ValidateEdit), not under its editor.
            If g Is Nothing OrElse Not m_LayoutDirty OrElse m_Validating Then Exit Sub
            m_LayoutDirty = False
            m_Building = True
            Try
                Dim keepRow = m_FocusedHandle
                Dim keepCol = m_FocusedColumn
                If g.IsCurrentCellInEditMode Then g.EndEdit()
                g.RowCount = 0
                g.Columns.Clear()
                Dim editable = OptionsBehavior.Editable AndAlso Not OptionsBehavior.ReadOnly
                Dim selField = SelectorField()
                m_SelectorColumn = Nothing
                If selField <> "" AndAlso HasField(selField) Then
                    ' The check-box column that ticks rows writes its value into the selector field.
                    m_SelectorColumn = New GridColumn With {.FieldName = selField, .Name = selField}
                    Dim sc As New DataGridViewCheckBoxColumn With {.Tag = m_SelectorColumn, .Name = "dxSelector", .HeaderText = "", .Width = 30, .ReadOnly = True,
                        .SortMode = DataGridViewColumnSortMode.NotSortable}
                    g.Columns.Add(sc)
                End If
                For Each c In DisplayColumns()
                    Dim gc As New DataGridViewColumn(New MaskBoxCell())
                    gc.Tag = c
                    gc.Name = "dx" & Columns.IndexOf(c).ToString()
                    gc.HeaderText = c.GetCaption()
                    gc.Width = Math.Max(c.Width, 5)
                    If HasField(c.FieldName) Then gc.ValueType = Table.Columns(c.FieldName).DataType
                    gc.ReadOnly = Not editable OrElse Not c.OptionsColumn.AllowEdit OrElse c.OptionsColumn.ReadOnly OrElse Not HasField(c.FieldName)
                    gc.SortMode = If(c.OptionsColumn.AllowSort = DefaultBoolean.False OrElse Not AllowSorting(), DataGridViewColumnSortMode.NotSortable, DataGridViewColumnSortMode.Programmatic)
                    Dim ha = c.AppearanceHeader.TextOptions.ToContentAlignment()
                    If ha <> DataGridViewContentAlignment.NotSet Then gc.HeaderCell.Style.Alignment = ha
                    c.AppearanceCell.ApplyTo(gc.DefaultCellStyle)
                    g.Columns.Add(gc)
                Next
                g.ReadOnly = Not editable
                m_ShowNewRow = editable AndAlso AllowNewItemRow() AndAlso OptionsBehavior.AllowAddRows <> DefaultBoolean.False AndAlso Table IsNot Nothing
                g.AutoSizeColumnsMode = If(ColumnAutoWidth(), DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
                ApplyViewAppearance(g)
                SyncRowCount()
                If m_SortField <> "" Then
                    For Each gc As DataGridViewColumn In g.Columns
                        If gc.SortMode = DataGridViewColumnSortMode.Programmatic AndAlso DirectCast(gc.Tag, GridColumn).FieldName = m_SortField Then
                            gc.HeaderCell.SortGlyphDirection = If(m_SortDesc, SortOrder.Descending, SortOrder.Ascending)
                        End If
                    Next
                End If
                MoveTo(keepRow, keepCol)
            Finally
                m_Building = False
            End Try
            GridControl.SetFooter(FooterText())
        End Sub

        ''' <summary>Index of the new-item row in the grid (after the data rows), or -1 when there is none.</summary>
        Friend ReadOnly Property NewItemIndex As Integer
            Get
                If Not m_ShowNewRow OrElse m_Data Is Nothing Then Return -1
                Return m_Data.Count
            End Get
        End Property

        Private Sub SyncRowCount()
            Dim g = Grid
            If g Is Nothing Then Exit Sub
            Dim n = If(m_Data Is Nothing OrElse g.Columns.Count = 0, 0, m_Data.Count + If(m_ShowNewRow, 1, 0))
            If g.RowCount <> n Then
                Dim was = m_Building
                m_Building = True
                Try
                    g.RowCount = n
                Finally
                    m_Building = was
                End Try
                If Not was Then CurrentCellMoved()
            End If
            g.Invalidate()
        End Sub

        ''' <summary>The data changed (by the program or by an edit): the grid shows the new rows and totals.</summary>
        Private Sub Data_ListChanged(sender As Object, e As ComponentModel.ListChangedEventArgs)
            If m_Building OrElse Grid Is Nothing Then Exit Sub
            If e.ListChangedType = ComponentModel.ListChangedType.ItemChanged AndAlso e.NewIndex >= 0 AndAlso e.NewIndex < Grid.RowCount Then
                Grid.InvalidateRow(e.NewIndex)
            Else
                SyncRowCount()
            End If
            RefreshAfterEdit()
        End Sub

        ''' <summary>The row being entered in the new-item row (made when first needed).</summary>
        Private Function NewRow() As DataRow
            If m_NewRow Is Nothing AndAlso Table IsNot Nothing Then m_NewRow = Table.NewRow()
            Return m_NewRow
        End Function

        ''' <summary>Called when the focus leaves the new-item row: a row that was given values there joins the data.</summary>
        Private Sub NewItemRowLeft()
            If m_NewRow Is Nothing OrElse Not m_NewRowDirty Then Exit Sub
            Dim r = m_NewRow
            m_NewRow = Nothing
            m_NewRowDirty = False
            GridControl.BeginInvokeIfCreated(Sub() r.Table.Rows.Add(r))
        End Sub

        ''' <summary>Enter or Down in the new-item row, or the focus leaving the grid: a row that was given values there
        ''' joins the data now, the current cell staying on it.</summary>
        Friend Sub CommitNewRow()
            If CurrentHandle() <> GridControl.NewItemRowHandle OrElse m_NewRow Is Nothing OrElse Not m_NewRowDirty Then Exit Sub
            m_NewRowDirty = False
            Table.Rows.Add(m_NewRow)
            m_NewRow = Nothing
        End Sub

        ''' <summary>The field a check-box column ticks rows in, or "" when rows aren't ticked.</summary>
        Friend Overridable Function SelectorField() As String
            Return ""
        End Function

        ''' <summary>Ticks or unticks a row in the check-box column (after the click or Space key was reported).</summary>
        Friend Sub ToggleSelector(rowIndex As Integer, columnIndex As Integer)
            Dim g = Grid
            If g Is Nothing OrElse m_SelectorColumn Is Nothing OrElse GridColumnOf(g, columnIndex) IsNot m_SelectorColumn Then Exit Sub
            If rowIndex < 0 OrElse m_Data Is Nothing OrElse rowIndex >= m_Data.Count Then Exit Sub
            Dim v = GetRowCellValue(rowIndex, m_SelectorColumn.FieldName)
            Dim ticked = v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso CBool(v)
            SetRowCellValue(rowIndex, m_SelectorColumn.FieldName, Not ticked)
            g.InvalidateRow(rowIndex)
        End Sub

        Friend Overridable Function AllowSorting() As Boolean
            Return True
        End Function

        Friend Overridable Function AllowNewItemRow() As Boolean
            Return False
        End Function

        Friend Overridable Function ColumnAutoWidth() As Boolean
            Return False
        End Function

        Friend Overridable Sub ApplyViewAppearance(g As DataGridView)
        End Sub

        Friend Sub SortBy(c As GridColumn)
            If c Is Nothing OrElse Not HasField(c.FieldName) Then Exit Sub
            If m_SortField = c.FieldName Then m_SortDesc = Not m_SortDesc Else m_SortField = c.FieldName : m_SortDesc = False
            m_LayoutDirty = True
            m_DataDirty = True
            EnsureLayout()
        End Sub

#End Region

#Region "rows and cells"

        Friend Function GridColumnOf(g As DataGridView, columnIndex As Integer) As GridColumn
            If columnIndex < 0 OrElse columnIndex >= g.Columns.Count Then Return Nothing
            Return TryCast(g.Columns(columnIndex).Tag, GridColumn)
        End Function

        Private Function GridColumnIndex(g As DataGridView, c As GridColumn) As Integer
            If c Is Nothing Then Return -1
            For Each gc As DataGridViewColumn In g.Columns
                If gc.Tag Is c Then Return gc.Index
            Next
            Return -1
        End Function

        Private Sub MoveTo(rowHandle As Integer, column As GridColumn)
            Dim g = Grid
            If g Is Nothing Then Exit Sub
            Dim rowIndex As Integer = -1
            If rowHandle = GridControl.NewItemRowHandle AndAlso NewItemIndex >= 0 Then
                rowIndex = NewItemIndex
            ElseIf rowHandle >= 0 AndAlso rowHandle < g.RowCount Then
                rowIndex = rowHandle
            End If
            Dim colIndex = GridColumnIndex(g, column)
            If colIndex < 0 AndAlso g.CurrentCell IsNot Nothing Then colIndex = g.CurrentCell.ColumnIndex
            If colIndex < 0 OrElse colIndex >= g.Columns.Count Then colIndex = If(g.Columns.Count > 0, 0, -1)
            If rowIndex < 0 OrElse colIndex < 0 Then Exit Sub
            Try
                g.CurrentCell = g.Rows(rowIndex).Cells(colIndex)
            Catch ex As InvalidOperationException
                ' The grid is committing an edit (the focus was set from an editor event): move once it is done.
                GridControl.BeginInvokeIfCreated(Sub()
                                                     If g.IsHandleCreated AndAlso rowIndex < g.RowCount AndAlso colIndex < g.ColumnCount AndAlso Not g.IsCurrentCellInEditMode Then
                                                         Try
                                                             g.CurrentCell = g.Rows(rowIndex).Cells(colIndex)
                                                             CurrentCellMoved()
                                                         Catch ex2 As InvalidOperationException
                                                         End Try
                                                     End If
                                                 End Sub)
            End Try
        End Sub

        ''' <summary>The handle of the grid's current row: its index, or NewItemRowHandle on the new-item row.</summary>
        Private Function CurrentHandle() As Integer
            Dim g = Grid
            If g Is Nothing OrElse g.CurrentCell Is Nothing Then Return m_FocusedHandle
            Dim r = g.CurrentCell.RowIndex
            If r = NewItemIndex Then Return GridControl.NewItemRowHandle
            Return r
        End Function

        ''' <summary>Called by the grid when its current cell moved: raises FocusedRowChanged and FocusedColumnChanged.</summary>
        Friend Sub CurrentCellMoved()
            If m_Building Then Exit Sub
            Dim g = Grid
            If g Is Nothing OrElse g.CurrentCell Is Nothing Then Exit Sub
            Dim newHandle = CurrentHandle()
            Dim newCol = GridColumnOf(g, g.CurrentCell.ColumnIndex)
            Dim oldHandle = m_FocusedHandle
            Dim oldCol = m_FocusedColumn
            m_FocusedHandle = newHandle
            m_FocusedColumn = newCol
            If oldHandle = GridControl.NewItemRowHandle AndAlso newHandle <> oldHandle Then NewItemRowLeft()
            If newHandle <> oldHandle Then RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(oldHandle, newHandle))
            If newCol IsNot oldCol Then RaiseEvent FocusedColumnChanged(Me, New FocusedColumnChangedEventArgs(oldCol, newCol))
        End Sub

        Public Property FocusedRowHandle As Integer
            Get
                EnsureLayout()
                If Grid IsNot Nothing AndAlso Grid.CurrentCell IsNot Nothing Then Return CurrentHandle()
                If m_Data Is Nothing OrElse m_Data.Count = 0 Then Return GridControl.InvalidRowHandle
                Return m_FocusedHandle
            End Get
            Set(value As Integer)
                EnsureLayout()
                Dim old = m_FocusedHandle
                If Grid IsNot Nothing Then
                    MoveTo(value, m_FocusedColumn)
                    If Grid.CurrentCell IsNot Nothing Then
                        CurrentCellMoved()
                        Exit Property
                    End If
                End If
                m_FocusedHandle = value
                If old <> value Then RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(old, value))
            End Set
        End Property

        Public Property FocusedColumn As GridColumn
            Get
                EnsureLayout()
                Dim g = Grid
                If g IsNot Nothing AndAlso g.CurrentCell IsNot Nothing Then Return GridColumnOf(g, g.CurrentCell.ColumnIndex)
                Return m_FocusedColumn
            End Get
            Set(value As GridColumn)
                EnsureLayout()
                Dim old = m_FocusedColumn
                If Grid IsNot Nothing Then
                    MoveTo(CurrentHandle(), value)
                    If Grid.CurrentCell IsNot Nothing AndAlso GridColumnOf(Grid, Grid.CurrentCell.ColumnIndex) Is value Then
                        CurrentCellMoved()
                        Exit Property
                    End If
                End If
                m_FocusedColumn = value
                If old IsNot value Then RaiseEvent FocusedColumnChanged(Me, New FocusedColumnChangedEventArgs(old, value))
            End Set
        End Property

        ''' <summary>Rows the view shows (after filtering).</summary>
        Public ReadOnly Property RowCount As Integer
            Get
                EnsureData()
                If m_Data Is Nothing Then Return 0
                Return m_Data.Count
            End Get
        End Property

        Public ReadOnly Property DataRowCount As Integer
            Get
                ' This returns the same count as RowCount even while columns are grouped. In
                ' DevExpress, RowCount also counts the group rows shown, so the two differ once
                ' the view is grouped.
                Return RowCount
            End Get
        End Property

        ''' <summary>True for a handle of a data row (the stand-in shows no group rows of their own).</summary>
        Public Function IsDataRow(rowHandle As Integer) As Boolean
            Return rowHandle >= 0 AndAlso rowHandle < RowCount
        End Function

        Friend Function RowOf(rowHandle As Integer) As DataRowView
            If m_Data Is Nothing Then Return Nothing
            If rowHandle = GridControl.NewItemRowHandle Then Return Nothing
            If rowHandle < 0 OrElse rowHandle >= m_Data.Count Then Return Nothing
            Return m_Data(rowHandle)
        End Function

        ''' <summary>The data row of a handle: a row of the view, or the row being entered in the new-item row.</summary>
        Friend Function DataRowOf(rowHandle As Integer) As DataRow
            If rowHandle = GridControl.NewItemRowHandle Then Return m_NewRow
            Return RowOf(rowHandle)?.Row
        End Function

        Friend Function ListSourceIndex(rowHandle As Integer) As Integer
            Dim rv = RowOf(rowHandle)
            If rv Is Nothing Then Return -1
            Return Table.Rows.IndexOf(rv.Row)
        End Function

        Public Function GetRowHandle(listSourceRowIndex As Integer) As Integer
            EnsureData()
            If Table Is Nothing OrElse listSourceRowIndex < 0 OrElse listSourceRowIndex >= Table.Rows.Count Then Return GridControl.InvalidRowHandle
            Dim row = Table.Rows(listSourceRowIndex)
            For i = 0 To m_Data.Count - 1
                If m_Data(i).Row Is row Then Return i
            Next
            Return GridControl.InvalidRowHandle
        End Function

        Private Function FieldValue(row As DataRow, listIndex As Integer, column As GridColumn, field As String) As Object
            If row Is Nothing Then Return Nothing
            If HasField(field) Then
                If row.RowState = DataRowState.Deleted Then Return Nothing
                Return row(field)
            End If
            If column Is Nothing Then column = Columns.ColumnByFieldName(field)
            If column Is Nothing Then Return Nothing
            Dim e As New CustomColumnDataEventArgs(column, If(listIndex >= 0 OrElse row.RowState = DataRowState.Detached, listIndex, Table.Rows.IndexOf(row)))
            RaiseEvent CustomUnboundColumnData(Me, e)
            Return e.Value
        End Function

        Public Function GetRowCellValue(rowHandle As Integer, fieldName As String) As Object
            EnsureData()
            Dim row = DataRowOf(rowHandle)
            If row Is Nothing Then Return Nothing
            Return FieldValue(row, -1, Nothing, fieldName)
        End Function

        Public Function GetRowCellValue(rowHandle As Integer, column As GridColumn) As Object
            If column Is Nothing Then Return Nothing
            EnsureData()
            Dim row = DataRowOf(rowHandle)
            If row Is Nothing Then Return Nothing
            Return FieldValue(row, -1, column, column.FieldName)
        End Function

        Public Function GetListSourceRowCellValue(listSourceRowIndex As Integer, fieldName As String) As Object
            If Table Is Nothing OrElse listSourceRowIndex < 0 OrElse listSourceRowIndex >= Table.Rows.Count Then Return Nothing
            Return FieldValue(Table.Rows(listSourceRowIndex), listSourceRowIndex, Nothing, fieldName)
        End Function

        Public Function GetListSourceRowCellValue(listSourceRowIndex As Integer, column As GridColumn) As Object
            If column Is Nothing Then Return Nothing
            If Table Is Nothing OrElse listSourceRowIndex < 0 OrElse listSourceRowIndex >= Table.Rows.Count Then Return Nothing
            Return FieldValue(Table.Rows(listSourceRowIndex), listSourceRowIndex, column, column.FieldName)
        End Function

        Public Sub SetRowCellValue(rowHandle As Integer, fieldName As String, value As Object)
            EnsureData()
            If m_Data Is Nothing OrElse Not HasField(fieldName) Then Exit Sub
            If rowHandle = GridControl.NewItemRowHandle Then
                ' The row being entered takes the value; it joins the data when the grid leaves it.
                If NewItemIndex < 0 Then Exit Sub
                NewRow()(fieldName) = ConvertTo(value, Table.Columns(fieldName).DataType)
                m_NewRowDirty = True
                Grid?.InvalidateRow(NewItemIndex)
                Exit Sub
            End If
            Dim r = RowOf(rowHandle)
            If r Is Nothing Then Exit Sub
            r.Row(fieldName) = ConvertTo(value, Table.Columns(fieldName).DataType)
        End Sub

        Public Sub SetRowCellValue(rowHandle As Integer, column As GridColumn, value As Object)
            If column Is Nothing Then Exit Sub
            SetRowCellValue(rowHandle, column.FieldName, value)
        End Sub

        Friend Shared Function ConvertTo(value As Object, type As Type) As Object
            If value Is Nothing OrElse IsDBNull(value) Then Return DBNull.Value
            If type.IsInstanceOfType(value) Then Return value
            If TypeOf value Is String AndAlso type IsNot GetType(String) AndAlso Trim(CStr(value)) = "" Then Return DBNull.Value
            Try
                If type Is GetType(Decimal) OrElse type Is GetType(Double) OrElse type Is GetType(Single) Then
                    If TypeOf value Is String Then
                        Dim d As Decimal
                        If Decimal.TryParse(CStr(value), Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, d) Then value = d
                    End If
                End If
                Return Convert.ChangeType(value, type, Globalization.CultureInfo.CurrentCulture)
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
                Return value
            End Try
        End Function

        Private Sub RefreshAfterEdit()
            If IsMainView Then GridControl.ScheduleFooter()
        End Sub

        Public Sub DeleteRow(rowHandle As Integer)
            If rowHandle = GridControl.NewItemRowHandle Then
                m_NewRow = Nothing
                m_NewRowDirty = False
                Grid?.Invalidate()
                Exit Sub
            End If
            Dim rv = RowOf(rowHandle)
            If rv Is Nothing Then Exit Sub
            rv.Delete()
            RefreshAfterEdit()
        End Sub

        Public Sub RefreshData()
            m_LayoutDirty = True
            m_DataDirty = True
            EnsureLayout()
            Grid?.Invalidate()
        End Sub

        Public Sub RefreshRow(rowHandle As Integer)
            Dim g = Grid
            If g IsNot Nothing AndAlso rowHandle >= 0 AndAlso rowHandle < g.RowCount Then g.InvalidateRow(rowHandle)
            RefreshAfterEdit()
        End Sub

        Public Sub Focus()
            EnsureLayout()
            If Grid IsNot Nothing AndAlso Grid.CanFocus Then Grid.Focus()
        End Sub

        Public Property ActiveFilterCriteria As DevExpress.Data.Filtering.CriteriaOperator
            Get
                Return m_Criteria
            End Get
            Set(value As DevExpress.Data.Filtering.CriteriaOperator)
                m_Criteria = value
                ' The event is raised once here, each time the criteria are set, and the text a
                ' handler puts in the arguments is never used. DevExpress raises it to build the
                ' text shown in the filter panel.
                Dim e As New ConvertEditValueEventArgs(If(value Is Nothing, "", value.ToString()))
                RaiseEvent CustomFilterDisplayText(Me, e)
                LayoutChanged()
                EnsureData()
            End Set
        End Property

        ''' <summary>Shows the find box above the rows; what is typed there filters the rows.</summary>
        Public Sub ShowFindPanel()
            If IsMainView Then GridControl.ShowFindBox()
        End Sub

        Friend Sub SetFindText(text As String)
            m_FindText = If(text, "").Trim()
            m_DataDirty = True
            EnsureData()
            GridControl?.SetFooter(FooterText())
        End Sub

        Public ReadOnly Property ActiveEditor As DevExpress.XtraEditors.BaseEdit
            Get
                Return m_ActiveEditor
            End Get
        End Property

        ''' <summary>
        ''' Groups here have no rows of their own and cannot be collapsed, so this only sorts and
        ''' lays the rows out again. In DevExpress it expands every collapsed group row.
        ''' </summary>
        Public Sub ExpandAllGroups()
            m_LayoutDirty = True
            m_DataDirty = True
            EnsureLayout()
        End Sub

        Public Sub ClearGrouping()
            m_Building = True
            For Each c In Columns
                c.GroupIndex = -1
            Next
            m_Building = False
            LayoutChanged()
        End Sub

#End Region

#Region "display text, styles, editing"

        ''' <summary>The text a cell shows: the column's format, then CustomColumnDisplayText.</summary>
        Friend Function DisplayText(rowHandle As Integer, column As GridColumn, value As Object) As String
            Dim text As String
            If TypeOf value Is Date AndAlso column.DisplayFormat.FormatString = "" Then
                Dim d = CDate(value)
                text = If(d.TimeOfDay = TimeSpan.Zero, d.ToShortDateString(), d.ToString("g"))
            Else
                text = column.DisplayFormat.Format(value)
            End If
            Dim e As New CustomColumnDisplayTextEventArgs(column, value, text, ListSourceIndex(rowHandle), False)
            RaiseEvent CustomColumnDisplayText(Me, e)
            Return If(e.DisplayText, "")
        End Function

        ''' <summary>The text of a cell, as shown and exported.</summary>
        Friend Function CellText(rowHandle As Integer, column As GridColumn) As String
            Dim rv = RowOf(rowHandle)
            If rv Is Nothing Then Return ""
            Dim v = FieldValue(rv.Row, -1, column, column.FieldName)
            Return CellDrawText(rowHandle, column, v, DisplayText(rowHandle, column, v), New AppearanceObject)
        End Function

        Friend Overridable Function CellDrawText(rowHandle As Integer, column As GridColumn, value As Object, text As String, appearance As AppearanceObject) As String
            Return text
        End Function

        Friend Overridable Sub StyleCell(rowHandle As Integer, column As GridColumn, value As Object, appearance As AppearanceObject)
        End Sub

        Friend Overridable Sub StyleHeader(column As GridColumn, style As DataGridViewCellStyle)
        End Sub

        ''' <summary>Called by the grid to format a cell for painting.</summary>
        Friend Sub FormatCell(e As DataGridViewCellFormattingEventArgs)
            Dim g = Grid
            If g Is Nothing OrElse m_Data Is Nothing OrElse e.RowIndex < 0 OrElse e.RowIndex > m_Data.Count Then Exit Sub
            Dim c = GridColumnOf(g, e.ColumnIndex)
            If c Is Nothing OrElse c Is m_SelectorColumn Then Exit Sub
            Dim h = If(e.RowIndex = NewItemIndex, GridControl.NewItemRowHandle, e.RowIndex)
            If h = e.RowIndex AndAlso e.RowIndex >= m_Data.Count Then Exit Sub
            Dim value = e.Value
            Dim text = DisplayText(h, c, value)
            Dim ap As New AppearanceObject
            StyleCell(h, c, value, ap)
            text = CellDrawText(h, c, value, text, ap)
            ap.ApplyTo(e.CellStyle)
            e.Value = text
            e.FormattingApplied = True
        End Sub

        ''' <summary>The grid asks for a cell's value.</summary>
        Friend Sub CellValueNeeded(e As DataGridViewCellValueEventArgs)
            Dim c = GridColumnOf(Grid, e.ColumnIndex)
            Dim row = DataRowOf(If(e.RowIndex = NewItemIndex, GridControl.NewItemRowHandle, e.RowIndex))
            If c Is Nothing OrElse row Is Nothing Then Exit Sub
            e.Value = FieldValue(row, -1, c, c.FieldName)
            If c Is m_SelectorColumn Then e.Value = e.Value IsNot Nothing AndAlso Not IsDBNull(e.Value) AndAlso CBool(e.Value)
        End Sub

        ''' <summary>An edited value is posted: it goes into the row (a value that doesn't fit the field is refused).</summary>
        Friend Sub CellValuePushed(e As DataGridViewCellValueEventArgs)
            Dim c = GridColumnOf(Grid, e.ColumnIndex)
            If c Is Nothing Then Exit Sub
            Dim h = If(e.RowIndex = NewItemIndex, GridControl.NewItemRowHandle, e.RowIndex)
            Dim value = e.Value
            If m_HasPending Then value = m_PendingValue
            m_HasPending = False
            Try
                SetRowCellValue(h, c.FieldName, value)
                Grid.Rows(e.RowIndex).ErrorText = ""
            Catch ex As Exception When TypeOf ex Is ArgumentException OrElse TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException
                Grid.Rows(e.RowIndex).ErrorText = ex.Message
            End Try
        End Sub

        Friend Sub EditorShown(editingControl As Control)
            m_Editing = True
            m_EditStartText = editingControl.Text
            ' The editor answers to the grid's name while it is the form's active control, as the grid's own does.
            editingControl.Name = GridControl.Name
            m_ActiveEditor = New DevExpress.XtraEditors.BaseEdit()
            Dim box = TryCast(editingControl, DevExpress.XtraEditors.TextBoxMaskBox)
            If box IsNot Nothing Then
                box.OwnerEdit = m_ActiveEditor
            ElseIf Not m_HookedEditors.Contains(editingControl) Then
                ' A grid that makes its own editing control: its keys are passed on the same way.
                m_HookedEditors.Add(editingControl)
                AddHandler editingControl.KeyDown, Sub(s, ke) If m_Editing AndAlso Not ke.Handled Then m_ActiveEditor?.RaiseEditorKeyDown(ke)
            End If
            RaiseEvent ShownEditor(Me, EventArgs.Empty)
        End Sub

        Friend Sub EditorClosed()
            m_Editing = False
            m_ActiveEditor = Nothing
            RefreshAfterEdit()
        End Sub

        ''' <summary>Called when an edited value is about to be committed: ValidatingEditor may change or refuse it.</summary>
        Friend Sub ValidateEdit(e As DataGridViewCellValidatingEventArgs)
            If Not m_Editing OrElse Convert.ToString(e.FormattedValue) = m_EditStartText Then Exit Sub
            ' The edit being checked is not ended by what the handler does meanwhile (a search it opens).
            If m_Validating Then e.Cancel = True : Exit Sub
            Dim args As New BaseContainerValidateEditorEventArgs(e.FormattedValue)
            m_Validating = True
            Try
                RaiseEvent ValidatingEditor(Me, args)
                ' A value the handler put in place of the typed one (a code picked from a search) is checked
                ' as a typed one is, so its line is filled and goes on.
                If args.Valid AndAlso Convert.ToString(args.Value) <> "" AndAlso Convert.ToString(args.Value) <> Convert.ToString(e.FormattedValue) Then
                    Dim picked As New BaseContainerValidateEditorEventArgs(args.Value)
                    RaiseEvent ValidatingEditor(Me, picked)
                    args = picked
                End If
            Finally
                m_Validating = False
            End Try
            If m_LayoutDirty Then GridControl.ScheduleLayout()
            If Not args.Valid Then
                e.Cancel = True
                ' The editor keeps the value the handler left in it (an empty search clears it).
                If Grid?.EditingControl IsNot Nothing Then Grid.EditingControl.Text = Convert.ToString(args.Value)
                If Grid IsNot Nothing Then Grid.Rows(e.RowIndex).ErrorText = args.ErrorText
                Exit Sub
            End If
            If Grid IsNot Nothing Then Grid.Rows(e.RowIndex).ErrorText = ""
            m_PendingValue = args.Value
            m_HasPending = True
        End Sub

        Friend Sub ParseEdit(e As DataGridViewCellParsingEventArgs)
            If Not m_HasPending Then Exit Sub
            m_HasPending = False
            e.Value = m_PendingValue
            e.ParsingApplied = True
        End Sub

        Friend Sub RaisePrintInitialize(ps As DevExpress.XtraPrinting.PrintingSystemBase)
            RaiseEvent PrintInitialize(Me, New PrintInitializeEventArgs(ps))
        End Sub

#End Region

#Region "summaries"

        ''' <summary>Row handles of each group (consecutive rows with equal group values), in order.</summary>
        Friend Function Groups() As List(Of List(Of Integer))
            Dim result As New List(Of List(Of Integer))
            Dim gcols = GroupColumns()
            If m_Data Is Nothing OrElse gcols.Count = 0 Then Return result
            Dim current As List(Of Integer) = Nothing
            For h = 0 To m_Data.Count - 1
                If current Is Nothing OrElse Not SameGroup(current(0), h, gcols) Then
                    current = New List(Of Integer)
                    result.Add(current)
                End If
                current.Add(h)
            Next
            Return result
        End Function

        Friend Overridable Function CompareGroupValues(column As GridColumn, v1 As Object, v2 As Object, h1 As Integer, h2 As Integer) As Integer
            Return If(Object.Equals(v1, v2), 0, 1)
        End Function

        Private Function SameGroup(h1 As Integer, h2 As Integer, gcols As List(Of GridColumn)) As Boolean
            For Each c In gcols
                Dim v1 = GetRowCellValue(h1, c)
                Dim v2 = GetRowCellValue(h2, c)
                If CompareGroupValues(c, v1, v2, h1, h2) <> 0 Then Return False
            Next
            Return True
        End Function

        Friend Function SummaryOf(item As GridSummaryItem, rowHandles As IEnumerable(Of Integer)) As Object
            Return item.Compute(rowHandles.Select(Function(h) GetRowCellValue(h, item.FieldName)))
        End Function

        Friend Function SummaryOfAll(item As GridSummaryItem) As Object
            EnsureData()
            If m_Data Is Nothing Then Return Nothing
            Return SummaryOf(item, Enumerable.Range(0, m_Data.Count))
        End Function

        Friend Overridable Function ShowFooter() As Boolean
            Return False
        End Function

        ''' <summary>The group summaries and the column totals, one line each.</summary>
        Friend Function FooterLines() As List(Of String)
            Dim lines As New List(Of String)
            If m_Data Is Nothing Then Return lines
            Dim gcols = GroupColumns()
            If gcols.Count > 0 Then
                For Each grp In Groups()
                    Dim head = String.Join(" / ", gcols.Select(Function(c) c.GetCaption() & ": " & DisplayText(grp(0), c, GetRowCellValue(grp(0), c))))
                    Dim sums = GroupSummary.Select(Function(s) CaptionOf(If(s.ShowInGroupColumnFooter, Columns.ColumnByFieldName(s.FieldName)), s.FieldName) & " " & s.FormatValue(SummaryOf(s, grp)))
                    lines.Add(head & "  (" & grp.Count & ")" & If(GroupSummary.Count > 0, "   " & String.Join("   ", sums), ""))
                Next
            End If
            If ShowFooter() Then
                Dim totals As New List(Of String)
                For Each c In Columns
                    If c.SummaryItem.SummaryType = SummaryItemType.None Then Continue For
                    totals.Add(c.GetCaption() & " " & c.SummaryItem.FormatValue(c.SummaryItem.SummaryValue))
                Next
                If totals.Count > 0 Then lines.Add("Total   " & String.Join("   ", totals))
            End If
            Return lines
        End Function

        Private Shared Function CaptionOf(c As GridColumn, field As String) As String
            Return If(c Is Nothing, field, c.GetCaption())
        End Function

        Friend Function FooterText() As String
            Return String.Join(vbCrLf, FooterLines())
        End Function

#End Region

#Region "export and preview"

        ''' <summary>The header and the cell texts of the shown rows, as the grid shows them.</summary>
        Friend Function TextRows() As List(Of String())
            EnsureData()
            Dim cols = DisplayColumns()
            Dim rows As New List(Of String())
            rows.Add(cols.Select(Function(c) c.GetCaption()).ToArray())
            If m_Data Is Nothing Then Return rows
            For h = 0 To m_Data.Count - 1
                Dim hh = h
                rows.Add(cols.Select(Function(c) CellText(hh, c)).ToArray())
            Next
            Return rows
        End Function

        Public Sub ExportToXls(filePath As String)
            DevExpress.XtraPrinting.GridExporter.Write(Me, filePath, "xls")
        End Sub

        ''' <summary>
        ''' The options argument is ignored here and the file is written as the one-argument
        ''' overload writes it. DevExpress applies the given export options.
        ''' </summary>
        Public Sub ExportToXls(filePath As String, options As Object)
            ExportToXls(filePath)
        End Sub

        Public Sub ExportToXlsx(filePath As String)
            DevExpress.XtraPrinting.GridExporter.Write(Me, filePath, "xlsx")
        End Sub

        ''' <summary>
        ''' As with ExportToXls, the options are ignored here, while DevExpress applies them to the
        ''' export.
        ''' </summary>
        Public Sub ExportToXlsx(filePath As String, options As Object)
            ExportToXlsx(filePath)
        End Sub

        Public Sub ExportToCsv(filePath As String)
            DevExpress.XtraPrinting.GridExporter.Write(Me, filePath, "csv")
        End Sub

        Public Sub ExportToPdf(filePath As String)
            DevExpress.XtraPrinting.GridExporter.Write(Me, filePath, "pdf")
        End Sub

        Public Sub ExportToHtml(filePath As String)
            DevExpress.XtraPrinting.GridExporter.Write(Me, filePath, "html")
        End Sub

        Public Sub ExportToMht(filePath As String)
            DevExpress.XtraPrinting.GridExporter.Write(Me, filePath, "mht")
        End Sub

        Public Sub ExportToText(filePath As String)
            DevExpress.XtraPrinting.GridExporter.Write(Me, filePath, "txt")
        End Sub

        Public Sub ExportToRtf(filePath As String)
            DevExpress.XtraPrinting.GridExporter.Write(Me, filePath, "rtf")
        End Sub

        Public Sub ExportToDocx(filePath As String)
            DevExpress.XtraPrinting.GridExporter.Write(Me, filePath, "docx")
        End Sub

        ''' <summary>Shows the rows, their group summaries and totals in a preview window.</summary>
        Public Sub ShowRibbonPrintPreview()
            Dim ps As New DevExpress.XtraPrinting.PrintingSystemBase()
            RaisePrintInitialize(ps)
            DevExpress.XtraPrinting.GridExporter.ShowPreview(Me, ps)
        End Sub

#End Region
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    ''' <summary>The table view: rows and columns, grouping, footers.</summary>
    Public Class GridView
        Inherits DevExpress.XtraGrid.Views.Base.ColumnView

        Public Sub New()
            OptionsView.View = Me
            OptionsSelection.View = Me
        End Sub

        Public Sub New(grid As GridControl)
            Me.New()
            GridControl = grid
        End Sub

        Public ReadOnly Property Appearance As New GridViewAppearances
        Public ReadOnly Property AppearancePrint As New GridViewAppearances
        Public ReadOnly Property OptionsView As New GridOptionsView
        Public ReadOnly Property OptionsMenu As New GridOptionsMenu
        Public ReadOnly Property OptionsSelection As New GridOptionsSelection
        Public ReadOnly Property OptionsFilter As New GridOptionsFilter
        Public ReadOnly Property OptionsCustomization As New GridOptionsCustomization
        Public ReadOnly Property OptionsDetail As New GridOptionsDetail
        ''' <summary>
        ''' DetailHeight, FixedLineWidth, PaintStyleName, GroupPanelText and ViewCaption are only
        ''' stored in this stub and change nothing the grid shows. DevExpress's view uses them for
        ''' its detail views, fixed columns, paint style, group panel and caption.
        ''' </summary>
        Public Property DetailHeight As Integer = 350
        Public Property FixedLineWidth As Integer = 2
        Public Property PaintStyleName As String = ""
        Public Property VertScrollVisibility As DevExpress.XtraGrid.Views.Base.ScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Auto
        Public Property GroupPanelText As String = ""
        Public Property ViewCaption As String = ""

        Public Event RowCellStyle As EventHandler(Of RowCellStyleEventArgs)
        Public Event RowStyle As EventHandler(Of RowStyleEventArgs)
        Public Event CustomDrawCell As EventHandler(Of DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs)
        Public Event CustomDrawColumnHeader As EventHandler(Of ColumnHeaderCustomDrawEventArgs)
        Public Event CustomColumnGroup As EventHandler(Of DevExpress.XtraGrid.Views.Base.CustomColumnSortEventArgs)

        Friend Overrides Function AllowSorting() As Boolean
            Return OptionsCustomization.AllowSort
        End Function

        Friend Overrides Function AllowNewItemRow() As Boolean
            Return OptionsView.NewItemRowPosition <> NewItemRowPosition.None
        End Function

        Friend Overrides Function ColumnAutoWidth() As Boolean
            Return OptionsView.ColumnAutoWidth
        End Function

        Friend Overrides Function ShowFooter() As Boolean
            Return OptionsView.ShowFooter
        End Function

        Friend Overrides Function SelectorField() As String
            If OptionsSelection.MultiSelect AndAlso OptionsSelection.MultiSelectMode = GridMultiSelectMode.CheckBoxRowSelect Then Return OptionsSelection.CheckBoxSelectorField
            Return ""
        End Function

        Friend Overrides Sub ApplyViewAppearance(g As DataGridView)
            Appearance.Row.ApplyTo(g.DefaultCellStyle)
            Appearance.HeaderPanel.ApplyTo(g.ColumnHeadersDefaultCellStyle)
            If Appearance.HeaderPanel.BackColor <> Color.Empty OrElse Appearance.HeaderPanel.ForeColor <> Color.Empty Then g.EnableHeadersVisualStyles = False
            If OptionsView.EnableAppearanceEvenRow Then Appearance.EvenRow.ApplyTo(g.AlternatingRowsDefaultCellStyle)
            If Appearance.FocusedRow.BackColor <> Color.Empty Then g.DefaultCellStyle.SelectionBackColor = Appearance.FocusedRow.BackColor
            If Appearance.FocusedRow.ForeColor <> Color.Empty Then g.DefaultCellStyle.SelectionForeColor = Appearance.FocusedRow.ForeColor
            g.ColumnHeadersHeightSizeMode = If(OptionsView.ColumnHeaderAutoHeight = DefaultBoolean.True, DataGridViewColumnHeadersHeightSizeMode.AutoSize, DataGridViewColumnHeadersHeightSizeMode.EnableResizing)
            g.ScrollBars = If(VertScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Never, ScrollBars.Horizontal, ScrollBars.Both)
            g.MultiSelect = OptionsSelection.MultiSelect
        End Sub

        Friend Overrides Sub StyleCell(rowHandle As Integer, column As DevExpress.XtraGrid.Columns.GridColumn, value As Object, appearance As AppearanceObject)
            Dim rs As New RowStyleEventArgs(rowHandle, appearance)
            RaiseEvent RowStyle(Me, rs)
            RaiseEvent RowCellStyle(Me, New RowCellStyleEventArgs(rowHandle, column, value, appearance))
        End Sub

        Friend Overrides Function CellDrawText(rowHandle As Integer, column As DevExpress.XtraGrid.Columns.GridColumn, value As Object, text As String, appearance As AppearanceObject) As String
            Dim e As New DevExpress.XtraGrid.Views.Base.RowCellCustomDrawEventArgs(rowHandle, column, value, text, appearance)
            RaiseEvent CustomDrawCell(Me, e)
            Return If(e.DisplayText, "")
        End Function

        Friend Overrides Sub StyleHeader(column As DevExpress.XtraGrid.Columns.GridColumn, style As DataGridViewCellStyle)
            Dim ap As New AppearanceObject
            Dim e As New ColumnHeaderCustomDrawEventArgs(column, ap, New ColumnHeaderInfo With {.Caption = column.GetCaption()})
            RaiseEvent CustomDrawColumnHeader(Me, e)
            ap.ApplyTo(style)
        End Sub

        Friend Overrides Function CompareGroupValues(column As DevExpress.XtraGrid.Columns.GridColumn, v1 As Object, v2 As Object, h1 As Integer, h2 As Integer) As Integer
            Dim e As New DevExpress.XtraGrid.Views.Base.CustomColumnSortEventArgs(column, v1, v2, ListSourceIndex(h1), ListSourceIndex(h2))
            RaiseEvent CustomColumnGroup(Me, e)
            If e.Handled Then Return e.Result
            Return MyBase.CompareGroupValues(column, v1, v2, h1, h2)
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Card

    ''' <summary>The card view; the stand-in shows its fields as a table like the grid view.</summary>
    Public Class CardView
        Inherits DevExpress.XtraGrid.Views.Base.ColumnView
        Public Property CardWidth As Integer = 200
        Public Property DetailHeight As Integer = 350
        Public Property FocusedCardTopFieldIndex As Integer
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Layout

    Public Class LayoutViewCard
        Public Property Name As String = ""
        Public Property HeaderButtonsLocation As DevExpress.Utils.GroupElementLocation
    End Class

    ''' <summary>The layout view; the stand-in shows its fields as a table like the grid view.</summary>
    Public Class LayoutView
        Inherits DevExpress.XtraGrid.Views.Base.ColumnView
        Public Property DetailHeight As Integer = 350
        Public Property TemplateCard As LayoutViewCard
    End Class

End Namespace
