' Stands in for the KtFlex ActiveX grid (the VB6 OCX that aximp wrapped as AxProject1.AxKtFlex).
' ActiveX isn't available here, so this is a plain WinForms control over a DataGridView with the
' members and events the entry forms use: a text matrix whose row 0 is the header when FixedRows = 1,
' Rows/Cols resized by assignment, a cursor (Row/Col) that Enter/Tab move past hidden and SkipCol
' columns, an in-cell editor whose text is CtlText, and KtValidate raised when an edit is committed
' (the handler may set Valid = False to keep the cursor in the cell).
Imports System.ComponentModel
Imports System.Globalization

Namespace AxProject1

    ''' <summary>Arguments of KeyDownEvent: the key's code and the shift state (1 Shift, 2 Ctrl, 4 Alt).</summary>
    Public Class __KtFlex_KeyDownEvent
        Public keyCode As Short
        Public shift As Short
        Public Sub New(ByVal keyCode As Short, ByVal shift As Short)
            Me.keyCode = keyCode
            Me.shift = shift
        End Sub
    End Class

    ''' <summary>Arguments of KeyUpEvent.</summary>
    Public Class __KtFlex_KeyUpEvent
        Public keyCode As Short
        Public shift As Short
        Public Sub New(ByVal keyCode As Short, ByVal shift As Short)
            Me.keyCode = keyCode
            Me.shift = shift
        End Sub
    End Class

    Public Delegate Sub __KtFlex_KeyDownEventHandler(ByVal sender As Object, ByVal e As __KtFlex_KeyDownEvent)
    Public Delegate Sub __KtFlex_KeyUpEventHandler(ByVal sender As Object, ByVal e As __KtFlex_KeyUpEvent)

    ''' <summary>
    ''' The grid itself. The accessor spellings get_/set_TextMatrix, set_ColWidth and
    ''' set_ColAlignment are declared in AxKtFlex, since a class cannot hold a property and a method
    ''' of its accessor's name side by side.
    ''' </summary>
    Public Class AxKtFlexGrid
        Inherits UserControl
        Implements ISupportInitialize

        Private Const DefaultWidth As Integer = 1000
        Private Const TwipsPerPixel As Integer = 15

        Private ReadOnly m_Cells As New List(Of List(Of String))
        Private m_Cols As Integer = 2
        Private m_Row As Integer = 1
        Private m_Col As Integer = 1
        Private m_FixedRows As Integer = 1
        Private ReadOnly m_Widths As New Dictionary(Of Integer, Integer)
        Private ReadOnly m_Align As New Dictionary(Of Integer, Integer)
        Private ReadOnly m_Format As New Dictionary(Of Integer, Integer())
        Private m_SkipCol As String = ""
        Private m_CtlText As String = ""
        Private m_Valid As Boolean = True
        Private m_ValidChar As String = ""
        Private m_BackColorFixed As Integer = ColorTranslator.ToOle(SystemColors.Control)
        Private m_CellFontSize As Single = 9
        Private m_OcxState As AxHost.State
        Private m_Editing As Boolean
        Private m_Syncing As Integer
        Private m_Moving As Boolean
        Private m_Committing As Boolean
        Private m_Entered As Boolean
        Private m_RaisingLostFocus As Boolean

        Private WithEvents View As KtGridView
        Private WithEvents Editor As KtEditor

        Public Event KeyDownEvent As __KtFlex_KeyDownEventHandler
        Public Event KeyUpEvent As __KtFlex_KeyUpEventHandler
        Public Event KtValidate As EventHandler
        Public Event RowColChange As EventHandler

        Public Sub New()
            View = New KtGridView With {
                .Owner = Me,
                .Dock = DockStyle.Fill,
                .ReadOnly = True,
                .EditMode = DataGridViewEditMode.EditProgrammatically,
                .AllowUserToAddRows = False,
                .AllowUserToDeleteRows = False,
                .AllowUserToResizeRows = False,
                .AllowUserToOrderColumns = False,
                .ColumnHeadersVisible = False,
                .RowHeadersVisible = False,
                .MultiSelect = False,
                .SelectionMode = DataGridViewSelectionMode.CellSelect,
                .BackgroundColor = SystemColors.Window,
                .StandardTab = False
            }
            View.RowTemplate.Height = 20
            Editor = New KtEditor With {.Owner = Me, .Visible = False, .BorderStyle = BorderStyle.FixedSingle}
            Controls.Add(Editor)
            Controls.Add(View)
            Size = New Size(300, 150)
            For i As Integer = 0 To 1
                m_Cells.Add(NewRow())
            Next
            SyncShape()
        End Sub

#Region "ISupportInitialize (the designers bracket the control's set-up with it)"
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
#End Region

#Region "Matrix"
        Private Function NewRow() As List(Of String)
            Dim r As New List(Of String)(m_Cols)
            For c As Integer = 1 To m_Cols
                r.Add("")
            Next
            Return r
        End Function

        Private Sub CheckCell(ByVal row As Integer, ByVal col As Integer)
            If row < 0 OrElse row >= m_Cells.Count OrElse col < 0 OrElse col >= m_Cols Then
                Throw New ArgumentOutOfRangeException("TextMatrix", "Subscript out of range (" & row & ", " & col & ")")
            End If
        End Sub

        ''' <summary>Text of a cell; row 0 is the header row when FixedRows = 1.</summary>
        Public Property TextMatrix(ByVal row As Integer, ByVal col As Integer) As String
            Get
                CheckCell(row, col)
                Return m_Cells(row)(col)
            End Get
            Set(ByVal value As String)
                CheckCell(row, col)
                If value Is Nothing Then value = ""
                m_Cells(row)(col) = value
                If row < View.RowCount AndAlso col < View.ColumnCount Then
                    m_Syncing += 1
                    Try
                        View.Rows(row).Cells(col).Value = value
                    Finally
                        m_Syncing -= 1
                    End Try
                End If
            End Set
        End Property

        ''' <summary>Number of rows, the fixed ones included. Assigning keeps the contents of the rows that stay.</summary>
        Public Property Rows As Integer
            Get
                Return m_Cells.Count
            End Get
            Set(ByVal value As Integer)
                If value < 0 Then value = 0
                If m_Editing Then CloseEditor()
                While m_Cells.Count < value
                    m_Cells.Add(NewRow())
                End While
                If m_Cells.Count > value Then m_Cells.RemoveRange(value, m_Cells.Count - value)
                SyncShape()
                ClampPosition()
            End Set
        End Property

        ''' <summary>Number of columns. Assigning keeps the contents of the columns that stay.</summary>
        Public Property Cols As Integer
            Get
                Return m_Cols
            End Get
            Set(ByVal value As Integer)
                If value < 0 Then value = 0
                If m_Editing Then CloseEditor()
                m_Cols = value
                For Each r As List(Of String) In m_Cells
                    While r.Count < value
                        r.Add("")
                    End While
                    If r.Count > value Then r.RemoveRange(value, r.Count - value)
                Next
                SyncShape()
                ClampPosition()
            End Set
        End Property

        ''' <summary>Rows at the top that show as headers (0 or 1 here).</summary>
        Public Property FixedRows As Integer
            Get
                Return m_FixedRows
            End Get
            Set(ByVal value As Integer)
                m_FixedRows = Math.Max(0, value)
                ApplyFixedStyle()
                ClampPosition()
            End Set
        End Property

        ''' <summary>Empties every cell; the numbers of rows and columns stay.</summary>
        Public Sub Clear()
            If m_Editing Then CloseEditor()
            For Each r As List(Of String) In m_Cells
                For c As Integer = 0 To r.Count - 1
                    r(c) = ""
                Next
            Next
            m_CtlText = ""
            m_Syncing += 1
            Try
                For Each vr As DataGridViewRow In View.Rows
                    For Each cell As DataGridViewCell In vr.Cells
                        cell.Value = ""
                    Next
                Next
            Finally
                m_Syncing -= 1
            End Try
        End Sub

        ''' <summary>Deletes a row; the rows below move up.</summary>
        Public Sub RemoveItem(ByVal index As Integer)
            If index < 0 OrElse index >= m_Cells.Count Then
                Throw New ArgumentOutOfRangeException("index", "Subscript out of range (" & index & ")")
            End If
            If m_Editing Then CloseEditor()
            m_Cells.RemoveAt(index)
            m_Syncing += 1
            Try
                If index < View.RowCount Then View.Rows.RemoveAt(index)
            Finally
                m_Syncing -= 1
            End Try
            SyncShape()
            ClampPosition()
        End Sub
#End Region

#Region "Columns"
        ''' <summary>Column width in twips; 0 hides the column.</summary>
        Public Property ColWidth(ByVal col As Integer) As Integer
            Get
                Dim w As Integer
                If m_Widths.TryGetValue(col, w) Then Return w
                Return DefaultWidth
            End Get
            Set(ByVal value As Integer)
                m_Widths(col) = value
                ApplyColumn(col)
            End Set
        End Property

        ''' <summary>Alignment of a column's text: 0-2 left, 3-5 centre, 6-8 right, 9 general.</summary>
        Public Property ColAlignment(ByVal col As Integer) As Integer
            Get
                Dim a As Integer
                If m_Align.TryGetValue(col, a) Then Return a
                Return 9
            End Get
            Set(ByVal value As Integer)
                m_Align(col) = value
                ApplyColumn(col)
            End Set
        End Property

        ''' <summary>
        ''' How typed text of a column is checked and shown: format as in the program's Flexsg.sgFormat
        ''' (1 dd/mm/yyyy, 2 dd/mm/yy, 3 mm/yyyy, 4 mm/yy, 5 hh:mm, 6 hh:mm:ss, 7 numeric with
        ''' decimals, 8 whole number, 9 general text), the longest text typed and the decimals.
        ''' </summary>
        Public Sub ColFormat(ByVal col As Integer, ByVal Format As Integer, Optional ByVal Length As Integer = 0, Optional ByVal Noofdecplace As Integer = 0)
            m_Format(col) = New Integer() {Format, Length, Noofdecplace}
            If (Format = 7 OrElse Format = 8) AndAlso Not m_Align.ContainsKey(col) Then m_Align(col) = 7
            ApplyColumn(col)
        End Sub

        ''' <summary>Columns the cursor passes over, as two-digit numbers separated by commas ("00,02,10").</summary>
        Public Property SkipCol As String
            Get
                Return m_SkipCol
            End Get
            Set(ByVal value As String)
                m_SkipCol = If(value, "")
            End Set
        End Property

        Private Function IsSkipped(ByVal col As Integer) As Boolean
            For Each part As String In m_SkipCol.Split(","c)
                Dim p As String = part.Trim()
                If p.Length > 0 AndAlso IsNumeric(p) AndAlso CInt(Val(p)) = col Then Return True
            Next
            Return False
        End Function

        Private Function IsShown(ByVal col As Integer) As Boolean
            Return col >= 0 AndAlso col < m_Cols AndAlso ColWidth(col) > 0
        End Function
#End Region

#Region "Editing"
        ''' <summary>Text of the cell editor (while editing), else the text last committed or set.</summary>
        Public Property CtlText As String
            Get
                If m_Editing Then Return Editor.Text
                Return m_CtlText
            End Get
            Set(ByVal value As String)
                m_CtlText = If(value, "")
                If m_Editing Then
                    Editor.Text = m_CtlText
                    Editor.SelectionStart = Editor.Text.Length
                End If
            End Set
        End Property

        ''' <summary>True opens the editor on the current cell with CtlText selected; False closes it unsaved.</summary>
        Public Property Edit As Boolean
            Get
                Return m_Editing
            End Get
            Set(ByVal value As Boolean)
                If value Then
                    OpenEditor(m_CtlText, True)
                ElseIf m_Editing Then
                    CloseEditor()
                End If
            End Set
        End Property

        ''' <summary>Set False by a KtValidate handler to refuse the edit: the cursor stays in the cell.</summary>
        Public Property Valid As Boolean
            Get
                Return m_Valid
            End Get
            Set(ByVal value As Boolean)
                m_Valid = value
            End Set
        End Property

        ''' <summary>Characters that may be typed into a cell; empty accepts all.</summary>
        Public Property ValidChar As String
            Get
                Return m_ValidChar
            End Get
            Set(ByVal value As String)
                m_ValidChar = If(value, "")
            End Set
        End Property

        Private Function Accepts(ByVal ch As Char) As Boolean
            If Char.IsControl(ch) Then Return True
            Return m_ValidChar.Length = 0 OrElse m_ValidChar.IndexOf(ch) >= 0
        End Function

        Private Function CanEditHere() As Boolean
            Return m_Row >= m_FixedRows AndAlso m_Row < m_Cells.Count AndAlso IsShown(m_Col)
        End Function

        Private Sub OpenEditor(ByVal text As String, ByVal selectAll As Boolean)
            If Not CanEditHere() Then Return
            ShowCurrent()
            Dim rect As Rectangle = View.GetCellDisplayRectangle(m_Col, m_Row, False)
            If rect.Width <= 0 Then rect = New Rectangle(0, 0, Math.Max(40, ColWidth(m_Col) \ TwipsPerPixel), View.RowTemplate.Height)
            Editor.Font = View.Font
            Editor.Bounds = New Rectangle(View.Left + rect.X, View.Top + rect.Y, rect.Width, Math.Max(rect.Height, Editor.PreferredHeight))
            Dim f As Integer() = Nothing
            Editor.MaxLength = If(m_Format.TryGetValue(m_Col, f) AndAlso f(1) > 0 AndAlso f(0) >= 7, f(1), 32767)
            Editor.TextAlign = If(ColAlignment(m_Col) >= 6 AndAlso ColAlignment(m_Col) <= 8, HorizontalAlignment.Right, HorizontalAlignment.Left)
            Editor.Text = text
            m_Editing = True
            Editor.Visible = True
            Editor.BringToFront()
            m_Moving = True
            Try
                Editor.Focus()
            Finally
                m_Moving = False
            End Try
            If selectAll Then
                Editor.SelectAll()
            Else
                Editor.SelectionStart = Editor.Text.Length
            End If
        End Sub

        ' The view takes the focus before the editor is hidden: a focused control that is hidden
        ' passes the focus (under Mono) to the form's first box, whose Validating and GotFocus
        ' handlers would run on every commit.
        Private Sub CloseEditor()
            Dim hadFocus As Boolean = Editor.Focused
            m_Editing = False
            If hadFocus Then
                m_Moving = True
                Try
                    View.Focus()
                Finally
                    m_Moving = False
                End Try
            End If
            Editor.Visible = False
        End Sub

        ''' <summary>
        ''' Writes the editor's text to the cell and raises KtValidate. Returns False (and keeps the
        ''' editor open with CtlText) when the handler set Valid = False.
        ''' </summary>
        Private Function CommitEdit() As Boolean
            Dim text As String = ApplyFormat(m_Col, Editor.Text)
            m_CtlText = text
            If m_Row < m_Cells.Count AndAlso m_Col < m_Cols Then TextMatrix(m_Row, m_Col) = text
            m_Valid = True
            m_Committing = True
            Try
                RaiseEvent KtValidate(Me, EventArgs.Empty)
            Finally
                m_Committing = False
            End Try
            If Not m_Valid Then
                If m_Editing Then
                    Editor.Text = m_CtlText
                    Editor.SelectAll()
                End If
                Return False
            End If
            If m_Editing Then CloseEditor()
            Return True
        End Function

        ''' <summary>Checks and shapes typed text the way ColFormat asked for.</summary>
        Private Function ApplyFormat(ByVal col As Integer, ByVal text As String) As String
            Dim f As Integer() = Nothing
            If text Is Nothing Then Return ""
            If Not m_Format.TryGetValue(col, f) OrElse text.Trim().Length = 0 Then Return text
            Select Case f(0)
                Case 7
                    Return Format(Val(text.Replace(",", "")), If(f(2) > 0, "0." & New String("0"c, f(2)), "0"))
                Case 8
                    Return Format(Math.Round(Val(text.Replace(",", ""))), "0")
                Case 1 To 6
                    Dim outFmt As String = {"dd/MM/yyyy", "dd/MM/yy", "MM/yyyy", "MM/yy", "HH:mm", "HH:mm:ss"}(f(0) - 1)
                    Dim inFmts As String() = {"dd/MM/yyyy", "d/M/yyyy", "dd-MM-yyyy", "d-M-yyyy", "ddMMyyyy", "dd/MM/yy", "d/M/yy", "dd-MM-yy", "ddMMyy",
                                              "MM/yyyy", "M/yyyy", "MMyyyy", "MM/yy", "MMyy", "HH:mm", "H:mm", "HHmm", "HH:mm:ss", "H:mm:ss", "HHmmss"}
                    Dim d As DateTime
                    If DateTime.TryParseExact(text.Trim(), inFmts, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then
                        Return d.ToString(outFmt, CultureInfo.InvariantCulture)
                    End If
                    Return text
                Case Else
                    If f(1) > 0 AndAlso text.Length > f(1) Then Return text.Substring(0, f(1))
                    Return text
            End Select
        End Function
#End Region

#Region "Cursor"
        ''' <summary>Current row.</summary>
        Public Property Row As Integer
            Get
                Return m_Row
            End Get
            Set(ByVal value As Integer)
                SetPosition(value, m_Col)
            End Set
        End Property

        ''' <summary>Current column.</summary>
        Public Property Col As Integer
            Get
                Return m_Col
            End Get
            Set(ByVal value As Integer)
                SetPosition(m_Row, value)
            End Set
        End Property

        Private Sub ClampPosition()
            Dim r As Integer = Math.Max(0, Math.Min(m_Row, m_Cells.Count - 1))
            If m_Cells.Count > m_FixedRows AndAlso r < m_FixedRows Then r = m_FixedRows
            Dim c As Integer = Math.Max(0, Math.Min(m_Col, m_Cols - 1))
            m_Row = r
            m_Col = c
            ShowCurrent()
        End Sub

        ''' <summary>Moves the cursor; RowColChange is raised when the cell changes.</summary>
        Private Sub SetPosition(ByVal r As Integer, ByVal c As Integer)
            r = Math.Max(0, Math.Min(r, m_Cells.Count - 1))
            c = Math.Max(0, Math.Min(c, m_Cols - 1))
            If r = m_Row AndAlso c = m_Col Then
                ShowCurrent()
                Return
            End If
            If m_Editing Then CloseEditor()
            m_Row = r
            m_Col = c
            m_CtlText = If(r < m_Cells.Count AndAlso c < m_Cols, m_Cells(r)(c), "")
            ShowCurrent()
            RaiseEvent RowColChange(Me, EventArgs.Empty)
        End Sub

        ''' <summary>
        ''' Moves to the next column that is shown and not skipped, on to the next row (added when needed):
        ''' to its first such column, or the same column when every shown column is skipped.
        ''' </summary>
        Private Sub MoveNext()
            Dim r As Integer = m_Row
            For c As Integer = m_Col + 1 To m_Cols - 1
                If IsShown(c) AndAlso Not IsSkipped(c) Then
                    SetPosition(r, c)
                    Return
                End If
            Next
            Dim first As Integer = FirstEntryCol()
            If first < 0 Then first = m_Col
            If r + 1 >= m_Cells.Count Then Rows = m_Cells.Count + 1
            SetPosition(r + 1, first)
        End Sub

        Private Sub MovePrevious()
            For c As Integer = m_Col - 1 To 0 Step -1
                If IsShown(c) AndAlso Not IsSkipped(c) Then
                    SetPosition(m_Row, c)
                    Return
                End If
            Next
            If m_Row - 1 >= m_FixedRows Then
                For c As Integer = m_Cols - 1 To 0 Step -1
                    If IsShown(c) AndAlso Not IsSkipped(c) Then
                        SetPosition(m_Row - 1, c)
                        Return
                    End If
                Next
            End If
        End Sub

        Private Function FirstEntryCol() As Integer
            For c As Integer = 0 To m_Cols - 1
                If IsShown(c) AndAlso Not IsSkipped(c) Then Return c
            Next
            Return -1
        End Function

        Private Sub MoveShownCol(ByVal stepBy As Integer)
            Dim c As Integer = m_Col + stepBy
            While c >= 0 AndAlso c < m_Cols
                If IsShown(c) Then
                    SetPosition(m_Row, c)
                    Return
                End If
                c += stepBy
            End While
        End Sub

        Private Sub ShowCurrent()
            If m_Row < 0 OrElse m_Row >= View.RowCount OrElse m_Col < 0 OrElse m_Col >= View.ColumnCount Then Return
            If Not View.Columns(m_Col).Visible Then Return
            m_Syncing += 1
            Try
                View.CurrentCell = View.Rows(m_Row).Cells(m_Col)
            Catch ex As InvalidOperationException
            Finally
                m_Syncing -= 1
            End Try
        End Sub
#End Region

#Region "Keyboard"
        Private Shared Function ShiftOf(ByVal keyData As Keys) As Short
            Dim s As Short = 0
            If (keyData And Keys.Shift) = Keys.Shift Then s = s Or 1S
            If (keyData And Keys.Control) = Keys.Control Then s = s Or 2S
            If (keyData And Keys.Alt) = Keys.Alt Then s = s Or 4S
            Return s
        End Function

        Friend Sub RaiseKeyDown(ByVal keyData As Keys)
            RaiseEvent KeyDownEvent(Me, New __KtFlex_KeyDownEvent(CShort(keyData And Keys.KeyCode), ShiftOf(keyData)))
        End Sub

        Friend Sub RaiseKeyUp(ByVal keyData As Keys)
            RaiseEvent KeyUpEvent(Me, New __KtFlex_KeyUpEvent(CShort(keyData And Keys.KeyCode), ShiftOf(keyData)))
        End Sub

        ''' <summary>Keys that move the cursor or end an edit, taken before the form sees them. True when handled.</summary>
        Friend Function NavigateKey(ByVal keyData As Keys, ByVal fromEditor As Boolean) As Boolean
            Dim key As Keys = keyData And Keys.KeyCode
            Dim shifted As Boolean = (keyData And Keys.Shift) = Keys.Shift
            Select Case key
                Case Keys.Enter, Keys.Tab
                    RaiseKeyDown(keyData)
                    If m_Editing AndAlso Not CommitEdit() Then Return True
                    If key = Keys.Tab AndAlso shifted Then MovePrevious() Else MoveNext()
                    Return True
                Case Keys.Escape
                    If Not m_Editing Then Return False
                    RaiseKeyDown(keyData)
                    CloseEditor()
                    Return True
                Case Keys.Up, Keys.Down
                    RaiseKeyDown(keyData)
                    If m_Editing AndAlso Not CommitEdit() Then Return True
                    If key = Keys.Up Then
                        If m_Row - 1 >= m_FixedRows Then SetPosition(m_Row - 1, m_Col)
                    ElseIf m_Row + 1 < m_Cells.Count Then
                        SetPosition(m_Row + 1, m_Col)
                    End If
                    Return True
                Case Keys.Left, Keys.Right, Keys.Home, Keys.End
                    If fromEditor Then Return False
                    RaiseKeyDown(keyData)
                    Select Case key
                        Case Keys.Left : MoveShownCol(-1)
                        Case Keys.Right : MoveShownCol(1)
                        Case Keys.Home : SetPosition(m_Row, 0) : If Not IsShown(0) Then MoveShownCol(1)
                        Case Keys.End : SetPosition(m_Row, m_Cols - 1) : If Not IsShown(m_Cols - 1) Then MoveShownCol(-1)
                    End Select
                    Return True
                Case Keys.PageUp, Keys.PageDown
                    If fromEditor Then Return False
                    RaiseKeyDown(keyData)
                    Dim pageRows As Integer = Math.Max(1, View.DisplayedRowCount(False))
                    Dim r As Integer = If(key = Keys.PageUp, m_Row - pageRows, m_Row + pageRows)
                    SetPosition(Math.Max(m_FixedRows, Math.Min(r, m_Cells.Count - 1)), m_Col)
                    Return True
            End Select
            Return False
        End Function

        Private Sub View_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles View.KeyDown
            RaiseKeyDown(e.KeyData)
            e.Handled = True
        End Sub

        Private Sub View_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles View.KeyUp
            RaiseKeyUp(e.KeyData)
        End Sub

        Private Sub View_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles View.KeyPress
            e.Handled = True
            If Char.IsControl(e.KeyChar) OrElse Not Accepts(e.KeyChar) Then Return
            OpenEditor(e.KeyChar.ToString(), False)
        End Sub

        ' While a cell is being edited the editing keys (Delete, Backspace, arrows, characters) stay
        ' the editor's; the function keys still reach the form (F3 searches with CtlText, F2 pastes).
        Private Sub Editor_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Editor.KeyDown
            If e.KeyCode >= Keys.F1 AndAlso e.KeyCode <= Keys.F24 Then RaiseKeyDown(e.KeyData)
        End Sub

        Private Sub Editor_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Editor.KeyUp
            RaiseKeyUp(e.KeyData)
        End Sub

        Private Sub Editor_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Editor.KeyPress
            If Not Accepts(e.KeyChar) Then e.Handled = True
        End Sub
#End Region

#Region "Mouse and focus"
        Private Sub View_CellMouseDown(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles View.CellMouseDown
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            If m_Editing AndAlso Not CommitEdit() Then Return
            Dim r As Integer = If(e.RowIndex < m_FixedRows AndAlso m_Cells.Count > m_FixedRows, m_FixedRows, e.RowIndex)
            SetPosition(r, e.ColumnIndex)
        End Sub

        Private Sub View_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles View.CellDoubleClick
            If e.RowIndex = m_Row AndAlso e.ColumnIndex = m_Col Then OpenEditor(m_Cells(m_Row)(m_Col), False)
        End Sub

        Private Sub View_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs) Handles View.CurrentCellChanged
            ' The view moves its own current cell (scrolling, clicks); the cursor stays ours.
            If m_Syncing > 0 OrElse View.CurrentCell Is Nothing Then Return
            If View.CurrentCell.RowIndex <> m_Row OrElse View.CurrentCell.ColumnIndex <> m_Col Then ShowCurrent()
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            If m_Editing Then Editor.Focus() Else View.Focus()
        End Sub

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            MyBase.OnEnter(e)
            m_Entered = True
        End Sub

        ''' <summary>Focus leaving the grid commits an open edit (KtValidate) and raises LostFocus.</summary>
        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            MyBase.OnLeave(e)
            If m_Committing Then Return
            If m_Editing Then
                CommitEdit()
                If m_Editing Then CloseEditor()
            End If
            If m_Entered Then
                m_Entered = False
                m_RaisingLostFocus = True
                Try
                    OnLostFocus(e)
                Finally
                    m_RaisingLostFocus = False
                End Try
            End If
        End Sub

        ' The control's own window only hands focus on to the view or the editor; its losing focus
        ' then is no LostFocus of the grid.
        Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
            If m_RaisingLostFocus Then MyBase.OnLostFocus(e)
        End Sub
#End Region

#Region "Look"
        ''' <summary>OLE colour of the header row.</summary>
        Public Property BackColorFixed As Integer
            Get
                Return m_BackColorFixed
            End Get
            Set(ByVal value As Integer)
                m_BackColorFixed = value
                ApplyFixedStyle()
            End Set
        End Property

        ''' <summary>Font size of the grid's text.</summary>
        Public Property CellFontSize As Single
            Get
                Return m_CellFontSize
            End Get
            Set(ByVal value As Single)
                If value <= 0 Then Return
                m_CellFontSize = value
                View.Font = New Font(View.Font.FontFamily, value)
                View.RowTemplate.Height = View.Font.Height + 6
            End Set
        End Property

        ''' <summary>The ActiveX control's saved state from the form's resources; kept and not used.</summary>
        Public Property OcxState As AxHost.State
            Get
                Return m_OcxState
            End Get
            Set(ByVal value As AxHost.State)
                ' Only the field is set: AxHost, which aximp wrappers derive from, uses OcxState
                ' to carry the ActiveX control's persisted state into that control, but this stub
                ' keeps no such control and nothing here reads the value except the getter.
                m_OcxState = value
            End Set
        End Property

        Private Sub SyncShape()
            m_Syncing += 1
            Try
                Dim cols As Integer = m_Cols
                Dim rows As Integer = If(cols = 0, 0, m_Cells.Count)
                If View.RowCount > rows Then View.RowCount = rows
                If View.ColumnCount <> cols Then
                    If cols = 0 Then View.RowCount = 0
                    View.ColumnCount = cols
                    For c As Integer = 0 To cols - 1
                        View.Columns(c).SortMode = DataGridViewColumnSortMode.NotSortable
                        ApplyColumn(c)
                    Next
                End If
                Dim was As Integer = View.RowCount
                If rows > was Then
                    View.Rows.Add(rows - was)
                    For r As Integer = was To rows - 1
                        Dim cells As List(Of String) = m_Cells(r)
                        For c As Integer = 0 To cols - 1
                            View.Rows(r).Cells(c).Value = cells(c)
                        Next
                    Next
                ElseIf View.ColumnCount > 0 Then
                    ' columns added to existing rows: their texts
                    For r As Integer = 0 To rows - 1
                        For c As Integer = 0 To cols - 1
                            If Not Object.Equals(View.Rows(r).Cells(c).Value, m_Cells(r)(c)) Then View.Rows(r).Cells(c).Value = m_Cells(r)(c)
                        Next
                    Next
                End If
                ApplyFixedStyle()
            Finally
                m_Syncing -= 1
            End Try
        End Sub

        Private Sub ApplyColumn(ByVal col As Integer)
            If col < 0 OrElse col >= View.ColumnCount Then Return
            Dim column As DataGridViewColumn = View.Columns(col)
            Dim w As Integer = ColWidth(col)
            m_Syncing += 1
            Try
                column.Visible = w > 0
                If w > 0 Then column.Width = Math.Max(5, w \ TwipsPerPixel)
                Dim a As Integer = ColAlignment(col)
                column.DefaultCellStyle.Alignment = If(a >= 6 AndAlso a <= 8, DataGridViewContentAlignment.MiddleRight,
                                                    If(a >= 3 AndAlso a <= 5, DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.MiddleLeft))
            Finally
                m_Syncing -= 1
            End Try
        End Sub

        Private Sub ApplyFixedStyle()
            Dim back As Color = ColorTranslator.FromOle(m_BackColorFixed)
            Dim fore As Color = If(back.GetBrightness() < 0.5F, Color.White, Color.Black)
            For r As Integer = 0 To View.RowCount - 1
                Dim vr As DataGridViewRow = View.Rows(r)
                If r < m_FixedRows Then
                    vr.DefaultCellStyle.BackColor = back
                    vr.DefaultCellStyle.ForeColor = fore
                    vr.DefaultCellStyle.SelectionBackColor = back
                    vr.DefaultCellStyle.SelectionForeColor = fore
                    vr.Frozen = True
                ElseIf r > m_FixedRows + 1 Then
                    Exit For
                Else
                    vr.Frozen = False
                    vr.DefaultCellStyle = New DataGridViewCellStyle()
                End If
            Next
        End Sub
#End Region

        ''' <summary>The DataGridView that shows the matrix; it hands navigation keys to the grid.</summary>
        Friend Class KtGridView
            Inherits DataGridView
            Friend Owner As AxKtFlexGrid

            Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
                If Owner IsNot Nothing AndAlso Owner.NavigateKey(keyData, False) Then Return True
                Return MyBase.ProcessCmdKey(msg, keyData)
            End Function

            Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
                If Owner IsNot Nothing AndAlso Owner.NavigateKey(keyData, False) Then Return True
                Return MyBase.ProcessDialogKey(keyData)
            End Function
        End Class

        ''' <summary>The in-cell editor.</summary>
        Friend Class KtEditor
            Inherits TextBox
            Friend Owner As AxKtFlexGrid

            Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
                If Owner IsNot Nothing AndAlso Owner.NavigateKey(keyData, True) Then Return True
                Return MyBase.ProcessCmdKey(msg, keyData)
            End Function

            Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
                Select Case keyData And Keys.KeyCode
                    Case Keys.Enter, Keys.Tab, Keys.Escape, Keys.Up, Keys.Down
                        Return True
                End Select
                Return MyBase.IsInputKey(keyData)
            End Function
        End Class
    End Class

    ''' <summary>The grid as the forms name it, with the accessor spellings of its indexed properties.</summary>
    Public Class AxKtFlex
        Inherits AxKtFlexGrid

        Public Shadows Function get_TextMatrix(ByVal row As Integer, ByVal col As Integer) As String
            Return TextMatrix(row, col)
        End Function

        Public Shadows Sub set_TextMatrix(ByVal row As Integer, ByVal col As Integer, ByVal value As String)
            TextMatrix(row, col) = value
        End Sub

        Public Shadows Sub set_ColWidth(ByVal col As Integer, ByVal value As Integer)
            ColWidth(col) = value
        End Sub

        Public Shadows Sub set_ColAlignment(ByVal col As Integer, ByVal value As Integer)
            ColAlignment(col) = value
        End Sub
    End Class

End Namespace
