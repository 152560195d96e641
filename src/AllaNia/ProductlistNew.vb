Namespace allaNia
''' <summary>
''' Item List: every product with its company, group, sub group, pack, rates, tax and rack.
''' </summary>
Public Class ProductlistNew
    ''' <summary>
    ''' Holds the table from the last fetch, which is the grid's data source.
    ''' </summary>
    Dim M_Dt As New DataTable

    Private Sub ProductlistNew_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' The list is maximized each time the form is activated.
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub ProductlistNew_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' DefaultButton2 makes No the default answer, so a stray Enter does not close the
            ' list.
            If MsgBox("Do You Want to Exit", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = vbYes Then
                Me.Close()
            End If
        End If
    End Sub

    Private Sub ProductlistNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Example: a 1366x728 working area gives a 1346x578 panel and a 1331x578 grid.
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Me.Width - 20
        Panel1.Height = Me.Height - 150
        GridControl1.Width = Panel1.Width - 15
        GridControl1.Height = Panel1.Height
    End Sub

    Private Sub Load_Details()
        ' Clearing the columns first lets the grid build fresh columns from each new table.
        GridView1.Columns.Clear()
        GridControl1.DataSource = Nothing
        DbService1.Url = m_URL
        ' The first table of the returned data set becomes the grid's data source.
        M_Dt = DbService1.fvGetProductlist(m_Constring, "", "", "<service-user>", "<service-password>").Tables(0)
        GridControl1.DataSource = M_Dt
        GridControl1.MainView = GridView1
        ' This and the loop below need the result to have Name, Rate and MRP columns.
        GridView1.Columns("Name").Width = 250
        For Each Col As String In New String() {"Rate", "MRP"}
            GridView1.Columns(Col).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            ' Str puts a leading space before a positive number, so Trim is needed: m_IDecpos 2
            ' gives "N2", which shows 12.5 as 12.50.
            GridView1.Columns(Col).DisplayFormat.FormatString = "N" + Trim(Str(m_IDecpos))
            GridView1.Columns(Col).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns(Col).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Next
        GridView1.ExpandAllGroups()
        GridView1.Focus()
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' The button is off during the fetch so a second click cannot start another load.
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
