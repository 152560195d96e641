Imports DevExpress.XtraGrid
Namespace allaNia
''' <summary>
''' Cash flow of a branch between two dates: the cash and bank balance at the start, the cash that
''' came in and went out per group of the accounts on the other side, and the balance at the end.
''' Enter on a group shows its accounts, Enter on an account its lines; Escape goes back a level.
''' </summary>
Public Class CashFlowNew

    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    ''' <summary>
    ''' Cdt holds the rows of the level on screen; Get_Flow either rebuilds it or replaces it with
    ''' the service's own table.
    ''' </summary>
    Private Cdt As New DataTable
    ' 0 the groups, 1 the accounts of Grcod, 2 the lines of Accod.
    Private Lvl As Integer
    ''' <summary>
    ''' Grcod is set when Enter is pressed at level 0 and Accod at level 1; both are kept while
    ''' moving back, so Escape from level 2 reloads the accounts of the same group.
    ''' </summary>
    Private Grcod As String
    Private Accod As String
    ''' <summary>
    ''' Crow is the handle of the focused row, updated on every focus change and read when Enter
    ''' drills down.
    ''' </summary>
    Private Crow As Integer

    Private Sub CashFlowNew_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub CashFlowNew_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Width - 20
        Panel1.Height = Height - 150
        GridControl1.Width = Panel1.Width
        GridControl1.Height = Panel1.Height
        MskDtf.Value = m_Sysc.AcStartDate
        MskDtt.Value = Date.Today
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        DbService1.Url = m_URL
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
    ''' At level 0 Escape asks before closing; at deeper levels it steps back one level and reloads
    ''' from the stored codes, so from level 2 it shows the accounts of Grcod again.
    ''' </summary>
    Private Sub CashFlowNew_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If Lvl = 0 Then
                If MsgBox("Do You Want to Exit", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = vbYes Then
                    Me.Close()
                    Return
                End If
            Else
                Lvl = Lvl - 1
                Get_Flow()
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter on a button or DataGridView is left alone; on other controls it is turned into
            ' Tab.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is System.Windows.Forms.DataGridView Then
                Return
            Else
                SendKeys.Send("{tab}")
            End If
        End If
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        BtnOk.Enabled = False
        ' Every OK starts again at the groups, whatever level was showing, and the button stays
        ' disabled while loading.
        Lvl = 0
        Get_Flow()
        BtnOk.Enabled = True
    End Sub

    ''' <summary>Loads the level in Lvl: the groups between the opening and closing balances, a group's accounts or an account's lines.</summary>
    Private Sub Get_Flow()
        Dim ds As New DataSet
        Dim Dtf As String = Format(MskDtf.Value, "yyyy-MM-dd")
        Dim Dtt As String = Format(MskDtt.Value, "yyyy-MM-dd")
        DbService1.Url = m_URL
        ' At level 2 the service's table is bound as it is, so it must carry Inflow, Outflow,
        ' s_vtyp and s_vou, because the code below refers to them by name.
        If Lvl = 2 Then
            ds = DbService1.FvGetCASHFLOWLED(m_Constring, Dtf, Dtt, Trim(txtBc.Text), Accod, "service_user", "<SERVICE_PASSWORD>")
            Cdt = ds.Tables(0)
        Else
            Cdt = New DataTable
            Cdt.Columns.Add(New DataColumn("Code", GetType(String)))
            Cdt.Columns.Add(New DataColumn("Particulars", GetType(String)))
            Cdt.Columns.Add(New DataColumn("Inflow", GetType(Double)))
            Cdt.Columns.Add(New DataColumn("Outflow", GetType(Double)))
            If Lvl = 0 Then
                ' The summary set is read positionally: row 0 gives the opening balance name and
                ' its inflow, row 1 the closing balance name and its outflow, so it needs at least
                ' two rows.
                Dim Sumds As DataSet = DbService1.FvGetCASHFLOWSUM(m_Constring, Dtf, Dtt, Trim(txtBc.Text), "service_user", "<SERVICE_PASSWORD>")
                ds = DbService1.FvGetCASHFLOWGROUP(m_Constring, Dtf, Dtt, Trim(txtBc.Text), "service_user", "<SERVICE_PASSWORD>")
                ' The opening balance comes first and the closing balance last, so that the
                ' Inflow total equals the Outflow total.
                Cdt.Rows.Add("", RnullS(Sumds.Tables(0).Rows(0)("grnm")), rnull(Sumds.Tables(0).Rows(0)("inflow")), 0)
                For Each drow As DataRow In ds.Tables(0).Rows
                    Cdt.Rows.Add(RnullS(drow("grcod")), RnullS(drow("grnm")), rnull(drow("inflow")), rnull(drow("outflow")))
                Next
                ' For example, an opening balance of 1,000, groups in 500 and out 800, and a
                ' closing balance of 700 give Inflow 1,000 + 500 = 1,500 and Outflow 800 + 700 =
                ' 1,500.
                Cdt.Rows.Add("", RnullS(Sumds.Tables(0).Rows(1)("grnm")), 0, rnull(Sumds.Tables(0).Rows(1)("outflow")))
            Else
                ds = DbService1.FvGetCASHFLOWSCH(m_Constring, Dtf, Dtt, Trim(txtBc.Text), Grcod, "service_user", "<SERVICE_PASSWORD>")
                For Each drow As DataRow In ds.Tables(0).Rows
                    Cdt.Rows.Add(RnullS(drow("accod")), RnullS(drow("acnm")), rnull(drow("inflow")), rnull(drow("outflow")))
                Next
            End If
        End If
        ' Columns are cleared so they are generated from the new Cdt, whose columns differ at
        ' level 2.
        GridView1.Columns.Clear()
        GridControl1.DataSource = Cdt
        GridControl1.MainView = GridView1
        For Each Nm As String In New String() {"Inflow", "Outflow"}
            GridView1.Columns(Nm).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns(Nm).DisplayFormat.FormatString = "N" + Trim(Str(m_IDecpos))
            GridView1.Columns(Nm).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns(Nm).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            ' Each amount column gets a footer sum; at level 0 the two sums match when the
            ' balances are consistent.
            CType(GridView1.Columns.ColumnByFieldName(Nm), Columns.GridColumn).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            CType(GridView1.Columns.ColumnByFieldName(Nm), Columns.GridColumn).SummaryItem.DisplayFormat = "{0:n" + m_IDecpos.ToString + "}"
        Next
        ' The voucher type and number columns exist only at level 2 and are hidden; at the other
        ' levels the Particulars column is widened.
        If Lvl = 2 Then
            GridView1.Columns("s_vtyp").Visible = False
            GridView1.Columns("s_vou").Visible = False
        Else
            GridView1.Columns("Particulars").Width = 300
        End If
        ' The first row gets focus and the grid is focused, so Enter and the arrow keys work at
        ' once on the new level.
        GridView1.FocusedRowHandle = 0
        GridView1.Focus()
    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        Crow = e.FocusedRowHandle
    End Sub

    ''' <summary>Enter on a group row shows its accounts, on an account row its lines; the balance rows have no code.</summary>
    Private Sub GridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyDown
        ' Drilling down works only from levels 0 and 1; level 2 is the deepest.
        If e.KeyCode = Keys.Enter And Lvl < 2 Then
            Dim Code As String = Trim(RnullS(GridView1.GetRowCellValue(Crow, "Code")))
            If Code = "" Then Return
            If Lvl = 0 Then
                Grcod = Code
            Else
                Accod = Code
            End If
            ' The level rises only after the code is stored, so Get_Flow reads the newly chosen
            ' Grcod or Accod.
            Lvl = Lvl + 1
            Get_Flow()
        End If
    End Sub

    ''' <summary>
    ''' Zero amounts in Inflow and Outflow are shown blank, so the opening row shows only its inflow
    ''' and the closing row only its outflow; any error is swallowed.
    ''' </summary>
    Private Sub GridView1_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Try
            If e.Column.ToString = "Inflow" Or e.Column.ToString = "Outflow" Then
                If rnull(e.Value) = 0.0 Then
                    e.DisplayText = ""
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' There is no cumulative option here, so the header always shows the From and To dates as
        ' dd/MM/yyyy.
        GridView1.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Cash Flow from " & Format(MskDtf.Value, "dd/MM/yyyy") & " To " & Format(MskDtt.Value, "dd/MM/yyyy")
        GridView1.ShowRibbonPrintPreview()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(txtBc, "")
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' An empty code is accepted without a lookup, an unknown code keeps focus in the box, and a
    ''' known code shows the branch name; an exception lets focus leave without a check.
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
