Imports DevExpress.XtraGrid
Namespace allaNia
''' <summary>
''' Fund flow of a branch between two dates: per balance sheet group its balance at the start and at
''' the end and the change as a source or an application of funds, with the period's Net Profit (a
''' source) or Net Loss (an application). Enter on a group shows its accounts; Escape goes back.
''' </summary>
Public Class Fundflow

    ''' <summary>
    ''' Brdata is filled by BrdataFn.GetBrmas for the branch looked up in Load and in
    ''' txtBc_Validating; its Brnm gives the branch label and its BrExists decides whether the
    ''' branch box may be left.
    ''' </summary>
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    ''' <summary>
    ''' Holds the grid's rows. Every Get_Fund call replaces it with a new table of six columns
    ''' (Code, Particulars, Opening, Closing, Source, Application), so account rows never mix with
    ''' group rows.
    ''' </summary>
    Private Fdt As New DataTable
    ' True while the accounts of a group are shown.
    Private Schflg As Boolean
    ''' <summary>
    ''' The row handle last focused in GridView1, kept by FocusedRowChanged so that Enter knows
    ''' which group to open.
    ''' </summary>
    Private Crow As Integer

    Private Sub Fundflow_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Fundflow_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The panel is made 20 narrower and 150 shorter than the form, and the grid fills the
        ' panel: a 1920x1040 working area gives a 1900x890 grid.
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Width - 20
        Panel1.Height = Height - 150
        GridControl1.Width = Panel1.Width
        GridControl1.Height = Panel1.Height
        ' By default the period runs from the accounting start date to today.
        MskDtf.Value = m_Sysc.AcStartDate
        MskDtt.Value = Date.Today
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        DbService1.Url = m_URL
        ' The branch box and its labels show only with branch accounting. A set m_BranchCode fixes
        ' the box to that branch and shows its name, and a set m_UserBranch also disables the box.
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
    Private Sub Fundflow_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' At group level Escape asks before closing. At account level it goes back to the
            ' groups instead.
            If Schflg = False Then
                If MsgBox("Do You Want to Exit", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = vbYes Then
                    Me.Close()
                    Return
                End If
            Else
                Schflg = False
                ' The groups must be fetched again because Fdt now holds only the accounts. They
                ' use the dates and branch as they stand now, which may differ from the first
                ' load.
                Get_Fund("")
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is System.Windows.Forms.DataGridView Then
                Return
            Else
                ' Outside buttons, Enter acts as Tab and moves to the next control.
                SendKeys.Send("{tab}")
            End If
        End If
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' The button stays disabled during the load so that a second click cannot start another
        ' one. Clearing Schflg makes Get_Fund fetch the groups.
        BtnOk.Enabled = False
        Schflg = False
        Get_Fund("")
        BtnOk.Enabled = True
    End Sub

    ''' <summary>Loads the groups with the period's result (Grcod "") or the accounts of group Grcod.</summary>
    Private Sub Get_Fund(ByVal Grcod As String)
        Dim ds As New DataSet
        ' The dates go to the service as yyyy-MM-dd text, so 5 March of a year becomes
        ' "yyyy-03-05".
        Dim Dtf As String = Format(MskDtf.Value, "yyyy-MM-dd")
        Dim Dtt As String = Format(MskDtt.Value, "yyyy-MM-dd")
        DbService1.Url = m_URL
        Fdt = New DataTable
        Fdt.Columns.Add(New DataColumn("Code", GetType(String)))
        Fdt.Columns.Add(New DataColumn("Particulars", GetType(String)))
        Fdt.Columns.Add(New DataColumn("Opening", GetType(Double)))
        Fdt.Columns.Add(New DataColumn("Closing", GetType(Double)))
        Fdt.Columns.Add(New DataColumn("Source", GetType(Double)))
        Fdt.Columns.Add(New DataColumn("Application", GetType(Double)))
        ' Schflg chooses the query. When it is set, the accounts of Grcod are fetched (accod,
        ' acnm). When it is clear, the groups are fetched (grcod, grnm), followed by the result
        ' rows.
        If Schflg Then
            ds = DbService1.FvGetFUNDFLOWSCH(m_Constring, Dtf, Dtt, Trim(txtBc.Text), Grcod, "service_user", "<SERVICE_PASSWORD>")
            For Each drow As DataRow In ds.Tables(0).Rows
                Fdt.Rows.Add(RnullS(drow("accod")), RnullS(drow("acnm")), rnull(drow("opb")), rnull(drow("clb")), rnull(drow("source")), rnull(drow("application")))
            Next
        Else
            ds = DbService1.FvGetFUNDFLOWGRP(m_Constring, Dtf, Dtt, Trim(txtBc.Text), "service_user", "<SERVICE_PASSWORD>")
            For Each drow As DataRow In ds.Tables(0).Rows
                Fdt.Rows.Add(RnullS(drow("grcod")), RnullS(drow("grnm")), rnull(drow("opb")), rnull(drow("clb")), rnull(drow("source")), rnull(drow("application")))
            Next
            ds = DbService1.FvGetFUNDFLOWSUM(m_Constring, Dtf, Dtt, Trim(txtBc.Text), "service_user", "<SERVICE_PASSWORD>")
            For Each drow As DataRow In ds.Tables(0).Rows
                ' The result rows are given an empty Code, so Enter on them opens nothing;
                ' GridView1_KeyDown returns on an empty code.
                Fdt.Rows.Add("", RnullS(drow("grnm")), rnull(drow("opb")), rnull(drow("clb")), rnull(drow("source")), rnull(drow("application")))
            Next
        End If
        ' The columns are cleared so that the grid builds them again from the new Fdt.
        GridView1.Columns.Clear()
        GridControl1.DataSource = Fdt
        GridControl1.MainView = GridView1
        For Each Nm As String In New String() {"Opening", "Closing", "Source", "Application"}
            GridView1.Columns(Nm).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            ' With m_IDecpos 2 the format is "N2", which shows 1234.5 as 1,234.50.
            GridView1.Columns(Nm).DisplayFormat.FormatString = "N" + Trim(Str(m_IDecpos))
            GridView1.Columns(Nm).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns(Nm).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Next
        ' Only Source and Application get footer totals; the opening and closing balances are not
        ' summed.
        For Each Nm As String In New String() {"Source", "Application"}
            CType(GridView1.Columns.ColumnByFieldName(Nm), Columns.GridColumn).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            CType(GridView1.Columns.ColumnByFieldName(Nm), Columns.GridColumn).SummaryItem.DisplayFormat = "{0:n" + m_IDecpos.ToString + "}"
        Next
        GridView1.Columns("Particulars").Width = 300
        ' The first row is focused, so Enter works straight after a load.
        GridView1.FocusedRowHandle = 0
        GridView1.Focus()
    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        Crow = e.FocusedRowHandle
    End Sub

    ''' <summary>Enter on a group row shows its accounts; the Net Profit or Net Loss row has no code.</summary>
    Private Sub GridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyDown
        ' Enter opens a group only at group level; at account level it does nothing. The code is
        ' read from the row held in Crow.
        If e.KeyCode = Keys.Enter And Schflg = False Then
            Dim Code As String = Trim(RnullS(GridView1.GetRowCellValue(Crow, "Code")))
            If Code = "" Then Return
            ' The flag is set before the call because Get_Fund reads it to choose the accounts
            ' query.
            Schflg = True
            Get_Fund(Code)
        End If
    End Sub

    Private Sub GridView1_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Try
            If e.Column.ToString = "Source" Or e.Column.ToString = "Application" Then
                ' A zero in Source or Application shows as blank, so each row shows figures only
                ' on the side its change falls.
                If rnull(e.Value) = 0.0 Then
                    e.DisplayText = ""
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The print header is the firm name, then on a new line the period with both dates in
        ' dd/MM/yyyy.
        GridView1.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Fund Flow from " & Format(MskDtf.Value, "dd/MM/yyyy") & " To " & Format(MskDtt.Value, "dd/MM/yyyy")
        GridView1.ShowRibbonPrintPreview()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                ' F3 opens the branch search for txtBc.
                m_SrchBranch(txtBc, "")
            End If
        Catch
        End Try
    End Sub

    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try
            ' An empty box passes. An unknown branch cancels, so focus stays in the box. A known
            ' branch shows its name.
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
