Imports System.Reflection

''' <summary>What the area tests share: keys, clicks and boxes left as a user does, the screen a menu item opens,
''' and the database read back through the program's own client.</summary>
Public Module Screens
    Private Const Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance

    ''' <summary>Clicks the menu item and returns the screen of type T that it opened.</summary>
    Public Function OpenFrom(Of T As Form)(item As ToolStripMenuItem) As T
        item.PerformClick()
        Ui.Until(Function() Ui.Open(Of T)() IsNot Nothing)
        Dim f = Ui.Open(Of T)()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Runs statements of literal values made by the test through the program's client (fbUPDAquery), each asserted done.</summary>
    Public Sub Exec(ParamArray sqls() As String)
        Dim Srv As New DBService.DBService With {.Url = m_URL}
        For Each s In sqls
            Assert.True(Srv.fbUPDAquery(m_Constring, s, "", ""), s)
        Next
    End Sub

    ''' <summary>The rows of a query run by the program's client (fvGetAQUERY) on the given catalog.</summary>
    Public Function Rows(sql As String, Optional cons As String = Nothing) As DataRowCollection
        Dim Srv As New DBService.DBService With {.Url = m_URL}
        Return Srv.fvGetAQUERY(If(cons, m_Constring), sql, "QUERY_USER", "QUERY_PASSWORD").Tables(0).Rows
    End Function

    ''' <summary>The first column of the first row, trimmed, or Nothing.</summary>
    Public Function Scalar(sql As String, Optional cons As String = Nothing) As String
        Dim r = Rows(sql, cons)
        Return If(r.Count = 0, Nothing, Trim(CStr(If(IsDBNull(r(0)(0)), "", r(0)(0)))))
    End Function

    ''' <summary>What the form's grid (its GridControl1 field) is bound to.</summary>
    Public Function GridSource(f As Form) As Object
        Dim g = f.GetType().GetField("GridControl1", Flags)
        Dim c As Object = If(g IsNot Nothing, g.GetValue(f), f.GetType().GetProperty("GridControl1", Flags).GetValue(f))
        Return c.GetType().GetProperty("DataSource").GetValue(c)
    End Function

    ''' <summary>Types text into a grid cell as a user does: the cell is made current, its editing box
    ''' gets the text and the grid commits the edit (EndEdit, as Enter does), raising its own events.</summary>
    Public Sub TypeCell(g As DataGridView, row As Integer, col As String, text As String)
        g.CurrentCell = g.Rows(row).Cells(col)
        g.BeginEdit(True)
        g.EditingControl.Text = text
        g.EndEdit()
        Application.DoEvents()
    End Sub

    ''' <summary>Presses key k in control c as the message loop hands a key to the focused control:
    ''' first its pre-processing (dialog keys), then its window procedure.</summary>
    Public Sub Key(c As Control, k As Keys)
        Dim m = Message.Create(c.Handle, &H100, New IntPtr(k), IntPtr.Zero)
        If Not c.PreProcessMessage(m) Then c.WindowTarget.OnMessage(m)
        Application.DoEvents()
    End Sub

    ''' <summary>Leaves box as a user does, with Tab (the box takes the focus first): the form
    ''' validates it on the focus change. True when the box keeps the focus (its check refused it); the
    ''' form's active control tells it too, since the window itself may have lost the X focus to a message box.</summary>
    Public Function Leave(box As Control) As Boolean
        If Not box.Focused Then box.Select()
        Key(box, Keys.Tab)
        Return box.Focused OrElse box.FindForm()?.ActiveControl Is box
    End Function

    ''' <summary>Types text into box as a user does (the box takes the focus, its text is replaced) and
    ''' leaves it with Tab (Leave): True when the box keeps the focus.</summary>
    Public Function TypeIn(box As Control, text As String) As Boolean
        box.Select()
        box.Text = text
        Return Leave(box)
    End Function

    ''' <summary>A left click (two when twice) at (x, y) of c as the window receives it from the
    ''' mouse, the pointer moved there first: the focus moves to c on the button's way down, which
    ''' runs the Validating of the box it leaves, and Mono clicks only when that let it go.</summary>
    Public Sub Click(c As Control, Optional x As Integer = 5, Optional y As Integer = 5, Optional twice As Boolean = False)
        Cursor.Position = c.PointToScreen(New Point(x, y))
        For Each msg In If(twice, {&H201, &H202, &H203, &H202}, {&H201, &H202})
            Dim m = Message.Create(c.Handle, msg, New IntPtr(If(msg = &H202, 0, 1)), New IntPtr((y << 16) Or x))
            c.WindowTarget.OnMessage(m)
        Next
        Application.DoEvents()
    End Sub

    ''' <summary>A click (or double-click) on cell (row, col) of a grid.</summary>
    Public Sub ClickCell(g As DataGridView, row As Integer, col As Integer, Optional twice As Boolean = False)
        Dim r = g.GetCellDisplayRectangle(col, row, False)
        Click(g, r.X + 5, r.Y + 5, twice)
    End Sub

    ''' <summary>Clicks a screen's hold button and returns the path of the file it held the bill in.</summary>
    Public Function Hold(save As Button) As String
        Dim folder = IO.Path.Combine(Application.StartupPath, "hold")
        Dim before = If(IO.Directory.Exists(folder), IO.Directory.GetFiles(folder), {})
        Click(save)
        Return IO.Directory.GetFiles(folder).Except(before).Single()
    End Function

    ''' <summary>Clicks a screen's recall button and takes the held file from its list with Enter.</summary>
    Public Sub Recall(recall As Button, list As ListBox, held As String)
        Click(recall)
        list.SelectedItem = IO.Path.GetFileName(held)
        Key(list, Keys.Enter)
    End Sub

    ''' <summary>Closes every screen the test opened, so the next test starts from the login.</summary>
    Public Sub CloseAll()
        For Each f In Application.OpenForms.OfType(Of Form)().Where(Function(x) x.GetType().Namespace = "allaNia" AndAlso TypeOf x IsNot allaNia.Mainform).ToList()
            f.AutoValidate = AutoValidate.Disable
            f.Close()
        Next
    End Sub
End Module
