' Stands in for DevExpress (DevExpress.XtraGrid: columns, summary items, level nodes, option objects and
' enums), which can't be had here. Only the members the program uses.
Imports DevExpress.Utils
Imports DevExpress.Data
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid.Columns

    Public Class OptionsColumn
        Friend Owner As GridColumn
        Private m_AllowEdit As Boolean = True
        Public Property AllowEdit As Boolean
            Get
                Return m_AllowEdit
            End Get
            Set(value As Boolean)
                m_AllowEdit = value
                Owner?.Changed()
            End Set
        End Property
        Public Property AllowFocus As Boolean = True
        Public Property AllowSort As DefaultBoolean = DefaultBoolean.Default
        Public Property ShowInCustomizationForm As Boolean = True
        Public Property [ReadOnly] As Boolean
    End Class

    ''' <summary>One column of a view: which field it shows, how, and where.</summary>
    Public Class GridColumn
        Friend View As ColumnView
        Private m_FieldName As String = ""
        Private m_Caption As String = ""
        Private m_Visible As Boolean = True
        Private m_VisibleIndex As Integer = -1
        Private m_Width As Integer = 75
        Private m_GroupIndex As Integer = -1
        Private m_UnboundType As UnboundColumnType = UnboundColumnType.Bound

        Public Sub New()
            OptionsColumn.Owner = Me
            SummaryItem.Column = Me
        End Sub

        Public Property Name As String = ""
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property AppearanceHeader As New AppearanceObject
        Public ReadOnly Property AppearanceCell As New AppearanceObject
        Public ReadOnly Property OptionsColumn As New OptionsColumn
        Public ReadOnly Property SummaryItem As New GridColumnSummaryItem

        Public Property FieldName As String
            Get
                Return m_FieldName
            End Get
            Set(value As String)
                m_FieldName = If(value, "")
                Changed()
            End Set
        End Property

        Public Property Caption As String
            Get
                Return m_Caption
            End Get
            Set(value As String)
                m_Caption = If(value, "")
                Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return m_Visible
            End Get
            Set(value As Boolean)
                If Not value AndAlso m_Visible Then LeaveVisibleOrder()
                If value AndAlso Not m_Visible AndAlso m_VisibleIndex < 0 AndAlso m_GroupIndex < 0 AndAlso View IsNot Nothing Then
                    m_VisibleIndex = View.Columns.NextVisibleIndex()
                End If
                m_Visible = value
                Changed()
            End Set
        End Property

        Public Property VisibleIndex As Integer
            Get
                If Not m_Visible Then Return -1
                Return m_VisibleIndex
            End Get
            Set(value As Integer)
                If value < 0 AndAlso m_Visible Then LeaveVisibleOrder()
                m_VisibleIndex = value
                m_Visible = value >= 0
                Changed()
            End Set
        End Property

        ''' <summary>A column that is hidden or grouped leaves the visible order: the visible columns after it move up one.</summary>
        Private Sub LeaveVisibleOrder()
            If View IsNot Nothing AndAlso m_VisibleIndex >= 0 Then
                For Each c In View.Columns
                    If c.m_VisibleIndex > m_VisibleIndex Then c.m_VisibleIndex -= 1
                Next
            End If
            m_VisibleIndex = -1
        End Sub

        Public Property Width As Integer
            Get
                Return m_Width
            End Get
            Set(value As Integer)
                m_Width = value
                View?.ColumnWidthChanged(Me)
            End Set
        End Property

        Public ReadOnly Property VisibleWidth As Integer
            Get
                Return If(Visible, m_Width, 0)
            End Get
        End Property

        Public Property GroupIndex As Integer
            Get
                Return m_GroupIndex
            End Get
            Set(value As Integer)
                ' A grouped column shows in the group rows, not among the columns: it leaves the visible order, and comes back at its end.
                If value >= 0 AndAlso m_GroupIndex < 0 AndAlso m_Visible Then LeaveVisibleOrder()
                If value < 0 AndAlso m_GroupIndex >= 0 AndAlso m_Visible AndAlso View IsNot Nothing Then m_VisibleIndex = View.Columns.NextVisibleIndex()
                m_GroupIndex = value
                Changed()
            End Set
        End Property

        Public Property UnboundType As UnboundColumnType
            Get
                Return m_UnboundType
            End Get
            Set(value As UnboundColumnType)
                m_UnboundType = value
                Changed()
            End Set
        End Property

        Public ReadOnly Property AbsoluteIndex As Integer
            Get
                If View Is Nothing Then Return -1
                Return View.Columns.IndexOf(Me)
            End Get
        End Property

        Public Function GetCaption() As String
            ' When Caption is empty, DevExpress builds a caption by splitting the field name into
            ' words, so "OrderDate" shows as "Order Date". This stub returns the field name
            ' unchanged.
            If m_Caption <> "" Then Return m_Caption
            Return m_FieldName
        End Function

        Public Overrides Function ToString() As String
            Return GetCaption()
        End Function

        Friend Sub Changed()
            View?.LayoutChanged()
        End Sub
    End Class

    ''' <summary>The columns of a view. Item(name) and ColumnByFieldName find a column by its field.</summary>
    Public Class GridColumnCollection
        Implements IEnumerable(Of GridColumn)
        Private ReadOnly m_Items As New List(Of GridColumn)
        Private ReadOnly m_View As ColumnView

        Friend Sub New(view As ColumnView)
            m_View = view
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return m_Items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As GridColumn
            Get
                If index < 0 OrElse index >= m_Items.Count Then Return Nothing
                Return m_Items(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(fieldName As String) As GridColumn
            Get
                Return ColumnByFieldName(fieldName)
            End Get
        End Property

        Public Function ColumnByFieldName(fieldName As String) As GridColumn
            For Each c In m_Items
                If String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            Return Nothing
        End Function

        Friend Function Add(column As GridColumn) As GridColumn
            column.View = m_View
            ' A new column is visible by default here, so adding it places it at the end of the
            ' visible order. In DevExpress, a GridColumn created in code stays hidden
            ' (VisibleIndex -1) until Visible or VisibleIndex is set.
            If column.Visible AndAlso column.VisibleIndex < 0 AndAlso column.GroupIndex < 0 Then column.VisibleIndex = NextVisibleIndex()
            m_Items.Add(column)
            m_View?.LayoutChanged()
            Return column
        End Function

        Public Function Add() As GridColumn
            Return Add(New GridColumn())
        End Function

        Public Sub Clear()
            For Each c In m_Items
                c.View = Nothing
            Next
            m_Items.Clear()
            m_View?.LayoutChanged()
        End Sub

        Friend Function IndexOf(column As GridColumn) As Integer
            Return m_Items.IndexOf(column)
        End Function

        Friend Function NextVisibleIndex() As Integer
            Dim n As Integer = -1
            For Each c In m_Items
                If c.VisibleIndex > n Then n = c.VisibleIndex
            Next
            Return n + 1
        End Function

        Public Function GetEnumerator() As IEnumerator(Of GridColumn) Implements IEnumerable(Of GridColumn).GetEnumerator
            Return m_Items.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_Items.GetEnumerator()
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraGrid

    ''' <summary>A summary over the rows of a view (or of one group): sum, average, count, min or max of a field.</summary>
    Public Class GridSummaryItem
        Public Property FieldName As String = ""
        Public Property SummaryType As SummaryItemType = SummaryItemType.None
        Public Property DisplayFormat As String = ""

        ''' <summary>The summary over the rows the view shows now.</summary>
        Public Overridable ReadOnly Property SummaryValue As Object
            Get
                Return Nothing
            End Get
        End Property

        ''' <summary>Works the summary out over the given values (DBNull and Nothing are left out of all but Count).</summary>
        Friend Function Compute(values As IEnumerable(Of Object)) As Object
            Dim n As Integer = 0
            Dim total As Decimal = 0
            Dim best As Object = Nothing
            For Each v In values
                If SummaryType = SummaryItemType.Count Then
                    n += 1
                    Continue For
                End If
                If v Is Nothing OrElse IsDBNull(v) Then Continue For
                n += 1
                Select Case SummaryType
                    Case SummaryItemType.Sum, SummaryItemType.Average
                        Dim d As Decimal
                        If Decimal.TryParse(Convert.ToString(v, Globalization.CultureInfo.InvariantCulture), Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, d) Then total += d
                    Case SummaryItemType.Min
                        If best Is Nothing OrElse Comparer.Default.Compare(v, best) < 0 Then best = v
                    Case SummaryItemType.Max
                        If best Is Nothing OrElse Comparer.Default.Compare(v, best) > 0 Then best = v
                End Select
            Next
            Select Case SummaryType
                Case SummaryItemType.Sum : Return total
                Case SummaryItemType.Average : Return If(n = 0, 0D, total / n)
                Case SummaryItemType.Count : Return n
                Case SummaryItemType.Min, SummaryItemType.Max : Return best
            End Select
            ' A Custom summary comes back as Nothing here. DevExpress raises the view's
            ' CustomSummaryCalculate event instead so that code can supply the value.
            Return Nothing
        End Function

        Friend Function FormatValue(v As Object) As String
            If v Is Nothing Then Return ""
            Dim fmt = DisplayFormat
            If String.IsNullOrEmpty(fmt) Then
                If SummaryType = SummaryItemType.Average Then fmt = "Avg={0:0.##}" Else If SummaryType = SummaryItemType.Count Then fmt = "Count={0}" Else fmt = "{0}"
            End If
            Try
                Return String.Format(fmt, v)
            Catch ex As FormatException
                Return v.ToString()
            End Try
        End Function
    End Class

    ''' <summary>A summary shown in a group footer, under the column ShowInGroupColumnFooter.</summary>
    Public Class GridGroupSummaryItem
        Inherits GridSummaryItem
        Public Property ShowInGroupColumnFooter As Columns.GridColumn
    End Class

    ''' <summary>A column's total in the view footer.</summary>
    Public Class GridColumnSummaryItem
        Inherits GridSummaryItem
        Friend Column As Columns.GridColumn

        Public Overrides ReadOnly Property SummaryValue As Object
            Get
                If Column?.View Is Nothing OrElse SummaryType = SummaryItemType.None Then Return Nothing
                If FieldName = "" Then FieldName = Column.FieldName
                Return Column.View.SummaryOfAll(Me)
            End Get
        End Property
    End Class

    Public Class GridGroupSummaryItemCollection
        Inherits List(Of GridGroupSummaryItem)
        Friend View As ColumnView

        Public Shadows Function Add(item As GridGroupSummaryItem) As GridGroupSummaryItem
            MyBase.Add(item)
            View?.LayoutChanged()
            Return item
        End Function

        Public Shadows Sub Clear()
            MyBase.Clear()
            View?.LayoutChanged()
        End Sub
    End Class

    ''' <summary>A level of the grid's view tree (detail views); the stand-in shows only the main view.</summary>
    Public Class GridLevelNode
        Public Property RelationName As String = ""
        Public Property LevelTemplate As BaseView
        Public ReadOnly Property Nodes As New GridLevelNodeCollection
    End Class

    Public Class GridLevelNodeCollection
        Inherits List(Of GridLevelNode)
    End Class

    ''' <summary>The navigator bar under a grid (not shown by the stand-in).</summary>
    Public Class ControlNavigator
        Public Property Margin As Padding
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Base
    Public Enum ScrollVisibility
        Never = 0
        Always = 1
        Auto = 2
    End Enum

    Public Enum ShowFilterPanelMode
        [Default] = 0
        ShowAlways = 1
        Never = 2
    End Enum
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid
    Public Enum GroupFooterShowMode
        Hidden = 0
        VisibleIfExpanded = 1
        VisibleAlways = 2
    End Enum

    Public Enum NewItemRowPosition
        None = 0
        Top = 1
        Bottom = 2
    End Enum

    Public Enum GridMultiSelectMode
        RowSelect = 0
        CellSelect = 1
        CheckBoxRowSelect = 2
    End Enum
End Namespace
