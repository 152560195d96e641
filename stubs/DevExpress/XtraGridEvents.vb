' Stands in for DevExpress (DevExpress.XtraGrid event arguments and option objects, and the editor event
' arguments of DevExpress.XtraEditors.Controls), which can't be had here. Only the members the program uses.
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns

Namespace DevExpress.XtraGrid.Views.Base

    Public Class CustomColumnDisplayTextEventArgs
        Inherits EventArgs
        Public Sub New(column As GridColumn, value As Object, displayText As String, listSourceRowIndex As Integer, isForGroupRow As Boolean)
            Me.Column = column : Me.Value = value : Me.DisplayText = displayText
            Me.ListSourceRowIndex = listSourceRowIndex : Me.IsForGroupRow = isForGroupRow
        End Sub
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object
        Public Property DisplayText As String
        Public ReadOnly Property ListSourceRowIndex As Integer
        Public ReadOnly Property IsForGroupRow As Boolean
    End Class

    Public Class FocusedRowChangedEventArgs
        Inherits EventArgs
        Public Sub New(prevFocusedRowHandle As Integer, focusedRowHandle As Integer)
            Me.PrevFocusedRowHandle = prevFocusedRowHandle : Me.FocusedRowHandle = focusedRowHandle
        End Sub
        Public ReadOnly Property PrevFocusedRowHandle As Integer
        Public ReadOnly Property FocusedRowHandle As Integer
    End Class

    Public Class FocusedColumnChangedEventArgs
        Inherits EventArgs
        Public Sub New(prevFocusedColumn As GridColumn, focusedColumn As GridColumn)
            Me.PrevFocusedColumn = prevFocusedColumn : Me.FocusedColumn = focusedColumn
        End Sub
        Public ReadOnly Property PrevFocusedColumn As GridColumn
        Public ReadOnly Property FocusedColumn As GridColumn
    End Class

    Public Class RowCellCustomDrawEventArgs
        Inherits EventArgs
        Public Sub New(rowHandle As Integer, column As GridColumn, cellValue As Object, displayText As String, appearance As AppearanceObject)
            Me.RowHandle = rowHandle : Me.Column = column : Me.CellValue = cellValue
            Me.DisplayText = displayText : Me.Appearance = appearance
        End Sub
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property CellValue As Object
        Public Property DisplayText As String
        Public ReadOnly Property Appearance As AppearanceObject
        Public Property Handled As Boolean
    End Class

    Public Class PrintInitializeEventArgs
        Inherits EventArgs
        Public Sub New(printingSystem As DevExpress.XtraPrinting.PrintingSystemBase)
            Me.PrintingSystem = printingSystem
        End Sub
        Public ReadOnly Property PrintingSystem As DevExpress.XtraPrinting.PrintingSystemBase
    End Class

    Public Class CustomColumnSortEventArgs
        Inherits EventArgs
        Public Sub New(column As GridColumn, value1 As Object, value2 As Object, listSourceRowIndex1 As Integer, listSourceRowIndex2 As Integer)
            Me.Column = column : Me.Value1 = value1 : Me.Value2 = value2
            Me.ListSourceRowIndex1 = listSourceRowIndex1 : Me.ListSourceRowIndex2 = listSourceRowIndex2
        End Sub
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value1 As Object
        Public ReadOnly Property Value2 As Object
        Public ReadOnly Property ListSourceRowIndex1 As Integer
        Public ReadOnly Property ListSourceRowIndex2 As Integer
        Public Property Handled As Boolean
        Public Property Result As Integer
    End Class

    Public Class CustomColumnDataEventArgs
        Inherits EventArgs
        Public Sub New(column As GridColumn, listSourceRowIndex As Integer)
            Me.Column = column : Me.ListSourceRowIndex = listSourceRowIndex
        End Sub
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property ListSourceRowIndex As Integer
        Public Property Value As Object
        ''' <summary>
        ''' Always True in this stub, so a handler only ever sees value reads. In DevExpress it is
        ''' False, with IsSetData True, when the grid posts an edited value of an unbound column
        ''' back to the handler.
        ''' </summary>
        Public ReadOnly Property IsGetData As Boolean = True
    End Class

    Public Class RowFilterEventArgs
        Inherits EventArgs
        Public Sub New(listSourceRow As Integer, visible As Boolean)
            Me.ListSourceRow = listSourceRow : Me.Visible = visible
        End Sub
        Public ReadOnly Property ListSourceRow As Integer
        Public Property Visible As Boolean
        Public Property Handled As Boolean
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    Public Class RowCellStyleEventArgs
        Inherits EventArgs
        Public Sub New(rowHandle As Integer, column As GridColumn, cellValue As Object, appearance As AppearanceObject)
            Me.RowHandle = rowHandle : Me.Column = column : Me.CellValue = cellValue : Me.Appearance = appearance
        End Sub
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property CellValue As Object
        Public ReadOnly Property Appearance As AppearanceObject
    End Class

    Public Class RowStyleEventArgs
        Inherits EventArgs
        Public Sub New(rowHandle As Integer, appearance As AppearanceObject)
            Me.RowHandle = rowHandle : Me.Appearance = appearance
        End Sub
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Appearance As AppearanceObject
        Public Property HighPriority As Boolean
    End Class

    Public Class FooterCellInfo
        Public Property DisplayText As String
        Public Property SummaryItem As GridSummaryItem
    End Class

    Public Class FooterCellCustomDrawEventArgs
        Inherits EventArgs
        Public Sub New(column As GridColumn, info As FooterCellInfo)
            Me.Column = column : Me.Info = info
        End Sub
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Info As FooterCellInfo
        Public Property Handled As Boolean
    End Class

    Public Class ColumnHeaderInfo
        Public Property AllowColoring As Boolean
        Public Property Caption As String
    End Class

    Public Class ColumnHeaderCustomDrawEventArgs
        Inherits EventArgs
        Public Sub New(column As GridColumn, appearance As AppearanceObject, info As ColumnHeaderInfo)
            Me.Column = column : Me.Appearance = appearance : Me.Info = info
        End Sub
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property Info As ColumnHeaderInfo
        Public Property Handled As Boolean
    End Class

    ''' <summary>The appearances of the parts of a grid view.</summary>
    Public Class GridViewAppearances
        Public ReadOnly Property ColumnFilterButton As New AppearanceObject
        Public ReadOnly Property ColumnFilterButtonActive As New AppearanceObject
        Public ReadOnly Property Empty As New AppearanceObject
        Public ReadOnly Property EvenRow As New AppearanceObject
        Public ReadOnly Property FilterCloseButton As New AppearanceObject
        Public ReadOnly Property FilterPanel As New AppearanceObject
        Public ReadOnly Property FixedLine As New AppearanceObject
        Public ReadOnly Property FocusedCell As New AppearanceObject
        Public ReadOnly Property FocusedRow As New AppearanceObject
        Public ReadOnly Property FooterPanel As New AppearanceObject
        Public ReadOnly Property GroupButton As New AppearanceObject
        Public ReadOnly Property GroupFooter As New AppearanceObject
        Public ReadOnly Property GroupPanel As New AppearanceObject
        Public ReadOnly Property GroupRow As New AppearanceObject
        Public ReadOnly Property HeaderPanel As New AppearanceObject
        Public ReadOnly Property HideSelectionRow As New AppearanceObject
        Public ReadOnly Property HorzLine As New AppearanceObject
        Public ReadOnly Property OddRow As New AppearanceObject
        Public ReadOnly Property Preview As New AppearanceObject
        Public ReadOnly Property Row As New AppearanceObject
        Public ReadOnly Property RowSeparator As New AppearanceObject
        Public ReadOnly Property SelectedRow As New AppearanceObject
        Public ReadOnly Property TopNewRow As New AppearanceObject
        Public ReadOnly Property VertLine As New AppearanceObject
    End Class

    Public Class GridOptionsView
        Friend View As DevExpress.XtraGrid.Views.Base.ColumnView
        Private m_ShowFooter As Boolean
        Public Property ShowFooter As Boolean
            Get
                Return m_ShowFooter
            End Get
            Set(value As Boolean)
                m_ShowFooter = value
                View?.LayoutChanged()
            End Set
        End Property
        Public Property ColumnHeaderAutoHeight As DefaultBoolean = DefaultBoolean.Default
        Public Property ColumnAutoWidth As Boolean = True
        Public Property GroupFooterShowMode As GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
        Public Property ShowFilterPanelMode As DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode
        Public Property ShowGroupPanel As Boolean = True
        Public Property NewItemRowPosition As NewItemRowPosition = NewItemRowPosition.None
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property EnableAppearanceOddRow As Boolean
        Public Property ShowGroupPanelColumnsAsSingleRow As Boolean
    End Class

    Public Class GridOptionsMenu
        Public Property ShowConditionalFormattingItem As Boolean
        Public Property ShowGroupSummaryEditorItem As Boolean
        Public Property ShowFooterItem As Boolean
        Public Property ShowGroupSortSummaryItems As Boolean = True
    End Class

    Public Class GridOptionsSelection
        Friend View As DevExpress.XtraGrid.Views.Base.ColumnView
        Private m_MultiSelect As Boolean
        Private m_MultiSelectMode As GridMultiSelectMode
        Private m_CheckBoxSelectorField As String = ""
        Public Property InvertSelection As Boolean

        Public Property MultiSelect As Boolean
            Get
                Return m_MultiSelect
            End Get
            Set(value As Boolean)
                m_MultiSelect = value
                View?.LayoutChanged()
            End Set
        End Property

        Public Property MultiSelectMode As GridMultiSelectMode
            Get
                Return m_MultiSelectMode
            End Get
            Set(value As GridMultiSelectMode)
                m_MultiSelectMode = value
                View?.LayoutChanged()
            End Set
        End Property

        Public Property CheckBoxSelectorField As String
            Get
                Return m_CheckBoxSelectorField
            End Get
            Set(value As String)
                m_CheckBoxSelectorField = If(value, "")
                View?.LayoutChanged()
            End Set
        End Property
    End Class

    Public Class GridOptionsFilter
        Public Property AllowFilterEditor As Boolean = True
    End Class

    Public Class GridOptionsCustomization
        Public Property AllowFilter As Boolean = True
        Public Property AllowSort As Boolean = True
    End Class

    Public Class GridOptionsDetail
        Public Property EnableMasterViewMode As Boolean = True
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Base

    Public Class ColumnViewOptionsBehavior
        Friend View As ColumnView
        Private m_Editable As Boolean = True
        Private m_ReadOnly As Boolean
        Public Property Editable As Boolean
            Get
                Return m_Editable
            End Get
            Set(value As Boolean)
                m_Editable = value
                View?.LayoutChanged()
            End Set
        End Property
        Public Property [ReadOnly] As Boolean
            Get
                Return m_ReadOnly
            End Get
            Set(value As Boolean)
                m_ReadOnly = value
                View?.LayoutChanged()
            End Set
        End Property
        Public Property AllowAddRows As DefaultBoolean = DefaultBoolean.Default
        Public Property AllowSortAnimation As DefaultBoolean = DefaultBoolean.Default
        Public Property AllowGroupExpandAnimation As DefaultBoolean = DefaultBoolean.Default
        Public Property AllowValidationErrors As Boolean = True
        Public Property FocusLeaveOnTab As Boolean
        Public Property AutoExpandAllGroups As Boolean
    End Class

    Public Class ViewPrintOptions
        Public Property RtfPageHeader As String = ""
        Public Property RtfPageFooter As String = ""
        Public Property PrintHeader As Boolean = True
        Public Property AutoWidth As Boolean = True
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Controls

    Public Class BaseContainerValidateEditorEventArgs
        Inherits EventArgs
        Public Sub New(value As Object)
            Me.Value = value
        End Sub
        Public Property Value As Object
        Public Property Valid As Boolean = True
        Public Property ErrorText As String = ""
    End Class

    Public Class ConvertEditValueEventArgs
        Inherits EventArgs
        Public Sub New(value As Object)
            Me.Value = value
        End Sub
        Public Property Value As Object
        Public Property Handled As Boolean
    End Class

End Namespace
