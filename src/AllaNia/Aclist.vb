Imports DevExpress.XtraGrid.Views.Grid
Namespace allaNia
''' <summary>
''' Account master list (Reports > Account Master List): every account with its group, address and
''' phone, from the service's master list rpt_aclist, as Cuslist and Suplist list customers and
''' suppliers.
''' </summary>
Public Class Aclist
    ''' <summary>
    ''' Holds the first table of the last fetch; GridV binds the grid to it.
    ''' </summary>
    Dim M_Dt As New DataTable
    ''' <summary>
    ''' Row handle that GridV focuses after each load. Load sets it to 0 and nothing here changes
    ''' it, so the first row gets focus.
    ''' </summary>
    Dim Mrow As Integer

    Private Sub Aclist_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Aclist_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' DefaultButton2 makes No the default, so pressing Enter on the prompt keeps the form
            ' open.
            If (MsgBox(m_MsgExit, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2)) = MsgBoxResult.Yes Then
                Me.Close()
            End If
        End If
    End Sub

    Private Sub Aclist_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The panel and grid are sized from the working area. At 1920 by 1040 the panel is 1900 by
        ' 890 and the grid is 1885 wide.
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Me.Width - 20
        Panel1.Height = Me.Height - 150
        GridControl1.Width = Panel1.Width - 15
        GridControl1.Height = Panel1.Height
        ' Index 0 is the only view GridV configures. With any other index the grid is bound but
        ' its columns are left as they come.
        CmbView.SelectedIndex = 0
        Mrow = 0
    End Sub

    Private Sub Load_Details()
        Dim Ds As New DataSet
        ' Clearing the columns and the data source lets the grid build its columns again from the
        ' new table's schema.
        GridView1.Columns.Clear()
        GridControl1.DataSource = Nothing
        DbService1.Url = m_URL
        Ds = DbService1.fvGetMasterlist(m_Constring, "rpt_aclist", "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
        M_Dt = Ds.Tables(0)
        GridV()
    End Sub

    Private Sub GridV()
        GridControl1.DataSource = M_Dt
        ' An exception from any step, such as a column name missing from the table, is swallowed,
        ' and the remaining settings and the row focus are skipped.
        Try
            If (CmbView.SelectedIndex = 0) Then
                GridControl1.MainView = GridView1
                GridView1.Columns("CreditLimit").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                GridView1.Columns("CreditLimit").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns("CreditLimit").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                ' Str puts a leading space before a positive number, which Trim removes. With
                ' m_IDecpos = 2 this gives "N2".
                GridView1.Columns("CreditLimit").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
                GridView1.Columns("Name").Width = 150
                GridView1.Columns("Bank").Visible = False
                GridView1.Columns("Branch").Visible = False
                GridView1.Columns("DealerType").Visible = False
                GridView1.Columns("StateCode").Visible = False
                GridView1.Columns("InterState").Visible = False
                GridView1.Columns("RepCode").Visible = False
                GridView1.Columns("CreditPeriod").Visible = False
                GridView1.Columns("Discount").Visible = False
                GridView1.Columns("RegNo").Visible = False
                GridView1.FocusedRowHandle = Mrow
                GridView1.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        ' The button stays disabled while the service call runs, so a second click cannot start
        ' another load.
        BtnOk.Enabled = False
        Load_Details()
        BtnOk.Enabled = True
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The printed header is the firm name, then a line with m_Date in dd/MM/yyyy form.
        GridView1.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Account List as on " & Format(m_Date, "dd/MM/yyyy")
        GridView1.ShowRibbonPrintPreview()
    End Sub
End Class
End Namespace
