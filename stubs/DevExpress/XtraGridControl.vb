' Stands in for DevExpress (DevExpress.XtraGrid.GridControl), which can't be had here. The control hosts a
' DataGridView that shows its main view's rows, a find box above it and a footer below it for the group
' summaries and totals; the grid's events are passed on to the view and to the control.
Imports System.ComponentModel
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid

    Public Class GridControl
        Inherits Control
        Implements ISupportInitialize

        Public Const InvalidRowHandle As Integer = -2147483648
        Public Const NewItemRowHandle As Integer = -2147483647
        Public Const AutoFilterRowHandle As Integer = -2147483646

        Private ReadOnly m_Grid As GridInnerView
        Private ReadOnly m_FindPanel As Panel
        Private ReadOnly m_FindBox As TextBox
        Private ReadOnly m_Footer As TextBox
        Private m_DataSource As Object
        Private m_MainView As BaseView
        Private m_LayoutPending As Boolean
        Private m_FooterPending As Boolean

        Public Sub New()
            m_Grid = New GridInnerView(Me) With {.Dock = DockStyle.Fill, .AutoGenerateColumns = False, .VirtualMode = True,
                .AllowUserToDeleteRows = False, .AllowUserToAddRows = False, .RowHeadersWidth = 24,
                .SelectionMode = DataGridViewSelectionMode.CellSelect, .Name = "Grid"}
            m_Footer = New TextBox With {.Dock = DockStyle.Bottom, .Multiline = True, .ReadOnly = True, .Visible = False,
                .ScrollBars = ScrollBars.Vertical, .TabStop = False, .Name = "Footer"}
            m_FindBox = New TextBox With {.Dock = DockStyle.Fill, .Name = "FindBox"}
            m_FindPanel = New Panel With {.Dock = DockStyle.Top, .Height = m_FindBox.PreferredHeight + 4, .Visible = False, .Padding = New Padding(2)}
            Dim findLabel As New Label With {.Text = "Find:", .Dock = DockStyle.Left, .AutoSize = True, .TextAlign = ContentAlignment.MiddleLeft}
            m_FindPanel.Controls.Add(m_FindBox)
            m_FindPanel.Controls.Add(findLabel)
            Controls.Add(m_Grid)
            Controls.Add(m_Footer)
            Controls.Add(m_FindPanel)
            AddHandler m_FindBox.TextChanged, Sub() TryCast(m_MainView, ColumnView)?.SetFindText(m_FindBox.Text)
            AddHandler m_FindBox.KeyDown, AddressOf FindBox_KeyDown
        End Sub

        Public ReadOnly Property ViewCollection As New List(Of BaseView)
        Public ReadOnly Property LevelTree As New GridLevelNode
        Public ReadOnly Property EmbeddedNavigator As New ControlNavigator
        Public ReadOnly Property LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel

        Friend ReadOnly Property InnerGrid As GridInnerView
            Get
                Return m_Grid
            End Get
        End Property

        Public Property DataSource As Object
            Get
                Return m_DataSource
            End Get
            Set(value As Object)
                m_DataSource = value
                If m_MainView IsNot Nothing Then m_MainView.Bind() Else m_Grid.DataSource = Nothing
            End Set
        End Property

        Public Property MainView As BaseView
            Get
                Return m_MainView
            End Get
            Set(value As BaseView)
                If value Is m_MainView Then Exit Property
                m_MainView = value
                If value IsNot Nothing Then
                    value.GridControl = Me
                    If Not ViewCollection.Contains(value) Then ViewCollection.Add(value)
                    m_Grid.DataSource = Nothing
                    m_Grid.Columns.Clear()
                    value.Bind()
                End If
            End Set
        End Property

        Friend ReadOnly Property MainColumnView As ColumnView
            Get
                Return TryCast(m_MainView, ColumnView)
            End Get
        End Property

        ''' <summary>Lays the grid out once the code that changed the view has finished.</summary>
        Friend Sub ScheduleLayout()
            If m_LayoutPending Then Exit Sub
            If IsHandleCreated Then
                m_LayoutPending = True
                BeginInvoke(New MethodInvoker(Sub()
                                                  m_LayoutPending = False
                                                  MainColumnView?.EnsureLayout()
                                              End Sub))
            End If
        End Sub

        Friend Sub BeginInvokeIfCreated(action As Action)
            If IsHandleCreated Then BeginInvoke(action) Else action()
        End Sub

        ''' <summary>Works the footer out again once the code that changed the data has finished (once for many changes).</summary>
        Friend Sub ScheduleFooter()
            If Not IsHandleCreated Then
                m_FooterPending = True
            ElseIf Not m_FooterPending Then
                m_FooterPending = True
                BeginInvoke(New MethodInvoker(Sub()
                                                  m_FooterPending = False
                                                  SetFooter(MainColumnView?.FooterText())
                                              End Sub))
            End If
        End Sub

        Friend Sub SetFooter(text As String)
            m_Footer.Text = If(text, "")
            Dim lines = If(text = "", 0, m_Footer.Lines.Length)
            m_Footer.Visible = lines > 0
            If lines > 0 Then m_Footer.Height = Math.Min(lines, Math.Max(2, Height \ 3 \ Math.Max(m_Footer.Font.Height, 1))) * m_Footer.Font.Height + 8
        End Sub

        Friend Sub ShowFindBox()
            m_FindPanel.Visible = True
        End Sub

        Private Sub FindBox_KeyDown(sender As Object, e As KeyEventArgs)
            If e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Enter Then
                m_Grid.Focus()
                e.Handled = True
            ElseIf e.KeyCode = Keys.Escape Then
                m_FindBox.Text = ""
            End If
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            ' The focused part of the grid answers to the grid's name, as the grid itself does.
            m_Grid.Name = Name
            MainColumnView?.EnsureLayout()
            If m_FooterPending Then
                m_FooterPending = False
                SetFooter(MainColumnView?.FooterText())
            End If
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            MyBase.OnLeave(e)
            MainColumnView?.CommitNewRow()
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            If m_Grid.CanFocus Then m_Grid.Focus()
        End Sub

        ''' <summary>Keys pressed in the grid: first the view's KeyDown, then the control's.</summary>
        Friend Sub GridKeyDown(e As KeyEventArgs)
            m_MainView?.RaiseKeyDown(e)
            If Not e.Handled Then OnKeyDown(e)
            If e.KeyCode = Keys.Space AndAlso Not e.Handled AndAlso m_Grid.CurrentCell IsNot Nothing AndAlso Not m_Grid.IsCurrentCellInEditMode Then
                MainColumnView?.ToggleSelector(m_Grid.CurrentCell.RowIndex, m_Grid.CurrentCell.ColumnIndex)
            End If
        End Sub

        Friend Sub GridKeyPress(e As KeyPressEventArgs)
            m_MainView?.RaiseKeyPress(e)
            If Not e.Handled Then OnKeyPress(e)
        End Sub

        Friend Sub GridClick(e As EventArgs)
            m_MainView?.RaiseClick(e)
            OnClick(e)
            If m_Grid.ClickedCell.X >= 0 AndAlso m_Grid.ClickedCell.Y >= 0 Then MainColumnView?.ToggleSelector(m_Grid.ClickedCell.Y, m_Grid.ClickedCell.X)
        End Sub

        Friend Sub GridDoubleClick(e As EventArgs)
            m_MainView?.RaiseDoubleClick(e)
            OnDoubleClick(e)
        End Sub

        ''' <summary>
        ''' Empty in this stub, so whatever is set between BeginInit and EndInit takes effect at
        ''' once. DevExpress's GridControl instead holds back its initialization until EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ''' <summary>
        ''' Does nothing here. The layout is instead queued through ScheduleLayout, or run from
        ''' OnHandleCreated once the handle exists.
        ''' </summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>The DataGridView inside a GridControl.</summary>
    Friend Class GridInnerView
        Inherits DataGridView

        Private ReadOnly m_Owner As GridControl

        Public Sub New(owner As GridControl)
            m_Owner = owner
        End Sub

        Private ReadOnly Property View As ColumnView
            Get
                Return m_Owner.MainColumnView
            End Get
        End Property

        Protected Overrides Sub OnCellFormatting(e As DataGridViewCellFormattingEventArgs)
            MyBase.OnCellFormatting(e)
            View?.FormatCell(e)
        End Sub

        Protected Overrides Sub OnCellValueNeeded(e As DataGridViewCellValueEventArgs)
            MyBase.OnCellValueNeeded(e)
            View?.CellValueNeeded(e)
        End Sub

        Protected Overrides Sub OnCellValuePushed(e As DataGridViewCellValueEventArgs)
            MyBase.OnCellValuePushed(e)
            View?.CellValuePushed(e)
        End Sub

        Protected Overrides Sub OnCellPainting(e As DataGridViewCellPaintingEventArgs)
            If e.RowIndex = -1 AndAlso e.ColumnIndex >= 0 AndAlso View IsNot Nothing Then
                Dim c = View.GridColumnOf(Me, e.ColumnIndex)
                If c IsNot Nothing Then View.StyleHeader(c, e.CellStyle)
            End If
            MyBase.OnCellPainting(e)
        End Sub

        Protected Overrides Sub OnCurrentCellChanged(e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            View?.CurrentCellMoved()
        End Sub

        Protected Overrides Sub OnEditingControlShowing(e As DataGridViewEditingControlShowingEventArgs)
            MyBase.OnEditingControlShowing(e)
            View?.EditorShown(e.Control)
        End Sub

        Protected Overrides Sub OnCellEndEdit(e As DataGridViewCellEventArgs)
            MyBase.OnCellEndEdit(e)
            View?.EditorClosed()
        End Sub

        Protected Overrides Sub OnCellValidating(e As DataGridViewCellValidatingEventArgs)
            ' The grid takes the focus from its editor before the editor is removed: Mono would hand it to the
            ' form's next control (validating that one) on the way back to the grid.
            If EditingControl IsNot Nothing AndAlso GetContainerControl()?.ActiveControl Is EditingControl Then Focus()
            MyBase.OnCellValidating(e)
            If View IsNot Nothing AndAlso Not e.Cancel Then View.ValidateEdit(e)
        End Sub

        Protected Overrides Sub OnCellParsing(e As DataGridViewCellParsingEventArgs)
            MyBase.OnCellParsing(e)
            View?.ParseEdit(e)
        End Sub

        ''' <summary>
        ''' The base method is not called. So DataGridView's DataError event is never raised and its
        ''' default error dialog never shows, whatever displayErrorDialogIfNoHandler says.
        ''' </summary>
        Protected Overrides Sub OnDataError(displayErrorDialogIfNoHandler As Boolean, e As DataGridViewDataErrorEventArgs)
            ' A value that doesn't fit the column is refused: the editor stays open, as the grid does.
            e.ThrowException = False
            e.Cancel = True
            If e.RowIndex >= 0 AndAlso e.RowIndex < Rows.Count Then Rows(e.RowIndex).ErrorText = e.Exception?.Message
        End Sub

        Protected Overrides Sub OnColumnHeaderMouseClick(e As DataGridViewCellMouseEventArgs)
            MyBase.OnColumnHeaderMouseClick(e)
            If e.Button = MouseButtons.Left AndAlso e.ColumnIndex >= 0 AndAlso Columns(e.ColumnIndex).SortMode = DataGridViewColumnSortMode.Programmatic Then
                View?.SortBy(View.GridColumnOf(Me, e.ColumnIndex))
            End If
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If e.KeyCode = Keys.Enter AndAlso Not e.Control AndAlso Not e.Alt Then
                EnterKey(e.KeyData)
                e.Handled = True
                Exit Sub
            End If
            If e.KeyCode = Keys.Down Then View?.CommitNewRow()
            m_Owner.GridKeyDown(e)
            If Not e.Handled Then MyBase.OnKeyDown(e)
        End Sub

        ''' <summary>Enter opens the cell's editor, or posts the edited value, and stays in the cell; the view's
        ''' KeyDown sees it (after the value is posted).</summary>
        Private Sub EnterKey(keyData As Keys)
            If IsCurrentCellInEditMode Then
                If Not EndEdit() OrElse IsCurrentCellInEditMode Then Exit Sub
                View?.CommitNewRow()
                m_Owner.GridKeyDown(New KeyEventArgs(keyData))
                Exit Sub
            End If
            View?.CommitNewRow()
            Dim e As New KeyEventArgs(keyData)
            m_Owner.GridKeyDown(e)
            If Not e.Handled AndAlso CurrentCell IsNot Nothing AndAlso Not CurrentCell.ReadOnly Then BeginEdit(True)
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            m_Owner.GridKeyPress(e)
            If Not e.Handled Then MyBase.OnKeyPress(e)
        End Sub

        ''' <summary>Escape outside an edit is the grid's own key: it reaches KeyDown as any key, the form's
        ''' KeyPreview first, then the view.</summary>
        Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
            Return keyData = Keys.Escape AndAlso Not IsCurrentCellInEditMode OrElse MyBase.IsInputKey(keyData)
        End Function

        ''' <summary>Enter and Tab are taken by the DataGridView before KeyDown: the view sees them first.
        ''' Enter opens the cell's editor, or posts the edited value, and stays in the cell.</summary>
        Protected Overrides Function ProcessDialogKey(keyData As Keys) As Boolean
            Dim key = keyData And Keys.KeyCode
            If key = Keys.Enter AndAlso (keyData And (Keys.Control Or Keys.Alt)) = Keys.None Then
                EnterKey(keyData)
                Return True
            End If
            If Not IsCurrentCellInEditMode AndAlso key = Keys.Tab Then
                Dim e As New KeyEventArgs(keyData)
                m_Owner.GridKeyDown(e)
                If e.Handled OrElse e.SuppressKeyPress Then Return True
            End If
            Return MyBase.ProcessDialogKey(keyData)
        End Function

        ''' <summary>Down in an editor (which Mono's grid sees here first) posts the value, so that a line typed into the
        ''' new-item row joins the data, then moves down.</summary>
        Protected Overrides Function ProcessKeyPreview(ByRef m As Message) As Boolean
            If m.Msg <> &H100 OrElse (CType(m.WParam.ToInt32(), Keys) Or ModifierKeys) <> Keys.Down OrElse Not IsCurrentCellInEditMode Then Return MyBase.ProcessKeyPreview(m)
            If EndEdit() AndAlso Not IsCurrentCellInEditMode Then View?.CommitNewRow() : ProcessDataGridViewKey(New KeyEventArgs(Keys.Down))
            Return True
        End Function

        ''' <summary>The cell (column, row) the last mouse press was on; (-1, -1) outside the cells.</summary>
        Friend ClickedCell As New Point(-1, -1)

        Protected Overrides Sub OnCellMouseDown(e As DataGridViewCellMouseEventArgs)
            ClickedCell = New Point(e.ColumnIndex, e.RowIndex)
            MyBase.OnCellMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            ClickedCell = New Point(-1, -1)
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            m_Owner.GridClick(e)
        End Sub

        Protected Overrides Sub OnDoubleClick(e As EventArgs)
            MyBase.OnDoubleClick(e)
            m_Owner.GridDoubleClick(e)
        End Sub
    End Class

    ''' <summary>A text cell whose editor is the grid's TextBoxMaskBox.</summary>
    Friend Class MaskBoxCell
        Inherits DataGridViewTextBoxCell

        Public Sub New()
        End Sub

        Public Overrides Function Clone() As Object
            Dim c As New MaskBoxCell()
            c.Style = Style
            c.ValueType = ValueType
            Return c
        End Function

        Public Overrides ReadOnly Property EditType As Type
            Get
                Return GetType(DevExpress.XtraEditors.TextBoxMaskBox)
            End Get
        End Property
    End Class

End Namespace
