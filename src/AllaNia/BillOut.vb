' Builds an outstanding-bills report as of a chosen date and shows it in a grouped grid. Branch,
' account, group and salesman codes are checked against their master lookups as the user leaves
' each box. Load_Details then calls the web service, drops rows that fail the adjustment and
' minimum-age filters, fills M_Dt and totals the outstanding amount. The grid records the focused
' row in Crow, and pressing Enter on a row opens a voucher form through the shared m_Gvouno value.
' ExportTo saves a view in the format picked in CmbExport, and BtnStatement_Click builds a Crystal
' Reports statement with a subreport of post-dated cheque data.
Imports System.ComponentModel
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraPrinting
Namespace allaNia
Public Class BillOut
    Private Csrdata As New ClassStockReport
    Private Csrdatafn As New ClassStockReportfn
    Private ListDt As New DataTable
    Private ListString As String
    ''' <summary>
    ''' ExportTo uses this flag and LedFlg to choose the view to export: SchView wins when both
    ''' flags are true, and GridView1 is exported when neither is.
    ''' </summary>
    Private Schflg As Boolean
    Private LedFlg As Boolean
    Private Schcode As String
    Private LedCode As String
    Private Opt As String
    Private Repdata As New ClassSalesMan
    Private RepdataFn As New ClassSalesManFn
    Private Grdata As New ClassGrmas
    Private Grdatafn As New ClassGrmasFn
    Private Brdata As New ClassBrmas
    Private BrdataFn As New ClassBrmasFn
    ''' <summary>
    ''' Row handle of the focused grid row, set in GridView1_FocusedRowChanged and read by
    ''' GridView1_KeyDown to find the voucher to open.
    ''' </summary>
    Private Crow As Integer
    ''' <summary>
    ''' Report table rebuilt by each Load_Details call and bound as the grid's data source, so
    ''' earlier rows never carry over.
    ''' </summary>
    Private M_Dt As New DataTable
    Private Tpay As Double
    Private Trct As Double
    Private ProdDt As New DataTable
    Private Acdata As New ClassAcmas
    Private AcdataFn As New ClassAcmasFn
    Private Dtf As Date
    Private Dtt As Date
    Private Opb As Double
    Private Pdat As Date
    Private Acname As String
    Private LedDt As New DataTable
    Private Clb As Double
    Private Zflg As Double
    Private Ccol As Integer
    Private Srow As Integer
    Private Scol As Integer
    Private Lrow As Integer
    Private Lcol As Integer
    Private Ldt As New DataTable
    ''' <summary>
    ''' Running outstanding total for the current load; it feeds LblOut and LblBalance.
    ''' </summary>
    Private Tout As Double
    Private Limit As Double
    ''' <summary>
    ''' Resets the as-of date to today; the other filter boxes keep their values.
    ''' </summary>
    Public Sub Clearall()
        MskDtt.Value = Date.Today
    End Sub

    Private Sub StockStatement_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Form-level keys: Esc closes the form and Enter acts as Tab to move focus. Buttons and grids
    ''' keep Enter for themselves, because Enter in the grid opens a voucher.
    ''' </summary>
    Private Sub BatchStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Exit Sub
        End If
        If e.KeyCode = Keys.Enter Then
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Or TypeOf Me.ActiveControl Is GridControl Then
                Exit Sub
            End If
            SendKeys.Send("{tab}")
            Exit Sub
        End If
        If e.KeyCode = Keys.F3 Then
            ' The code boxes use F3 for their own lookup dialogs, so the grid find panel only
            ' opens when none of them has focus.
            If (TxtCode.Focused = False And TxtGc.Focused = False And TxtRep.Focused = False) Then
                GridView1.ShowFindPanel()
            End If
        End If
    End Sub

    Private Sub TxtGc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtGc.KeyDown
        If e.KeyCode = Keys.F3 Then
            M_SrchGroup(TxtGc)
        End If
    End Sub

    ''' <summary>
    ''' A blank group code is allowed and means no group filter. An unknown code cancels validation,
    ''' which keeps focus in the box until it is fixed or cleared.
    ''' </summary>
    Private Sub TxtGc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtGc.Validating
        If Trim(TxtGc.Text) = "" Then
            Exit Sub
        End If
        Grdatafn.GetGrmas(Trim(TxtGc.Text), Grdata, DbService1)
        If Grdata.GrExists = True Then
            LblGc.Text = Grdata.Grnm
        Else
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' The service URL is set here and set again before each query, so every call goes to the
    ''' configured endpoint.
    ''' </summary>
    Private Sub SalesJournal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        CmbView.SelectedIndex = 0
        LblBc.Text = ""
        DbService1.Url = m_URL
    End Sub

    ''' <summary>
    ''' Rebuilds the report: it fetches outstanding rows, filters and copies them into M_Dt, totals
    ''' them into the labels, then rebinds the grid and sets formatting, group summaries and
    ''' grouping by GroupName.
    ''' </summary>
    Public Sub Load_Details()
        GridControl1.Height = Panel1.Height
        GridControl1.Width = Panel1.Width
        GridView1.Columns.Clear()
        SchView.Columns.Clear()
        GridControl1.DataSource = Nothing
        Dim myds As New DataSet
        Dim T_dt As New DataTable
        Tpay = 0
        ' The column order must match the positional values in Rows.Add below. Column index 0 must
        ' stay GroupCode, because sorting is turned off by index.
        M_Dt = New System.Data.DataTable
        M_Dt.Columns.Add(New System.Data.DataColumn("GroupCode", GetType(String)))
        M_Dt.Columns.Add(New System.Data.DataColumn("GroupName", GetType(String)))
        M_Dt.Columns.Add(New System.Data.DataColumn("Code", GetType(String)))
        M_Dt.Columns.Add(New System.Data.DataColumn("Party", GetType(String)))
        M_Dt.Columns.Add(New System.Data.DataColumn("Billno", GetType(String)))
        M_Dt.Columns.Add(New System.Data.DataColumn("Date", GetType(String)))
        M_Dt.Columns.Add(New System.Data.DataColumn("Amount", GetType(Double)))
        M_Dt.Columns.Add(New System.Data.DataColumn("Balance", GetType(Double)))
        M_Dt.Columns.Add(New System.Data.DataColumn("Days", GetType(Integer)))
        M_Dt.Columns.Add(New System.Data.DataColumn("s_flg", GetType(String)))
        M_Dt.Columns.Add(New System.Data.DataColumn("s_vtyp", GetType(String)))
        M_Dt.Columns.Add(New System.Data.DataColumn("s_vou", GetType(String)))
        M_Dt.Columns.Add(New System.Data.DataColumn("Reference", GetType(String)))
        M_Dt.Columns.Add(New System.Data.DataColumn("SalesMan", GetType(String)))
        ' With no salesman code the plain outstanding query is used. Otherwise GetOUTREP also gets
        ' the salesman code and a 1/0 flag from ChkMaster. OptBill sends "O" when checked and "L"
        ' when not.
        If Len(Trim(TxtRep.Text)) = 0 Then
            DbService1.Url = m_URL
            myds = DbService1.fvGetOUTBILLING(m_Constring, Format(MskDtt.Value, "yyyy-MM-dd"), Trim(txtBc.Text), TxtCode.Text, IIf(OptBill.Checked = True, "O", "L"))
        Else
            DbService1.Url = m_URL
            myds = DbService1.GetOUTREP(m_Constring, Format(MskDtt.Value, "yyyy-MM-dd"), Trim(txtBc.Text), TxtCode.Text, IIf(OptBill.Checked = True, "O", "L"), Trim(TxtRep.Text), IIf(ChkMaster.Checked = True, 1, 0), "svcuser", "YOUR_SERVICE_PASSWORD")
        End If
        ' Only the first returned table is read. It must supply tc, bdate, ac_nm, ac_pl, ac_cod,
        ' GR_COD, GR_NM, billno, le_amt, amount, reference and salesman.
        T_dt = myds.Tables(0)
        Dim n_days As Integer
        Dim party As String = ""
        Tout = 0
        For Each r As DataRow In T_dt.Rows

            ' While ChkUnadj is unchecked, rows whose tc is "2" are skipped; any other tc value,
            ' including blank, is kept.
            If ChkUnadj.Checked = False Then
                If Trim(RnullS(r.Item("tc"))) = "2" Then
                    Continue For
                End If
            End If
            ' Age is counted in whole days from the bill date to the as-of date. For example, a
            ' bill dated 01/03 with an as-of date of 31/03 is 30 days old. With Txtnod set to 30,
            ' that bill is kept and a 29-day-old bill is skipped. A blank Txtnod gives Val 0,
            ' which drops only future-dated bills.
            n_days = DateDiff(DateInterval.Day, CDate(r.Item("bdate")), MskDtt.Value)
            If n_days < Val(Txtnod.Text) Then
                Continue For
            End If
            party = Trim(RnullS(r.Item("ac_nm"))) + " " + Trim(RnullS(r.Item("ac_pl")))
            ' Tout adds the raw amount field, while the Balance cell stores that value after
            ' TransformN and Val. The label total and the grid's Balance sum can therefore differ
            ' in the last digit.
            Tout = Tout + rnull(r.Item("amount"))
            ' The Amount column receives le_amt and the Balance column receives amount. The three
            ' hidden s_ columns are filled with empty strings.
            M_Dt.Rows.Add(RnullS(r.Item("GR_COD")), RnullS(r.Item("GR_NM")), Trim(RnullS(r.Item("ac_cod"))), party, RnullS(r.Item("billno")), Format(r.Item("bdate"), "dd/MM/yyyy"), Val(TransformN(rnull(r.Item("le_amt")), 13, m_IDecpos, True)), Val(TransformN(rnull(r.Item("amount")), 13, m_IDecpos, True)), n_days, "", "", "", RnullS(r.Item("reference")), RnullS(r.Item("salesman")))
        Next
        LblOut.Text = Trim(TransformN(Tout, 12, m_IDecpos))
        ' The balance is the limit label minus the outstanding total. For example, a limit of
        ' 50000 and an outstanding total of 42000 give 8000. If LblLimit is blank, Val gives 0 and
        ' the label shows the total as a negative number.
        LblBalance.Text = Trim(TransformN(Val(LblLimit.Text) - Tout, 12, m_IDecpos))

        ' Columns are cleared before rebinding so the grid creates its columns again from the new
        ' M_Dt.
        GridView1.Columns.Clear()
        GridControl1.MainView = GridView1
        GridControl1.DataSource = M_Dt
        GridView1.ShowFindPanel()
        GridView1.Columns(0).OptionsColumn.AllowSort = DefaultBoolean.False
        ' The group code becomes a grid filter, not a query parameter, so Tout and the labels
        ' still include every group. Passing the code as a parameter to Parse means quotes inside
        ' it need no escaping.
        If Trim(TxtGc.Text) <> "" Then
            Dim criteria As DevExpress.Data.Filtering.CriteriaOperator
            criteria = DevExpress.Data.Filtering.CriteriaOperator.Parse("GroupCode = ?", Trim(TxtGc.Text))
            GridView1.ActiveFilterCriteria = criteria
        End If
        GridView1.OptionsView.ColumnAutoWidth = False
        GridView1.Columns("Amount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns("Amount").OptionsColumn.AllowSort = DefaultBoolean.False
        ' The format string is "N" plus the decimal count. For example, m_IDecpos 2 gives "N2",
        ' which shows 1234.5 as 1,234.50.
        GridView1.Columns("Amount").DisplayFormat.FormatString = "N" + Trim(Str(m_IDecpos))
        GridView1.Columns("Amount").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
        GridView1.Columns("Amount").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
        GridView1.Columns("Balance").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns("Balance").OptionsColumn.AllowSort = DefaultBoolean.False
        GridView1.Columns("Balance").DisplayFormat.FormatString = "N" + Trim(Str(m_IDecpos))
        GridView1.Columns("Balance").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
        GridView1.Columns("Balance").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far

        GridView1.Columns("Days").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns("Days").OptionsColumn.AllowSort = DefaultBoolean.False
        GridView1.Columns("Days").DisplayFormat.FormatString = "N0"
        GridView1.Columns("Days").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
        GridView1.Columns("Days").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far

        GridView1.Columns("Party").Width = 250
        GridView1.Columns("Date").Width = 80
        GridView1.Columns("Balance").Width = 100
        GridView1.Columns("Amount").Width = 100
        GridView1.Columns("Billno").Width = 110
        GridView1.Columns("s_flg").Visible = False
        GridView1.Columns("s_vtyp").Visible = False
        GridView1.Columns("s_vou").Visible = False
        GridView1.Columns("GroupCode").Visible = False

        GridView1.Appearance.GroupFooter.ForeColor = Color.MidnightBlue
        GridView1.OptionsPrint.PrintHeader = True
        GridView1.OptionsPrint.AutoWidth = True
        GridView1.GroupSummary.Clear()
        ' Group footers show the sums of Amount and Balance for each group, and the average of
        ' Days.
        Dim item As New GridGroupSummaryItem()
        item.FieldName = "Amount"
        item.SummaryType = DevExpress.Data.SummaryItemType.Sum
        item.ShowInGroupColumnFooter = GridView1.Columns("Amount")
        item.DisplayFormat = "{0:n" + m_IDecpos.ToString + "}"
        GridView1.GroupSummary.Add(item)
        ' The column SummaryItem holds the grand total for the whole grid, separate from the
        ' per-group footer item added above.
        GridView1.Columns.ColumnByFieldName("Amount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns.ColumnByFieldName("Amount").SummaryItem.DisplayFormat = "{0:n" + m_IDecpos.ToString + "}"

        Dim item1 As New GridGroupSummaryItem()
        item1.FieldName = "Balance"
        item1.SummaryType = DevExpress.Data.SummaryItemType.Sum
        item1.ShowInGroupColumnFooter = GridView1.Columns("Balance")
        item1.DisplayFormat = "{0:n" + m_IDecpos.ToString + "}"
        GridView1.GroupSummary.Add(item1)
        GridView1.Columns.ColumnByFieldName("Balance").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns.ColumnByFieldName("Balance").SummaryItem.DisplayFormat = "{0:n" + m_IDecpos.ToString + "}"

        Dim item2 As New GridGroupSummaryItem()
        item2.FieldName = "Days"
        item2.SummaryType = DevExpress.Data.SummaryItemType.Average
        item2.ShowInGroupColumnFooter = GridView1.Columns("Days")
        item2.DisplayFormat = "Avg {0:n0}"
        GridView1.GroupSummary.Add(item2)
        GridView1.Columns.ColumnByFieldName("Days").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Average
        GridView1.Columns.ColumnByFieldName("Days").SummaryItem.DisplayFormat = "Avg: {0:n0}"

        ' Grouping by GroupName uses the visible name, while filtering uses the hidden GroupCode.
        ' All groups are expanded so every bill is visible at once.
        GridView1.Columns("GroupName").GroupIndex = 0
        GridView1.ExpandAllGroups()
        GridV()
    End Sub

    ''' <summary>
    ''' Replaces a footer cell's text with the summary type, the column caption and the value in
    ''' currency format with two decimals. A sum of 1234.5 under Amount reads "Sum Amount = "
    ''' followed by the value in the current culture's currency format.
    ''' </summary>
    Private Sub gridView_CustomDrawFooterCell(ByVal sender As Object, ByVal e As FooterCellCustomDrawEventArgs)
        Dim item As GridSummaryItem = e.Info.SummaryItem
        Dim newVal As Double = Convert.ToDouble(item.SummaryValue)
        Dim footerText As String = String.Format("{0} {1} = {2:c2}", item.SummaryType, e.Column.GetCaption, newVal)

        e.Info.DisplayText = footerText
    End Sub

    ''' <summary>
    ''' Moves focus to the grid after a load; a failure to take focus is ignored.
    ''' </summary>
    Private Sub GridV()
        Try
            GridView1.Focus()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' The button is disabled while the synchronous load runs, so a second click cannot start a
        ' second load.
        BtnOk.Enabled = False
        Load_Details()
        BtnOk.Enabled = True
    End Sub

    Private Sub btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' F3 opens the branch lookup with an empty filter; lookup errors are swallowed.
    ''' </summary>
    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(txtBc, "")
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A blank branch is allowed and means all branches. An unknown branch cancels validation and
    ''' keeps focus in the box; a known one puts its name in LblBc, which the statement uses.
    ''' </summary>
    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try
            If Len(Trim(txtBc.Text)) = 0 Then
                Exit Sub
            End If
            BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, DbService1)
            If Brdata.BrExists = False Then
                e.Cancel = True
                Exit Sub
            Else
                LblBc.Text = Brdata.Brnm
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GridView1_FocusedColumnChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles GridView1.FocusedColumnChanged
        Try
            ' If no column is focused, e.FocusedColumn is Nothing; the resulting exception is
            ' caught and Ccol keeps its old value.
            Ccol = e.FocusedColumn.VisibleIndex
        Catch ex As Exception


        End Try
    End Sub

    ''' <summary>
    ''' Enter opens the voucher behind the focused row. A zero voucher number does nothing.
    ''' Otherwise s_vtyp picks the entry form, and any type not listed also does nothing.
    ''' </summary>
    Private Sub GridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If rnull(GridView1.GetRowCellValue(Crow, "s_vou")) = 0 Then
                    Exit Sub
                End If
                Select Case RnullS(GridView1.GetRowCellValue(Crow, "s_vtyp"))
                    Case "OD"
                        ' m_Gvouno is shared with the opened form, so it must be set before Show.
                        ' Several codes reuse one form, for example "01" and "RD" both open
                        ' ReceiptVoucher.
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        DRNote.Show()
                    Case "OC"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        CRNote.Show()
                    Case "01"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        ReceiptVoucher.Show()
                    Case "M1"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRRctvouXgrid.Show()
                    Case "JX"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRJVMCRXgrid.Show()
                    Case "60"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Contravou.Show()
                    Case "JY"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRJVMDRXgrid.Show()
                    Case "RD"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        ReceiptVoucher.Show()
                    Case "02"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Salesvoucher.Show()
                    Case "M3"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRPayvouXgrid.Show()
                    Case "03"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Paymentvoucher.Show()
                    Case "PD"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Paymentvoucher.Show()
                    Case "04"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Purchasevoucher.Show()
                    Case "05"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Journalvoucher.Show()
                    Case "JD"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        Journalvoucher.Show()
                    Case "06"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        PurchaseReturnvoucher.Show()
                    Case "07"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        SalesReturnvoucher.Show()
                    Case "SD"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        SalesReturnvoucher.Show()
                    Case "MJ"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BrJVXgrid.Show()
                    Case "50"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRRctvouAdvXgrid.Show()
                    Case "55"
                        m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                        BRPayvouAdvXgrid.Show()
                End Select
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Zero values in Amount, Balance and Days are shown as blank cells, so a bill aged 0 days has
    ''' an empty Days cell. The column is matched by its string form.
    ''' </summary>
    Private Sub GridView1_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Try
            If e.Column.ToString = "Amount" Or e.Column.ToString = "Balance" Or e.Column.ToString = "Days" Then
                If rnull(e.Value) = 0 Then
                    e.DisplayText = ""
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtBc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBc.TextChanged
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The print header has the firm name on one line and the as-of date in dd/MM/yyyy form on
        ' the next.
        GridView1.OptionsPrint.RtfPageHeader = m_sFirm & vbNewLine & "Outstanding Report as on " & Format(MskDtt.Value, "dd/MM/yyyy")
        ' Sets the page margins and A4 paper, then opens the ribbon print preview of the grid.
        PrintingSystem1.PageSettings.TopMargin = 0
        PrintingSystem1.PageSettings.BottomMargin = 5
        PrintingSystem1.PageSettings.LeftMargin = 5
        PrintingSystem1.PageSettings.RightMargin = 5
        PrintingSystem1.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        GridView1.ShowRibbonPrintPreview()
    End Sub

    Private Sub GridControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridControl1.Click
    End Sub

    Private Sub GridControl1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridControl1.KeyDown
    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' Stores the focused row handle for the Enter drill-down. The handle is a view position,
        ' so it changes as grouping and filtering change.
        Crow = e.FocusedRowHandle
    End Sub

    Private Sub Gridview1_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        Try
            ' Rows whose hidden s_flg column is "*" are drawn bold, black on light blue; every
            ' other row keeps the default look.
            Dim S_flg As String = RnullS(GridView1.GetRowCellValue(e.RowHandle, "s_flg"))
            If S_flg = "*" Then
                e.Appearance.BackColor = Color.LightBlue
                e.Appearance.ForeColor = Color.Black
                e.Appearance.Font = New Font(e.Appearance.Font, FontStyle.Bold)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Picking an export format starts the export at once. Picking the format that is already
    ''' selected raises no event, so nothing happens.
    ''' </summary>
    Private Sub CmbExport_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbExport.SelectedIndexChanged
        ExportTo()
    End Sub

    ''' <summary>
    ''' Combo indexes 0 to 8 map to XLSX, XLS, PDF, DOCX, HTML, CSV, RTF, MHT and TXT. Any other
    ''' index, including -1, exports nothing. Cancelling the save dialog stops the export before any
    ''' file is written.
    ''' </summary>
    Private Sub ExportTo()
        Dim sPath As String = ""
        ' Each export suggests the same default file name; only the default extension changes with
        ' the format.
        SaveFileDialog1.FileName = "DAYBOOK"
        If CmbExport.SelectedIndex = 0 Then
            SaveFileDialog1.DefaultExt = "xlsx"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            sPath = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToXlsx(sPath)
            ElseIf LedFlg = True Then
                LedView.ExportToXlsx(sPath)
            Else
                GridView1.ExportToXlsx(sPath)
            End If
        ElseIf CmbExport.SelectedIndex = 1 Then
            SaveFileDialog1.DefaultExt = "xls"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            sPath = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToXls(sPath)
            ElseIf LedFlg = True Then
                LedView.ExportToXls(sPath)
            Else
                GridView1.ExportToXls(sPath)
            End If
        ElseIf CmbExport.SelectedIndex = 2 Then
            SaveFileDialog1.DefaultExt = "PDF"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            sPath = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToPdf(sPath)
            ElseIf LedFlg = True Then
                LedView.ExportToPdf(sPath)
            Else
                GridView1.ExportToPdf(sPath)
            End If
        ElseIf CmbExport.SelectedIndex = 3 Then
            SaveFileDialog1.DefaultExt = "Docx"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            sPath = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToDocx(sPath)
            ElseIf LedFlg = True Then
                LedView.ExportToDocx(sPath)
            Else
                GridView1.ExportToDocx(sPath)
            End If
        ElseIf CmbExport.SelectedIndex = 4 Then
            SaveFileDialog1.DefaultExt = "HTML"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            sPath = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToHtml(sPath)
            ElseIf LedFlg = True Then
                LedView.ExportToHtml(sPath)
            Else
                GridView1.ExportToHtml(sPath)
            End If
        ElseIf CmbExport.SelectedIndex = 5 Then
            SaveFileDialog1.DefaultExt = "CSV"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            sPath = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToCsv(sPath)
            ElseIf LedFlg = True Then
                LedView.ExportToCsv(sPath)
            Else
                GridView1.ExportToCsv(sPath)
            End If
        ElseIf CmbExport.SelectedIndex = 6 Then
            SaveFileDialog1.DefaultExt = "RTF"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            sPath = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToRtf(sPath)
            ElseIf LedFlg = True Then
                LedView.ExportToRtf(sPath)
            Else
                GridView1.ExportToRtf(sPath)
            End If
        ElseIf CmbExport.SelectedIndex = 7 Then
            SaveFileDialog1.DefaultExt = "MHT"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            sPath = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToMht(sPath)
            ElseIf LedFlg = True Then
                LedView.ExportToMht(sPath)
            Else
                GridView1.ExportToMht(sPath)
            End If
        ElseIf CmbExport.SelectedIndex = 8 Then
            SaveFileDialog1.DefaultExt = "TXT"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            sPath = SaveFileDialog1.FileName
            If Schflg = True Then
                SchView.ExportToText(sPath)
            ElseIf LedFlg = True Then
                LedView.ExportToText(sPath)
            Else
                GridView1.ExportToText(sPath)
            End If
        Else
        End If
    End Sub

    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' The account lookup only opens when the box already holds text, and it is limited to
            ' accounts whose AC_UNTYP is 'SD'.
            If Len(Trim(TxtCode.Text)) <> 0 Then
                m_SrchAcmas(TxtCode, "AC_UNTYP='SD'")
            End If
        Else
        End If
    End Sub

    ''' <summary>
    ''' A blank account is allowed and means all accounts. An unknown account cancels validation; a
    ''' known one shows its name and place together.
    ''' </summary>
    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        Try
            If Len(Trim(TxtCode.Text)) = 0 Then
                Exit Sub
            End If
            AcdataFn.GetAcmas(TxtCode.Text, Acdata, DbService1)
            If Acdata.AcExists = False Then
                e.Cancel = True
                Exit Sub
            Else
                LblAcnm.Text = Acdata.Acnm & " " & Acdata.Acpl
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCode.TextChanged
    End Sub

    Private Sub TxtRep_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRep.KeyDown
        ' F3 opens the salesman lookup, which writes the chosen code into TxtRep.
        If e.KeyCode = Keys.F3 Then
            m_srchRepMas(TxtRep)
        End If
    End Sub

    Private Sub TxtRep_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRep.TextChanged

    End Sub

    ''' <summary>
    ''' A blank salesman sends Load_Details and the statement to the query without a salesman. An
    ''' unknown code cancels validation and keeps focus in the box.
    ''' </summary>
    Private Sub TxtRep_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtRep.Validating
        If Len(Trim(TxtRep.Text)) = 0 Then
            Exit Sub
        End If
        RepdataFn.GetRepMas(Trim(TxtRep.Text), Repdata)
        If Repdata.CRM_EXIST = True Then
            LblRep.Text = Repdata.CRM_NM
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub BtnStatement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStatement.Click

        ' With On Error Resume Next, any statement that fails is skipped and the next one runs. A
        ' failed query or a missing report file still reaches the viewer step.
        On Error Resume Next

        Dim CrtCrp As New Rpt_Viewer
        Dim CRPT As CrystalDecisions.CrystalReports.Engine.ReportDocument = New CrystalDecisions.CrystalReports.Engine.ReportDocument

        '---------------------------------------------------------------------------
        '                       BILLWISE STATEMENT
        '---------------------------------------------------------------------------
        Dim DtBrTotal As New DataTable
        Dim DtPDC As New DataTable
        Dim LeDs As New DataSet
        Dim PdcDs As New DataSet

        ' Uses the same branching as Load_Details, but the query without a salesman is GetOUT
        ' here, not fvGetOUTBILLING. The age and group filters are not applied to the statement.
        If Len(Trim(TxtRep.Text)) = 0 Then
            LeDs = DbService1.GetOUT(m_Constring, Format(MskDtt.Value, "yyyy-MM-dd"), Trim(txtBc.Text), TxtCode.Text, IIf(OptBill.Checked = True, "O", "L"), "svcuser", "YOUR_SERVICE_PASSWORD")
        Else
            LeDs = DbService1.GetOUTREP(m_Constring, Format(MskDtt.Value, "yyyy-MM-dd"), Trim(txtBc.Text), TxtCode.Text, IIf(OptBill.Checked = True, "O", "L"), Trim(TxtRep.Text), IIf(ChkMaster.Checked = True, 1, 0), "svcuser", "YOUR_SERVICE_PASSWORD")
        End If
        DtBrTotal = LeDs.Tables(0)
        ' The post-dated cheque query never gets the salesman code, so that data covers the
        ' branch, account and date only.
        PdcDs = DbService1.GetOUTPDC(m_Constring, Format(MskDtt.Value, "yyyy-MM-dd"), Trim(txtBc.Text), TxtCode.Text, IIf(OptBill.Checked = True, "O", "L"), "svcuser", "YOUR_SERVICE_PASSWORD")
        DtPDC = PdcDs.Tables(0)
        ' The report file is loaded from a Reports folder under the application's startup path.
        ' The main table is bound first and the PDC table goes to the first subreport.
        CRPT.Load(Application.StartupPath & "\Reports\acstatement.rpt")
        CRPT.SetDataSource(DtBrTotal)
        CRPT.Subreports(0).SetDataSource(DtPDC)
        CRPT.SetParameterValue("Dt", Format(MskDtt.Value, "yyyy-MM-dd"))
        ' The branch name is added in parentheses only when a branch code is entered and branch
        ' accounting is enabled in m_Sysc.
        CRPT.SetParameterValue("FirmName", Trim(m_sFirm) + IIf(Trim(txtBc.Text) <> "" And m_Sysc.BranchAccounting = True, "(" & LblBc.Text & ")", ""))
        CRPT.SetParameterValue("FirmAdd1", m_sFirmAdd)
        CRPT.SetParameterValue("Caption", "Account Statement as on " & Format(MskDtt.Value, "dd-MM-yyyy"))

        If ChkUnadj.Checked = False Then
            ' While ChkUnadj is unchecked, only records with TC '1' are kept. The grid instead
            ' drops only tc "2", so rows with other TC values can appear in the grid but not in
            ' the statement.
            CRPT.RecordSelectionFormula = "{ACPAY.TC}='1'"
        End If
        CrtCrp.CrptV.ReportSource = CRPT
        CrtCrp.Show()
    End Sub

End Class
End Namespace
