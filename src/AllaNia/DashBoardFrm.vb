Imports DevExpress.XtraGrid
Namespace allaNia
''' <summary>
''' Dash board of a branch's income, expenditure and profit between two dates, one row per month.
''' </summary>
Public Class DashBoardFrm

    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    Private Ddt As New DataTable

    ''' <summary>
    ''' Runs on every activation, not only the first, so the form is maximized again each time it
    ''' regains focus.
    ''' </summary>
    Private Sub DashBoardFrm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' The form takes the primary screen's working area, and the panel is 20 narrower and 150
    ''' shorter to leave room for the controls; the grid fills the panel. For example, a 1920 x 1040
    ''' working area gives a 1900 x 890 panel and grid.
    ''' </summary>
    Private Sub DashBoardFrm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Width - 20
        Panel1.Height = Height - 150
        GridControl1.Width = Panel1.Width
        GridControl1.Height = Panel1.Height
        ' The period defaults to the accounting start date through today.
        MskDtf.Value = m_Sysc.AcStartDate
        MskDtt.Value = Date.Today
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        DbService1.Url = m_URL
        ' The branch field shows only under branch accounting. A set m_BranchCode locks the field
        ' to that branch and shows its name, and a set m_UserBranch disables the field.
        If m_Sysc.BranchAccounting Then
            LblBc.Visible = True
            txtBc.Visible = True
            lblbr.Visible = True
            If Len(Trim(m_BranchCode)) <> 0 Then
                txtBc.ReadOnly = True
                txtBc.Text = m_BranchCode
                BrdataFn.GetBrmas(txtBc.Text, Brdata, DbService1)
                LblBc.Text = Brdata.Brnm
                txtBc.TabStop = False
            End If
            If Len(Trim(m_UserBranch)) <> 0 Then
                txtBc.Enabled = False
            End If
        Else
            txtBc.Text = m_DefaultBranch
        End If
    End Sub
    ''' <summary>
    ''' Escape asks before closing, with No as the default button. Enter acts as Tab except on a
    ''' button or DataGridView, which keep their own Enter.
    ''' </summary>
    Private Sub DashBoardFrm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Do You Want to Exit", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = vbYes Then
                Me.Close()
                Return
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is System.Windows.Forms.DataGridView Then
                Return
            Else
                SendKeys.Send("{tab}")
            End If
        End If
    End Sub

    ''' <summary>The service gives one row per month and kind (TYP); each kind becomes a column of the month's row.</summary>
    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Dim ds As New DataSet
        Dim Mrow As DataRow = Nothing
        ' The button is off while the service runs, so a second click cannot start another run.
        BtnOk.Enabled = False
        DbService1.Url = m_URL
        ' The table is rebuilt on each run, so an earlier result never mixes into this one.
        Ddt = New DataTable
        Ddt.Columns.Add(New DataColumn("Month", GetType(String)))
        Ddt.Columns.Add(New DataColumn("Income", GetType(Double)))
        Ddt.Columns.Add(New DataColumn("Expenditure", GetType(Double)))
        Ddt.Columns.Add(New DataColumn("Profit", GetType(Double)))
        ds = DbService1.GetINCOMEEXPPROFIT(m_Constring, Format(MskDtf.Value, "yyyy-MM-dd"), Format(MskDtt.Value, "yyyy-MM-dd"), Trim(txtBc.Text))
        For Each drow As DataRow In ds.Tables(0).Rows
            ' A new month row starts whenever MTH differs from the last row added, so service rows
            ' must arrive grouped by month. For example, (Jan, Income, 500), (Jan, Expenditure,
            ' 300), (Jan, Profit, 200), (Feb, Income, 100) gives Jan 500/300/200 and Feb 100/0/0.
            ' Kinds a month lacks stay 0.
            If Mrow Is Nothing OrElse RnullS(Mrow("Month")) <> RnullS(drow("MTH")) Then
                Mrow = Ddt.Rows.Add(RnullS(drow("MTH")), 0, 0, 0)
            End If
            ' TYP must equal one of the column names Income, Expenditure or Profit. A later row of
            ' the same month and kind overwrites the earlier amount.
            Mrow(RnullS(drow("TYP"))) = rnull(drow("AMT"))
        Next
        ' The columns are cleared so the grid builds them afresh from Ddt, and the loop below can
        ' find them by name.
        GridView1.Columns.Clear()
        GridControl1.DataSource = Ddt
        GridControl1.MainView = GridView1
        For Each Nm As String In New String() {"Income", "Expenditure", "Profit"}
            GridView1.Columns(Nm).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            ' With m_IDecpos = 2 the format is "N2", so 1234.5 shows as 1,234.50, and the footer
            ' sum uses the same places.
            GridView1.Columns(Nm).DisplayFormat.FormatString = "N" + Trim(Str(m_IDecpos))
            GridView1.Columns(Nm).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns(Nm).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            CType(GridView1.Columns.ColumnByFieldName(Nm), Columns.GridColumn).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            CType(GridView1.Columns.ColumnByFieldName(Nm), Columns.GridColumn).SummaryItem.DisplayFormat = "{0:n" + m_IDecpos.ToString + "}"
        Next
        GridView1.Focus()
        BtnOk.Enabled = True
    End Sub

    ''' <summary>
    ''' Profit cells are red below zero and green at zero or above. The Try lets painting go on if
    ''' the value cannot be read.
    ''' </summary>
    Private Sub GridView1_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        Try
            If e.Column.FieldName = "Profit" Then
                If rnull(GridView1.GetRowCellValue(e.RowHandle, "Profit")) < 0 Then
                    e.Appearance.ForeColor = Color.Red
                Else
                    e.Appearance.ForeColor = Color.Green
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The printed header is the firm name, then the period in dd/MM/yyyy.
        GridView1.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Income Expenditure Profit from " & Format(MskDtf.Value, "dd/MM/yyyy") & " To " & Format(MskDtt.Value, "dd/MM/yyyy")
        GridView1.ShowRibbonPrintPreview()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                ' F3 calls m_SrchBranch with txtBc, and any error it raises is ignored.
                m_SrchBranch(txtBc, "")
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' An empty code passes. An unknown code cancels validation so focus stays in the field, and a
    ''' known one puts the branch name in LblBc.
    ''' </summary>
    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try
            If Len(Trim(txtBc.Text)) = 0 Then
                Return
            End If
            BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, DbService1)
            If Not Brdata.BrExists Then
                e.Cancel = True
                Return
            Else
                LblBc.Text = Brdata.Brnm
            End If
        Catch
        End Try
    End Sub
End Class
End Namespace
