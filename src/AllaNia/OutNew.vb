' Shows an outstanding-bills report for a chosen as-on date in a DevExpress grid, with a Crystal
' Reports account statement, file export and mail as further outputs. On load the form lists
' branches from brmas as checked items and fills CmbRpt with saved layouts. BtnOk turns the
' checked branch codes into an XML string in BcString and calls Load_Details, which fetches rows
' from the DBService web service, filters them by adjustment flag, cheque date and age, and binds
' the result table M_Dt to GridView1. A chosen saved layout then overrides column visibility,
' order, width and grouping, and its total width decides page orientation when printing. Grid
' events keep Crow, Mrow and the grouping record Grpstring current, and Btnsave stores Grpstring
' with the grid as a layout.
Imports System.IO
Imports System.Windows.Forms.DataVisualization
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.Data.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Data
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraGrid.Views.Base
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Data.OleDb

Namespace allaNia
Public Class OutNew
    ''' <summary>
    ''' Service client used by Load_Details to read a saved layout; its Url is set there just before
    ''' the call. DisplayList declares its own local client with the same name.
    ''' </summary>
    Dim Srv As New DBService.DBService
    ''' <summary>
    ''' Sum of the RF_WIDTH values of the columns a saved layout shows. It is reset to 0 on each
    ''' load, so 0 means the default layout or no stored widths, and printing then stays landscape.
    ''' </summary>
    Dim Twidth As Integer
    ''' <summary>
    ''' Grouping record built by CustomColumnDisplayText from tokens such as |GroupName-0 (column
    ''' name without col, a dash, the group index) and handed to UPDATE_REPORTFORMAT by Btnsave.
    ''' </summary>
    Dim Grpstring As String = ""
    ''' <summary>
    ''' XML form of the checked branches, rebuilt by BtnOk and BtnStatement before each query and
    ''' passed to the outstanding-bill service calls.
    ''' </summary>
    Dim BcString As String
    Dim Csrdata As New ClassStockReport
    Dim Csrdatafn As New ClassStockReportfn
    Dim ListDt As New DataTable
    Dim ListString As String
    ''' <summary>
    ''' When Schflg or LedFlg is set, Escape skips the exit prompt and ExportTo writes SchView or
    ''' LedView instead of GridView1, with Schflg checked first.
    ''' </summary>
    Dim Schflg As Boolean
    Dim LedFlg As Boolean
    Dim Schcode As String
    Dim LedCode As String
    Dim Opt As String
    Dim Repdata As New ClassSalesMan
    Dim RepdataFn As New ClassSalesManFn
    Dim Grdata As New ClassGrmas
    Dim Grdatafn As New ClassGrmasFn
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    ''' <summary>
    ''' Row handle of the focused grid row, kept by FocusedRowChanged and read by the SubTotal
    ''' toggle and the Enter drill-down.
    ''' </summary>
    Dim Crow As Integer
    ''' <summary>
    ''' Table behind GridView1; Load_Details replaces it on every run, and Btnsave passes it with
    ''' the view to the layout store.
    ''' </summary>
    Dim M_Dt As New DataTable
    Dim Tpay As Double
    Dim Trct As Double
    Dim ProdDt As New DataTable
    Dim Acdata As New ClassAcmas
    Dim AcdataFn As New ClassAcmasFn
    Dim Dtf As Date
    Dim Dtt As Date
    Dim Opb As Double
    Dim Pdat As Date
    Dim Acname As String
    Dim LedDt As New DataTable
    Dim Clb As Double
    Dim Zflg As Double
    Dim Ccol As Integer
    Dim Srow As Integer
    Dim Scol As Integer
    Dim Lrow As Integer
    Dim Lcol As Integer
    Dim Ldt As New DataTable
    ''' <summary>
    ''' Row handle to refocus after a reload. Load sets it to 0, Enter in the grid copies Crow into
    ''' it, and Load_Details and GridV restore it.
    ''' </summary>
    Dim Mrow As Integer
    Dim Ledrow As Integer

    ''' <summary>
    ''' Resets the as-on date picker to today; Load calls it before the branch defaults are applied.
    ''' </summary>
    Public Sub Clearall()
        MskDtt.Value = Date.Today

    End Sub

    ''' <summary>
    ''' Toggles the SubTotal flag of the focused row when the focused column is the one named
    ''' colSubTotal: a value that reads as -1 through rnull becomes False, and anything else,
    ''' including an empty cell, becomes True.
    ''' </summary>
    Private Sub GridView1_Click(sender As Object, e As EventArgs) Handles GridView1.Click

        If GridView1.FocusedColumn.Name = "colSubTotal" Then
            If rnull(GridView1.GetRowCellValue(Crow, "SubTotal")) = -1 Then
                GridView1.SetRowCellValue(Crow, "SubTotal", False)
            Else
                GridView1.SetRowCellValue(Crow, "SubTotal", True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every grid print uses margins of 8 and landscape, switching to portrait only when a saved
    ''' layout summed to a nonzero width under 700. For example, widths 200, 80 and 150 give 430 and
    ''' print portrait, while the default layout leaves Twidth at 0 and stays landscape.
    ''' </summary>
    Private Sub GridView1_PrintInitialize(sender As Object, e As DevExpress.XtraGrid.Views.Base.PrintInitializeEventArgs) Handles GridView1.PrintInitialize
        Dim pss As PrintingSystemBase = e.PrintingSystem

        pss.PageSettings.TopMargin = 8
        pss.PageSettings.BottomMargin = 8
        pss.PageSettings.LeftMargin = 8
        pss.PageSettings.RightMargin = 8
        pss.PageSettings.Landscape = True
        If Not Twidth = 0 Then
            If Twidth < 700 Then
                pss.PageSettings.Landscape = False
            End If
        End If
        BtnPrint.Tag = "Y"
    End Sub

    ''' <summary>
    ''' Re-maximizes the form every time it is activated, so it returns full size after the user
    ''' switches from another window.
    ''' </summary>
    Private Sub StockStatement_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized

    End Sub

    Private Sub BatchStock_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' The exit prompt appears only when neither Schflg nor LedFlg is set. Declining it, or
            ' pressing Escape while a flag is set, falls through and clears Schflg.
            If Not Schflg And Not LedFlg Then
                If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = vbYes Then
                    Me.Close()
                    Exit Sub
                End If
            End If
            Schflg = False
            Exit Sub
        End If

        If e.KeyCode = Keys.Enter Then
            ' Buttons and DataGridView keep their own Enter handling; everywhere else Enter is
            ' replaced by a Tab keystroke to move to the next control.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then Exit Sub
            SendKeys.Send("{tab}")
            Exit Sub
        End If
        If e.KeyCode = Keys.F3 Then
            ' F3 in the account, group or salesman box opens that box's own search instead, so the
            ' find panel opens only when none of them has focus.
            If TxtCode.Focused = False And TxtGc.Focused = False And TxtRep.Focused = False Then
                GridView1.ShowFindPanel()
            End If
        End If

    End Sub

    Private Sub TxtGc_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtGc.KeyDown
        If e.KeyCode = Keys.F3 Then
            ModuleSrch.M_SrchGroup(TxtGc)
        End If
    End Sub

    Private Sub TxtGc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtGc.Validating
        ' A blank group code is accepted and means no group filter in Load_Details. An unknown
        ' code cancels validation so focus stays in the box, and a known one shows its name in
        ' LblGc.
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
    Private Sub SalesJournal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Sizes the form to the screen's working area, then fits Panel1 and the grid inside it and
        ' places PnlBottom near the bottom edge. The fixed offsets leave room for the controls
        ' above and below the grid.
        Me.Size = Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Me.Width - 20
        Panel1.Height = Me.Height - 150
        GridControl1.Width = Panel1.Width
        GridControl1.Height = Panel1.Height - 50
        PnlBottom.Top = Me.Height - (PnlBottom.Height + 100)
        Mrow = 0
        CmbView.SelectedIndex = 0
        Ledrow = 0
        Clearall()
        ' Starts with the default branch. LblBc is cleared rather than looked up, so the name
        ' appears only after txtBc is validated.
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        ' DbService1 must point at m_URL before any master lookup in the Validating handlers or
        ' any report query runs.
        DbService1.Url = m_URL
        ' Catches an empty m_DefaultBranch: the box then stays blank and the date text is set to
        ' today again.
        If Len(Trim(txtBc.Text)) = 0 Then
            txtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            MskDtt.Text = Date.Today
        End If
        ' The branch label and branch-selection button are shown only when branch accounting is
        ' on; otherwise the checked list built below is used as it stands.
        If m_Sysc.BranchAccounting Then
            lblbr.Visible = True
            BtnBrsearch.Visible = True
        End If
        ' Fills the layout list before the branch list; no data is loaded until BtnOk is pressed.
        Get_report()
        DisplayList()
    End Sub

    Private Sub Btnsave_Click(sender As Object, e As EventArgs) Handles Btnsave.Click
        ' Saves the grouping record, result table and grid view under the OVDRCVBLE key, then
        ' reloads CmbRpt so the saved layout is listed and the first entry is selected again.
        UPDATE_REPORTFORMAT(Grpstring, "OVDRCVBLE", M_Dt, GridView1)
        Get_report()
    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click
        Dim Ds As New DataSet
        ' The default entry is not a stored layout, because Get_report appends it by hand, so
        ' there is nothing to delete for it.
        If Trim(CmbRpt.Text) = "Z-Default Format" Then
            Exit Sub
        End If
        del_reportformat("OVDRCVBLE", CmbRpt.Text)
        Get_report()
    End Sub

    ''' <summary>
    ''' Lists the stored OVDRCVBLE layouts by RF_NAME, appends Z-Default Format last and selects
    ''' index 0. With any stored layout, the first one is preselected and applied by the next load;
    ''' with none, the default entry is the only item and is selected.
    ''' </summary>
    Private Sub Get_report()
        Dim Ds As New DataSet
        Dim Dr As DataRow
        CmbRpt.Items.Clear()
        Ds = GET_REPORTFORMAT("OVDRCVBLE", "")
        For Each Dr In Ds.Tables(0).Rows
            CmbRpt.Items.Add(Trim(RnullS(Dr("RF_NAME"))))
        Next
        CmbRpt.Items.Add("Z-Default Format")
        CmbRpt.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Loads all branches ordered by name (column 2 of the query) and adds one checked item per
    ''' branch, with the name as text and the code as sub-item 1, which BtnOk and BtnStatement read
    ''' back. When m_UserBranch is set, only the branch whose code matches it is listed.
    ''' </summary>
    Private Sub DisplayList()
        Dim Ds As New DataSet
        Dim Dr As DataRow
        Dim It As ListViewItem
        Dim Srv As New DBService.DBService
        Srv.Url = m_URL
        Ds = Srv.fvGetAQUERY(m_Constring, "select br_cod Code ,br_nm Branch from brmas with (nolock) order by 2", "<SERVICE_USER>", "<SERVICE_PASSWORD>")
        ListDt = Ds.Tables(0)
        ListCom.View = View.Details
        ListCom.GridLines = True
        ListCom.Items.Clear()
        For Each Dr In ListDt.Rows
            If Not m_UserBranch = "" Then
                If Not Trim(m_UserBranch) = Trim(RnullS(Dr(0))) Then
                    Continue For
                End If
            End If
            It = ListCom.Items.Add(RnullS(Dr(1)))
            It.SubItems.Add(RnullS(Dr(0)))
            It.Checked = True
        Next
        ' Setting ChkSel raises CheckedChanged only if it was unchecked; when it was already
        ' checked, the items are still checked by the loop above.
        ChkSel.Checked = True
    End Sub

    Private Sub ChkSel_CheckedChanged(sender As Object, e As EventArgs) Handles ChkSel.CheckedChanged
        ' Applies the check box state to every branch item and flips the caption between Select
        ' All and Deselect All. With an empty list the loop never runs, so the caption stays as it
        ' was.
        For I = 0 To ListCom.Items.Count - 1
            If ChkSel.Checked = True Then
                ListCom.Items(I).Checked = True
                ChkSel.Text = "Deselect All"
            Else
                ListCom.Items(I).Checked = False
                ChkSel.Text = "Select All"
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the report from scratch: it clears both views and the data source, builds M_Dt,
    ''' queries the service, filters the rows, binds the table and then styles the generated
    ''' columns. The styling looks columns up by field name, so it must run after binding, and
    ''' renaming an M_Dt column means renaming it there too.
    ''' </summary>
    Private Sub Load_Details()
        Dim Dt As DataTable
        Dim Days As Integer
        Dim Narr As String
        Dim ka As Integer
        GridView1.Columns.Clear()
        SchView.Columns.Clear()
        GridControl1.DataSource = Nothing
        Dim Ds As New DataSet
        Dim Dr As DataRow
        Dt = New DataTable
        Tpay = 0
        M_Dt = New DataTable
        ' Column order matters: rows below are added positionally with fifteen values in exactly
        ' this order.
        M_Dt.Columns.Add(New DataColumn("GroupCode", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("GroupName", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Code", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Party", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Branch", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Billno", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Date", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Amount", GetType(Double)))
        M_Dt.Columns.Add(New DataColumn("Balance", GetType(Double)))
        M_Dt.Columns.Add(New DataColumn("Days", GetType(Integer)))
        M_Dt.Columns.Add(New DataColumn("s_flg", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("s_vtyp", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("s_vou", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Reference", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("SalesMan", GetType(String)))


        ' Without a salesman code GetOUTNEW is used; with one, GetOUTREPNEW also takes the code
        ' and ChkMaster as 1 or 0. OptBill checked sends O, otherwise L.
        If Len(Trim(TxtRep.Text)) = 0 Then
            Ds = DbService1.GetOUTNEW(m_Constring, Format(MskDtt.Value, "yyyy-MM-dd"), BcString, TxtCode.Text, IIf(OptBill.Checked, "O", "L"), "<REPORT_SERVICE_USER>", "<REPORT_SERVICE_KEY>")
        Else
            Ds = DbService1.GetOUTREPNEW(m_Constring, Format(MskDtt.Value, "yyyy-MM-dd"), BcString, TxtCode.Text, IIf(OptBill.Checked, "O", "L"), Trim(TxtRep.Text), IIf(ChkMaster.Checked, 1, 0), "<REPORT_SERVICE_USER>", "<REPORT_SERVICE_KEY>")
        End If
        Dt = Ds.Tables(0)
        For Each Dr In Dt.Rows
            ' Rows with tc 2 are kept only when ChkUnadj is ticked.
            If ChkUnadj.Checked = False Then
                If Trim(RnullS(Dr("tc"))) = "2" Then Continue For
            End If
            ' For tc 1 rows, a ticked ChkDt drops bills dated after the DtpChdt date.
            If Trim(RnullS(Dr("tc"))) = "1" Then
                If ChkDt.Checked Then
                    If Dr("BDATE") > DtpChdt.Value Then
                        Continue For
                    End If
                End If
            End If
            ' Age in days from the bill date to the as-on date. Rows younger than Txtnod are
            ' dropped, and a blank Txtnod gives Val 0, which keeps every bill dated on or before
            ' the as-on date. Example: a bill on 1 March with as-on 31 March gives 30, which is
            ' dropped when Txtnod is 45.
            Days = DateDiff(DateInterval.Day, Dr("bdate"), MskDtt.Value)
            If Days < Val(Txtnod.Text) Then
                Continue For
            End If
            Narr = Trim(RnullS(Dr("ac_nm"))) + " " + Trim(RnullS(Dr("ac_pl")))
            ' le_amt goes to Amount and amount to Balance, each passed through TransformN with
            ' width 13 and m_IDecpos decimals and read back with Val. The three hidden s_ columns
            ' get empty strings in rows built here.
            M_Dt.Rows.Add(RnullS(Dr("GR_COD")), RnullS(Dr("GR_NM")), Trim(RnullS(Dr("ac_cod"))), Narr, RnullS(Dr("lebc")), RnullS(Dr("billno")), Format(Dr("bdate"), "dd/MM/yyyy"), Val(TransformN(rnull(Dr("le_amt")), 13, m_IDecpos, True, "")), Val(TransformN(rnull(Dr("amount")), 13, m_IDecpos, True, "")), Days, "", "", "", RnullS(Dr("reference")), RnullS(Dr("salesman")))
        Next
        ' SubTotal is added after the rows, so every loaded row starts with no value there.
        M_Dt.Columns.Add(New DataColumn("SubTotal", GetType(Boolean)))
        GridView1.Columns.Clear()
        GridControl1.MainView = GridView1
        GridControl1.DataSource = M_Dt
        GridView1.ShowFindPanel()
        ' Column 0 is GroupCode, the first column of M_Dt.
        GridView1.Columns(0).OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        If Not Trim(TxtGc.Text) = "" Then
            ' The group code is applied as a grid filter rather than a query parameter, so all
            ' fetched groups stay in M_Dt and clearing the filter in the grid shows them.
            Dim FilterCriteria As CriteriaOperator = CriteriaOperator.Parse("GroupCode = ?", Trim(TxtGc.Text))
            GridView1.ActiveFilterCriteria = FilterCriteria
        End If
        GridView1.Columns("Amount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns("Amount").OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
        ' Display formats use m_IDecpos decimals; for example, 2 gives N2, so 1234.5 shows as
        ' 1,234.50.
        GridView1.Columns("Amount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        GridView1.Columns("Amount").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
        GridView1.Columns("Amount").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far

        GridView1.Columns("Balance").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns("Balance").OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False

        GridView1.Columns("Balance").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        GridView1.Columns("Balance").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
        GridView1.Columns("Balance").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far

        GridView1.Columns("Days").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        GridView1.Columns("Days").OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False

        GridView1.Columns("Days").DisplayFormat.FormatString = "N0"
        GridView1.Columns("Days").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
        GridView1.Columns("Days").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
        GridView1.Columns("Party").Width = 200
        GridView1.Columns("Date").Width = 80
        GridView1.Columns("s_flg").Visible = False
        GridView1.Columns("s_vtyp").Visible = False
        GridView1.Columns("s_vou").Visible = False
        ' GroupCode is hidden because grouping and display use GroupName; the filter above still
        ' works on the hidden column.
        GridView1.Columns("GroupCode").Visible = False

        If Not m_Sysc.BranchAccounting Then
            GridView1.Columns("Branch").Visible = False
        End If

        GridView1.Appearance.GroupFooter.ForeColor = System.Drawing.Color.MidnightBlue
        GridView1.OptionsPrint.PrintHeader = True
        GridView1.OptionsPrint.AutoWidth = True
        ' Each group footer shows the sums of Amount and Balance and the average of Days, and the
        ' grand-total footer below repeats the same three figures for all visible rows.
        Dim groupRowTotalItem As DevExpress.XtraGrid.GridGroupSummaryItem = New DevExpress.XtraGrid.GridGroupSummaryItem
        groupRowTotalItem.FieldName = "Amount"
        groupRowTotalItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        groupRowTotalItem.ShowInGroupColumnFooter = GridView1.Columns("Amount")
        groupRowTotalItem.DisplayFormat = "{0:n" & m_IDecpos.ToString() & "}"
        GridView1.GroupSummary.Add(groupRowTotalItem)

        Me.GridView1.Columns.ColumnByFieldName("Amount").SummaryItem.SummaryType = SummaryItemType.Sum
        Me.GridView1.Columns.ColumnByFieldName("Amount").SummaryItem.DisplayFormat =
            "{0:n" & m_IDecpos.ToString() & "}"
        Dim groupRowTotalItemc As DevExpress.XtraGrid.GridGroupSummaryItem = New DevExpress.XtraGrid.GridGroupSummaryItem
        groupRowTotalItemc.FieldName = "Balance"
        groupRowTotalItemc.SummaryType = DevExpress.Data.SummaryItemType.Sum
        groupRowTotalItemc.ShowInGroupColumnFooter = GridView1.Columns("Balance")
        groupRowTotalItemc.DisplayFormat = "{0:n" & m_IDecpos.ToString() & "}"
        GridView1.GroupSummary.Add(groupRowTotalItemc)

        Me.GridView1.Columns.ColumnByFieldName("Balance").SummaryItem.SummaryType = SummaryItemType.Sum
        Me.GridView1.Columns.ColumnByFieldName("Balance").SummaryItem.DisplayFormat =
            "{0:n" & m_IDecpos.ToString() & "}"


        Dim groupRowTotalIt As DevExpress.XtraGrid.GridGroupSummaryItem = New DevExpress.XtraGrid.GridGroupSummaryItem
        groupRowTotalIt.FieldName = "Days"
        groupRowTotalIt.SummaryType = DevExpress.Data.SummaryItemType.Average
        groupRowTotalIt.ShowInGroupColumnFooter = GridView1.Columns("Days")
        groupRowTotalIt.DisplayFormat = "Avg {0:n0}"
        GridView1.GroupSummary.Add(groupRowTotalIt)
        Me.GridView1.Columns.ColumnByFieldName("Days").SummaryItem.SummaryType = SummaryItemType.Average
        Me.GridView1.Columns.ColumnByFieldName("Days").SummaryItem.DisplayFormat =
            "Avg: {0:n0}"
        GridView1.OptionsView.ColumnAutoWidth = True
        ' The default layout groups by group name; a saved layout below clears this and sets its
        ' own grouping.
        GridView1.Columns("GroupName").GroupIndex = 0
        Twidth = 0
        ' A saved layout hides every column, then shows only the fields it lists, in row order
        ' from visible index 1, applying any nonzero RF_WIDTH and adding it to Twidth. RF_GRINDEX
        ' is stored one-based with 0 meaning ungrouped, so RF_GRINDEX 2 becomes GroupIndex 1. Auto
        ' width is turned off so the stored widths take effect.
        If Not Trim(CmbRpt.Text) = "Z-Default Format" Then
            GridView1.OptionsView.ColumnAutoWidth = False
            Me.GridView1.ClearGrouping()
            For i = 0 To M_Dt.Columns.Count - 1
                GridView1.Columns(M_Dt.Columns(i).ColumnName).Visible = False
            Next
            Dim FmtDs As New DataSet
            Dim FmtDr As DataRow

            Srv.Url = m_URL
            FmtDs = Srv.Get_Reportformat(m_Constring, "OVDRCVBLE", CmbRpt.Text)
            ka = 1
            For Each FmtDr In FmtDs.Tables(0).Rows
                ' When the lookup by column name fails, the catch looks for an unbound column
                ' whose FieldName matches and applies the same settings. ka advances only when a
                ' column is found, so an unknown field leaves no gap in the visible order.
                Try
                    GridView1.Columns(RnullS(FmtDr("RF_FLD"))).Visible = True
                    GridView1.Columns(RnullS(FmtDr("RF_FLD"))).VisibleIndex = ka
                    If Not rnull(FmtDr("RF_WIDTH")) = 0 Then
                        GridView1.Columns(RnullS(FmtDr("RF_FLD"))).Width = rnull(FmtDr("RF_WIDTH"))
                        Twidth = Twidth + rnull(FmtDr("RF_WIDTH"))
                    End If
                    If Not rnull(FmtDr("RF_GRINDEX")) = 0 Then
                        GridView1.Columns(RnullS(FmtDr("RF_FLD"))).GroupIndex = rnull(FmtDr("RF_GRINDEX")) - 1
                    End If

                    ka = ka + 1
                Catch ex As Exception

                    For Each clm As GridColumn In GridView1.Columns
                        If clm.UnboundType <> DevExpress.Data.UnboundColumnType.Bound Then
                            If clm.FieldName = Trim(RnullS(FmtDr("RF_FLD"))) Then

                                clm.Visible = True
                                clm.VisibleIndex = ka
                                If Not rnull(FmtDr("RF_WIDTH")) = 0 Then
                                    clm.Width = rnull(FmtDr("RF_WIDTH"))
                                    Twidth = Twidth + rnull(FmtDr("RF_WIDTH"))
                                End If
                                If Not rnull(FmtDr("RF_GRINDEX")) = 0 Then
                                    clm.GroupIndex = rnull(FmtDr("RF_GRINDEX")) - 1
                                End If
                                ka = ka + 1
                                Exit For

                            End If
                        End If

                    Next
                End Try
            Next
        End If
        ' Groups are expanded so every bill row is visible, then focus returns to the row
        ' remembered in Mrow.
        GridView1.ExpandAllGroups()
        GridView1.FocusedRowHandle = Mrow
        GridV()
    End Sub

    ''' <summary>
    ''' Puts focus on the remembered row and then the grid, ignoring any error so that loading does
    ''' not fail at this step.
    ''' </summary>
    Private Sub GridV()
        Try
            GridView1.FocusedRowHandle = Mrow
            GridView1.Focus()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub BtnGenerate_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        ' Hides the branch frame first; if no branch is checked, the method returns with the frame
        ' hidden and the grid unchanged.
        FraSel.Visible = False
        Dim countc As Integer = 0
        Dim sw As New StringWriter()
        BcString = ""
        Dim dt As New DataTable
        dt = New DataTable
        ' Each checked branch becomes one row of a table named Table, with BRCOD set to the code
        ' from sub-item 1 and BRID set to 0. WriteXml turns the table into the string sent to the
        ' service as BcString.
        dt.Columns.Add(New DataColumn("BRCOD", GetType(String)))
        dt.Columns.Add(New DataColumn("BRID", GetType(String)))
        For I = 0 To ListCom.Items.Count - 1
            If ListCom.Items(I).Checked = True Then
                countc = countc + 1
                dt.Rows.Add(Trim(RnullS(ListCom.Items(I).SubItems(1).Text)), 0)
            End If
        Next
        If countc = 0 Then
            Exit Sub
        End If
        dt.TableName = "Table"
        dt.WriteXml(sw)
        BcString = sw.ToString()
        ' Disabled during the load so a second click cannot start another query.
        BtnOk.Enabled = False
        Load_Details()
        BtnOk.Enabled = True

    End Sub

    Private Sub btnexit_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub txtBc_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                ModuleSrch.m_SrchBranch(txtBc, "")
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtBc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try
            ' A blank branch is accepted. An unknown code cancels validation and keeps focus, a
            ' known one shows its name, and any exception is swallowed so validation passes.
            If Len(Trim(txtBc.Text)) = 0 Then Exit Sub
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

    Private Sub GridView1_FocusedColumnChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles GridView1.FocusedColumnChanged
        Try
            Ccol = e.FocusedColumn.VisibleIndex
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridView1.KeyDown
        Try
            Dim vty As String
            ' Enter opens the voucher behind the focused row: its number goes into m_Gvouno and
            ' the form matching s_vtyp is shown. A zero voucher number stops here, and an unlisted
            ' type code opens nothing. Several codes share a form: 01 and RD, 03 and PD, 05 and
            ' JD, 07 and SD.
            If e.KeyCode = Keys.Enter Then
                ' Remembering the row lets the next reload refocus it.
                Mrow = Crow
                If rnull(GridView1.GetRowCellValue(Crow, "s_vou")) = 0 Then Exit Sub
                vty = RnullS(GridView1.GetRowCellValue(Crow, "s_vtyp"))
                If vty = "OD" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    DRNote.Show()
                    Exit Sub
                End If

                If vty = "OC" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    CRNote.Show()
                    Exit Sub
                End If
                If vty = "01" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    ReceiptVoucher.Show()
                    Exit Sub
                End If
                If vty = "M1" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    BRRctvouXgrid.Show()
                    Exit Sub
                End If
                If vty = "JX" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    BRJVMCRXgrid.Show()
                    Exit Sub
                End If

                If vty = "60" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    Contravou.Show()
                    Exit Sub
                End If
                If vty = "JY" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    BRJVMDRXgrid.Show()
                    Exit Sub
                End If
                If vty = "RD" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    ReceiptVoucher.Show()
                    Exit Sub
                End If
                If vty = "02" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    Salesvoucher.Show()
                    Exit Sub
                End If
                If vty = "M3" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    BRPayvouXgrid.Show()
                    Exit Sub
                End If
                If vty = "03" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    Paymentvoucher.Show()
                    Exit Sub
                End If
                If vty = "PD" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    Paymentvoucher.Show()
                    Exit Sub
                End If
                If vty = "04" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    Purchasevoucher.Show()
                    Exit Sub
                End If
                If vty = "05" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    Journalvoucher.Show()
                    Exit Sub
                End If
                If vty = "JD" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    Journalvoucher.Show()
                    Exit Sub
                End If
                If vty = "06" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    PurchaseReturnvoucher.Show()
                    Exit Sub
                End If
                If vty = "07" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    SalesReturnvoucher.Show()
                    Exit Sub
                End If
                If vty = "SD" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    SalesReturnvoucher.Show()
                    Exit Sub
                End If

                If vty = "MJ" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    BrJVXgrid.Show()
                    Exit Sub
                End If
                If vty = "50" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    BRRctvouAdvXgrid.Show()
                    Exit Sub
                End If
                If vty = "55" Then
                    m_Gvouno = rnull(GridView1.GetRowCellValue(Crow, "s_vou"))
                    BRPayvouAdvXgrid.Show()
                    Exit Sub
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub GridView1_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Dim Grpstring7 As String
        Try
            If Not e.IsForGroupRow Then
                ' For a data cell, removes this column's token whatever its index, with -?\d+ also
                ' matching -1, so a column that is no longer grouped drops out of the record.
                ' Example: Name colParty removes |Party-0 or |Party--1.
                Grpstring7 = "|" & Replace(e.Column.Name, "col", "") & "-"
                Grpstring = System.Text.RegularExpressions.Regex.Replace(Grpstring, System.Text.RegularExpressions.Regex.Escape(Grpstring7) & "-?\d+", "")
            End If
            ' For a group row, the token with the current group index is removed and then
            ' appended, so it appears once and moves to the end. Unbound columns are keyed by
            ' FieldName and bound ones by Name without col; colGroupName at index 0 gives
            ' |GroupName-0.
            If e.IsForGroupRow Then
                If e.Column.UnboundType <> DevExpress.Data.UnboundColumnType.Bound Then
                    Grpstring7 = "|" & Replace(e.Column.FieldName, "col", "") & "-" & e.Column.GroupIndex

                    Grpstring = Replace(Grpstring, Grpstring7, "")
                    Grpstring = Grpstring + Grpstring7

                Else
                    Grpstring7 = "|" & Replace(e.Column.Name, "col", "") & "-" & e.Column.GroupIndex
                    Grpstring = Replace(Grpstring, Grpstring7, "")
                    Grpstring = Grpstring + Grpstring7
                End If
            End If
            ' Zero amounts, balances and day counts are shown blank, but the stored value stays 0,
            ' so sums and the Days average still include it.
            If e.Column.ToString = "Amount" Or e.Column.ToString = "Balance" Or e.Column.ToString = "Days" Then
                If rnull(e.Value) = 0 Then
                    e.DisplayText = ""
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub txtBc_TextChanged(sender As Object, e As EventArgs) Handles txtBc.TextChanged

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click

        ' The preview header carries the firm name and the as-on date on two lines, and
        ' PrintingSystem1 is set to A4 with narrow margins before the ribbon preview opens.
        GridView1.OptionsPrint.RtfPageHeader = m_sFirm + vbCrLf + "Outstanding Report as on " + Format(MskDtt.Value, "dd/MM/yyyy")
        Me.PrintingSystem1.PageSettings.TopMargin = 0
        Me.PrintingSystem1.PageSettings.BottomMargin = 5
        Me.PrintingSystem1.PageSettings.LeftMargin = 5
        Me.PrintingSystem1.PageSettings.RightMargin = 5
        Me.PrintingSystem1.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        GridView1.ShowRibbonPrintPreview()
    End Sub

    Private Sub GridControl1_Click(sender As Object, e As EventArgs) Handles GridControl1.Click

    End Sub

    Private Sub GridControl1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridControl1.KeyDown

    End Sub

    Private Sub GridView1_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        Crow = e.FocusedRowHandle
    End Sub

    Private Sub Gridview1_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        Try
            Dim Flg As String
            ' Rows whose hidden s_flg is * are painted bold black on light blue.
            Flg = RnullS(GridView1.GetRowCellValue(e.RowHandle, "s_flg"))
            If Flg = "*" Then
                e.Appearance.BackColor = Color.LightBlue
                e.Appearance.ForeColor = Color.Black
                e.Appearance.Font = New Font(e.Appearance.Font, Drawing.FontStyle.Bold)

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CmbExport_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbExport.SelectedIndexChanged
        ' The event fires only when the selection changes, so picking the same format twice in a
        ' row does not export again.
        ExportTo()
    End Sub
    Private Sub ExportTo()
        ' Index 0 to 8 picks xlsx, xls, PDF, Docx, HTML, CSV, RTF, MHT or TXT. The dialog starts
        ' with the name DAYBOOK, and cancelling writes nothing. The view written is SchView when
        ' Schflg is set, else LedView when LedFlg is set, else GridView1.
        Dim fname As String = ""
        SaveFileDialog1.FileName = "DAYBOOK"
        If CmbExport.SelectedIndex = 0 Then
            SaveFileDialog1.DefaultExt = "xlsx"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            fname = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToXlsx(fname)
                Exit Sub
            End If

            If LedFlg Then
                LedView.ExportToXlsx(fname)
                Exit Sub
            End If
            GridView1.ExportToXlsx(fname)
        End If
        If CmbExport.SelectedIndex = 1 Then
            SaveFileDialog1.DefaultExt = "xls"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            fname = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToXls(fname)
                Exit Sub
            End If
            If LedFlg Then
                LedView.ExportToXls(fname)
                Exit Sub
            End If
            GridView1.ExportToXls(fname)
        End If
        If CmbExport.SelectedIndex = 2 Then
            SaveFileDialog1.DefaultExt = "PDF"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            fname = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToPdf(fname)
                Exit Sub
            End If
            If LedFlg Then
                LedView.ExportToPdf(fname)
                Exit Sub
            End If
            GridView1.ExportToPdf(fname)
        End If
        If CmbExport.SelectedIndex = 3 Then
            SaveFileDialog1.DefaultExt = "Docx"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            fname = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToDocx(fname)
                Exit Sub
            End If
            If LedFlg Then
                LedView.ExportToDocx(fname)
                Exit Sub
            End If
            GridView1.ExportToDocx(fname)
        End If
        If CmbExport.SelectedIndex = 4 Then
            SaveFileDialog1.DefaultExt = "HTML"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            fname = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToHtml(fname)
                Exit Sub
            End If
            If LedFlg Then
                LedView.ExportToHtml(fname)
                Exit Sub
            End If
            GridView1.ExportToHtml(fname)
        End If
        If CmbExport.SelectedIndex = 5 Then
            SaveFileDialog1.DefaultExt = "CSV"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            fname = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToCsv(fname)
                Exit Sub
            End If
            If LedFlg Then
                LedView.ExportToCsv(fname)
                Exit Sub
            End If
            GridView1.ExportToCsv(fname)
        End If
        If CmbExport.SelectedIndex = 6 Then
            SaveFileDialog1.DefaultExt = "RTF"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            fname = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToRtf(fname)
                Exit Sub
            End If
            If LedFlg Then
                LedView.ExportToRtf(fname)
                Exit Sub
            End If
            GridView1.ExportToRtf(fname)
        End If
        If CmbExport.SelectedIndex = 7 Then
            SaveFileDialog1.DefaultExt = "MHT"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            fname = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToMht(fname)
                Exit Sub
            End If
            If LedFlg Then
                LedView.ExportToMht(fname)
                Exit Sub
            End If
            GridView1.ExportToMht(fname)
        End If
        If CmbExport.SelectedIndex = 8 Then
            SaveFileDialog1.DefaultExt = "TXT"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            fname = SaveFileDialog1.FileName
            If Schflg Then
                SchView.ExportToText(fname)
                Exit Sub
            End If
            If LedFlg Then
                LedView.ExportToText(fname)
                Exit Sub
            End If
            GridView1.ExportToText(fname)
        End If
    End Sub

    Private Sub TxtCode_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' F3 opens the account search only when the box already has text, and the search is
            ' limited by AC_UNTYP='SD'.
            If Len(Trim(TxtCode.Text)) <> 0 Then
                ModuleSrch.m_SrchAcmas(TxtCode, "AC_UNTYP='SD'")
            End If
        End If
    End Sub

    Private Sub TxtCode_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        Try
            If Len(Trim(TxtCode.Text)) = 0 Then
                Exit Sub
            End If
            ' Acdata keeps the last validated account, and BtnMail reads its mail address from it.
            ' Blank text is accepted without a lookup, an unknown code cancels validation, and
            ' exceptions are swallowed.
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

    Private Sub TxtCode_TextChanged(sender As Object, e As EventArgs) Handles TxtCode.TextChanged

    End Sub

    Private Sub TxtRep_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtRep.KeyDown
        If e.KeyCode = Keys.F3 Then
            ModuleSrch.m_srchRepMas(TxtRep)
        End If
    End Sub

    Private Sub TxtRep_TextChanged(sender As Object, e As EventArgs) Handles TxtRep.TextChanged

    End Sub

    Private Sub TxtRep_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtRep.Validating
        ' A blank value means no salesman, which makes Load_Details and the statement use
        ' GetOUTNEW. An unknown code cancels validation, and a known one shows the name in LblRep.
        If Trim(TxtRep.Text) = "" Then
            Exit Sub
        End If
        RepdataFn.GetRepMas(Trim(TxtRep.Text), Repdata)
        If Repdata.CRM_EXIST = True Then
            LblRep.Text = Repdata.CRM_NM
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub BtnStatement_Click(sender As Object, e As EventArgs) Handles BtnStatement.Click
        ' A failing step stops the statement and shows the error instead of opening the viewer.
        On Error GoTo ErrHandler
        ' Builds BcString the same way as BtnOk, but the report gets the service rows as returned,
        ' without the tc, cheque-date and day-count filters of Load_Details.
        FraSel.Visible = False
        Dim countc As Integer = 0
        Dim sw As New StringWriter()
        BcString = ""
        Dim dt As New DataTable
        dt = New DataTable
        dt.Columns.Add(New DataColumn("BRCOD", GetType(String)))
        dt.Columns.Add(New DataColumn("BRID", GetType(String)))
        For I = 0 To ListCom.Items.Count - 1
            If ListCom.Items(I).Checked = True Then
                countc = countc + 1
                dt.Rows.Add(Trim(RnullS(ListCom.Items(I).SubItems(1).Text)), 0)
            End If
        Next
        If countc = 0 Then
            Exit Sub
        End If
        dt.TableName = "Table"
        dt.WriteXml(sw)
        BcString = sw.ToString()

        Dim rpt As New Rpt_Viewer
        Dim reportDoc As New ReportDocument()

        Dim dt1 As DataTable
        Dim dt2 As DataTable
        dt1 = New DataTable
        dt2 = New DataTable
        Dim Ds As New DataSet
        Dim Ds1 As New DataSet

        If Len(Trim(TxtRep.Text)) = 0 Then
            Ds = DbService1.GetOUTNEW(m_Constring, Format(MskDtt.Value, "yyyy-MM-dd"), BcString, TxtCode.Text, IIf(OptBill.Checked, "O", "L"), "<REPORT_SERVICE_USER>", "<REPORT_SERVICE_KEY>")
        Else
            Ds = DbService1.GetOUTREPNEW(m_Constring, Format(MskDtt.Value, "yyyy-MM-dd"), BcString, TxtCode.Text, IIf(OptBill.Checked, "O", "L"), Trim(TxtRep.Text), IIf(ChkMaster.Checked, 1, 0), "<REPORT_SERVICE_USER>", "<REPORT_SERVICE_KEY>")
        End If
        dt1 = Ds.Tables(0)
        ' The subreport's table comes from GetOUTPDC with an empty branch string and no salesman
        ' code, so the branch and salesman choices do not narrow it.
        Ds1 = DbService1.GetOUTPDC(m_Constring, Format(MskDtt.Value, "yyyy-MM-dd"), "", TxtCode.Text, IIf(OptBill.Checked, "O", "L"), "<REPORT_SERVICE_USER>", "<REPORT_SERVICE_KEY>")
        dt2 = Ds1.Tables(0)
        ' The report file is read from the Reports folder under the application folder; a missing
        ' file or subreport raises an error that goes to the handler.
        reportDoc.Load(Application.StartupPath & "\Reports\acstatement.rpt")
        reportDoc.SetDataSource(dt1)
        reportDoc.Subreports(0).SetDataSource(dt2)
        reportDoc.SetParameterValue("Dt", Format(MskDtt.Value, "yyyy-MM-dd"))
        ' The branch name in parentheses follows the firm name only when a branch code is entered
        ' and branch accounting is on.
        reportDoc.SetParameterValue("FirmName", Trim(m_sFirm) + IIf(Not Trim(txtBc.Text) = "" And m_Sysc.BranchAccounting = True, "(" & LblBc.Text & ")", ""))
        reportDoc.SetParameterValue("FirmAdd1", m_sFirmAdd)
        reportDoc.SetParameterValue("Caption", "Account Statement as on " & Format(MskDtt.Value, "dd-MM-yyyy"))
        ' With ChkUnadj cleared, only records whose ACPAY.TC is 1 reach the report.
        If Not ChkUnadj.Checked Then
            reportDoc.RecordSelectionFormula = "{ACPAY.TC}='1'"
        End If

        rpt.CrptV.ReportSource = reportDoc
        rpt.Show()
        Exit Sub
ErrHandler:
        MsgBox(Err.Description)
    End Sub


    Private Sub BtnDone_Click(sender As Object, e As EventArgs) Handles BtnDone.Click
        FraSel.Visible = False
    End Sub

    Private Sub BtnBrsearch_Click(sender As Object, e As EventArgs) Handles BtnBrsearch.Click
        DisplayList()
        ' Reopening the frame rebuilds the list, so earlier unchecking is lost and every listed
        ' branch is checked again.
        FraSel.Visible = True
    End Sub

    Private Sub BtnMail_Click(sender As Object, e As EventArgs) Handles BtnMail.Click
        ' The prompt defaults to No. Mail also needs an account code and a mail address on the
        ' account last read by TxtCode validation.
        If MsgBox("Do You Want to Send Mail", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = vbNo Then
            Exit Sub
        End If
        If Len(Trim(TxtCode.Text)) = 0 Then
            MsgBox("Select an account to mail")
            Exit Sub
        End If
        If Trim(Acdata.Admail) = "" Then
            MsgBox("No mail Id is given for this account")
            Exit Sub
        End If

        Dim Cpath As String = ""
        Dim Attach As String = ""
        Dim Nar As String = ""
        Dim AdDs As New DataSet
        Dim AdDt As New DataTable
        Dim clmail As String = ""
        Dim tmail As String
        Dim Subj As String
        Dim ExpOpt As XlsxExportOptionsEx

        tmail = Acdata.Admail
        ExpOpt = New XlsxExportOptionsEx
        ExpOpt.ExportType = DevExpress.Export.ExportType.WYSIWYG
        ExpOpt.ApplyFormattingToEntireColumn = DevExpress.Utils.DefaultBoolean.True
        ExpOpt.AllowGrouping = DevExpress.Utils.DefaultBoolean.False
        Subj = m_sFirm + vbCrLf + "Pending Bills as on " + Format(MskDtt.Value, "dd/MM/yyyy")
        ' The grid's print header is set before the PDF export so the attachment carries the firm
        ' name and date.
        GridView1.OptionsPrint.RtfPageHeader = Subj
        Subj = "Pending Bills as on " + Format(MskDtt.Value, "dd/MM/yyyy")
        Cpath = ""
        ' The attachment is written to the mail folder under the application folder and named by
        ' account code; code A001 gives Pendingrct-A001.pdf.
        Attach = Application.StartupPath + "\mail\Pendingrct-" + Trim(TxtCode.Text) + ".pdf"
        GridView1.ExportToPdf(Attach)

        AdDs.Clear()
        Nar = "Greetings from " & m_sFirm & vbCrLf
        Nar = Nar + "Please find the attached " & Subj & vbCrLf
        Nar = Nar + vbCrLf
        Nar = Nar + "Thanks & Regards " & vbCrLf
        Nar = Nar + m_sFirm
        clmail = ""

        ' A configured SMTP user selects the first sending routine, otherwise MailSend is used;
        ' both get the firm name, the account's address, the body text and the PDF.
        If Len(Trim(m_SmtpUser)) <> 0 Then
            MailSendAmazon(m_sFirm, tmail, clmail, "Recevibales ", Nar, Attach, Cpath)
        Else
            MailSend(m_sFirm, tmail, clmail, "Recelivables ", Nar, Attach, Cpath)
        End If
        ' The attachment is deleted after sending, and errors from deleting either path are
        ' ignored.
        Try
            Kill(Attach)
        Catch ex As Exception

        End Try
        Try
            Kill(Cpath)
        Catch ex As Exception

        End Try

        MsgBox("over")
    End Sub

    Private Sub TxtGc_TextChanged(sender As Object, e As EventArgs) Handles TxtGc.TextChanged

    End Sub
End Class
End Namespace
