Namespace allaNia
''' <summary>
''' Company Group Sub Group List: the companies, groups and sub groups of the products, grouped by kind (ClassProcatFn.GetGrpList).
''' </summary>
Public Class ComGrpSgrplist
    ''' <summary>
    ''' Filled by GetGrpList and bound to the grid; it must carry the "Type" and "Name" columns that
    ''' Load_Details sets up.
    ''' </summary>
    Dim M_Dt As New DataTable
    Dim ProcatdataFn As New ClassProcatFn

    Private Sub ComGrpSgrplist_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub ComGrpSgrplist_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Do You Want to Exit", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = vbYes Then
                Me.Close()
            End If
        End If
    End Sub

    Private Sub ComGrpSgrplist_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Me.Width - 20
        Panel1.Height = Me.Height - 150
        GridControl1.Width = Panel1.Width - 15
        GridControl1.Height = Panel1.Height
    End Sub

    Private Sub Load_Details()
        ' Columns are cleared and the source is dropped so the grid builds fresh columns from the
        ' refilled table.
        GridView1.Columns.Clear()
        GridControl1.DataSource = Nothing
        DbService1.Url = m_URL
        ProcatdataFn.GetGrpList(M_Dt)
        GridControl1.DataSource = M_Dt
        GridControl1.MainView = GridView1
        ' GroupIndex 0 groups the rows by Type, and ExpandAllGroups opens every group so the rows
        ' show without clicking.
        GridView1.Columns("Type").GroupIndex = 0
        GridView1.Columns("Name").Width = 300
        GridView1.ExpandAllGroups()
        GridView1.Focus()
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' The button is disabled while the list loads, then enabled again.
        BtnOk.Enabled = False
        Call Load_Details()
        BtnOk.Enabled = True
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub
End Class
End Namespace
