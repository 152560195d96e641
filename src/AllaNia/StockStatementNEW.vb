' Builds a stock statement for a date range and branch, and drills down to a per-item stock ledger
' on the same grid control. The user picks a list type in cmbList, which DisplayList maps to Opt
' and loads into DgOrd with a Sel tick per row. BtnOk writes that list table as XML into
' ListString, and Load_Details fetches the statement rows into M_Dt. GridV then binds and formats
' M_Dt in GridView1, grouped by its first column. Enter on a statement row saves the row and shows
' that item's ledger in LedView through Get_ledger; Escape there rebuilds the statement. The
' Ledflg field records which view is showing and decides what Escape, BtnOk and printing do.
Imports System.Data.SqlClient
Imports System.IO
Imports DevExpress
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Data
Imports DevExpress.XtraGrid.Columns
Imports System.Math
Namespace allaNia
Public Class StockStatementNEW
    Dim Csrdata As New ClassStockReport
    Dim Csrdatafn As New ClassStockReportfn
    ''' <summary>
    ''' Holds the company, group or subgroup list returned by GetList for the current Opt. It is
    ''' bound to DgOrd, and BtnOk reads it back through DgOrd.DataSource.
    ''' </summary>
    Dim ListDt As New DataTable
    ''' <summary>
    ''' XML text of the whole list table, including each row's Sel value. BtnOk builds it, and
    ''' Load_Details passes it to GetStockStatement together with Opt.
    ''' </summary>
    Dim ListString As String
    ''' <summary>
    ''' One-letter list type: C, G or T. GetList and GetStockStatement both receive it, so the list
    ''' shown and the statement fetched use the same type.
    ''' </summary>
    Dim Opt As String
    Dim Brdata As New ClassBrmas
    Dim BrdataFn As New ClassBrmasFn
    ''' <summary>
    ''' Row handle last focused in GridView1, kept current by FocusedRowChanged. Enter uses it to
    ''' pick the item whose ledger opens.
    ''' </summary>
    Dim Crow As Integer
    ''' <summary>
    ''' Code of the item whose ledger is showing. BtnOk reuses it to rerun the ledger after the
    ''' dates are changed.
    ''' </summary>
    Dim LedCode As String
    ''' <summary>
    ''' True while LedView is the main view. Get_ledger sets it and Escape in LedView clears it;
    ''' form-level Escape, BtnOk and printing branch on it.
    ''' </summary>
    Dim Ledflg As Boolean
    ''' <summary>
    ''' Statement table built by Load_Details. It outlives the load because GridV rebinds it each
    ''' time the user returns from the ledger.
    ''' </summary>
    Dim M_Dt As New DataTable
    ''' <summary>
    ''' Row handle to refocus after leaving the ledger. Enter sets it from Crow, and Load resets it
    ''' to 0.
    ''' </summary>
    Dim Mrow As Integer
    ''' <summary>
    ''' Reloads the list whenever the list type text changes, so DgOrd always matches cmbList.
    ''' </summary>
    Private Sub cmbList_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbList.TextChanged
        DisplayList()
    End Sub

    ''' <summary>
    ''' DisplayList is called directly here, so the list is refreshed even when the selection was
    ''' already at index 0.
    ''' </summary>
    Public Sub Clearall()

        DtpFr.Value = Date.Today
        cmbList.SelectedIndex = 0
        DisplayList()
    End Sub
    Private Sub DisplayList()
        ' Indexes 0, 1 and 2 select C, G and T. Any other index leaves Opt at its previous value.
        If cmbList.SelectedIndex = 0 Then
            Opt = "C"
        ElseIf cmbList.SelectedIndex = 1 Then
            Opt = "G"
        ElseIf cmbList.SelectedIndex = 2 Then
            Opt = "T"
        End If
        ' DgOrd setup below addresses the code and Name columns by name, so the table GetList
        ' fills must contain both.
        Csrdatafn.GetList(Opt, ListDt)
        ' Sel is added with a default of True, so every listed entry starts ticked, and before
        ' binding, so that the grid shows it (Mono's grid does not take a column added later).
        Dim MyDataColumn As New DataColumn("Sel")
        MyDataColumn.DataType = Type.GetType("System.Boolean")
        MyDataColumn.DefaultValue = True
        ListDt.Columns.Add(MyDataColumn)
        DgOrd.Refresh()
        DgOrd.DataSource = ListDt
        DgOrd.EnableHeadersVisualStyles = False
        DgOrd.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgOrd.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With DgOrd.Columns
            ' code is only hidden, not removed, so it still goes into the XML sent with the
            ' statement request.
            .Item("code").Visible = False
            .Item("Name").Width = 300
            .Item("Name").HeaderText = "Description"
            .Item("Name").DisplayIndex = 1
            ' Name is locked so that only the Sel tick can be edited in this grid.
            .Item("Name").ReadOnly = True
        End With
    End Sub
    ''' <summary>
    ''' Sets every row's Sel to the checkbox state, ticking or clearing the whole list in one step.
    ''' The values are written through the grid cells into the bound ListDt.
    ''' </summary>
    Private Sub ChkSel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSel.CheckedChanged
        For Each r As DataGridViewRow In DgOrd.Rows
            If ChkSel.Checked = True Then
                r.Cells("Sel").Value = True
            Else
                r.Cells("Sel").Value = False
            End If
        Next
    End Sub
    Private Sub StockStatement_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' Runs on every activation, so the form is re-maximised each time it regains focus.
        WindowState = FormWindowState.Maximized
    End Sub

    Private Sub BatchStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim bVal As Boolean
        If e.KeyCode = Keys.Escape Then
            If Ledflg = False Then 'If the ledger is not shown close the form
                ' DefaultButton2 makes No the default answer, so a stray Enter does not close the
                ' form.
                If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                    Me.Close()
                Else
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter acts as Tab, except on buttons and grids, where it keeps its normal
            ' action.
            bVal = TypeOf ActiveControl Is Button Or TypeOf ActiveControl Is DataGridView Or TypeOf ActiveControl Is GridControl
            If bVal = True Then Exit Sub
            ' Sends a Tab keystroke so focus moves to the next control in tab order.
            SendKeys.Send("{tab}")
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Sizes the form to the screen's working area and fits the panel and grid inside it. For
    ''' example, a 1366x728 working area gives Panel1 1346x578 and GridControl1 1331x578.
    ''' </summary>
    Private Sub SalesJournal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Size = Screen.PrimaryScreen.WorkingArea.Size
        Panel1.Width = Me.Width - 20
        Panel1.Height = Me.Height - 150
        GridControl1.Width = Panel1.Width - 15
        GridControl1.Height = Panel1.Height
        ' Index 0 is the only view value for which GridV formats GridView1.
        CmbView.SelectedIndex = 0
        Mrow = 0
        Clearall()
        txtBc.Text = m_DefaultBranch
        LblBc.Text = ""
        ' The service URL must be set before GetBrmas runs below, because that lookup uses
        ' DbService1.
        DbService1.Url = m_URL
        ' Under branch accounting, a non-blank m_BranchCode fixes the branch and shows its name,
        ' and a non-blank m_UserBranch disables the box. Without branch accounting, the default
        ' branch set above is kept.
        If m_Sysc.BranchAccounting = True Then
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
    ''' Rebuilds M_Dt from a fresh statement query and then displays it. Quantities are scaled by
    ''' each item's pm_un, while values are copied unscaled. Existing grid columns and the data
    ''' binding are cleared first, so the grid regenerates its columns from the new table.
    ''' </summary>
    Private Sub Load_Details()
        Dim Dt As New DataTable
        Dt.Clear()
        GridView1.Columns.Clear()
        LedView.Columns.Clear()
        GridControl1.DataSource = Nothing
        Dim Opstock, Opval, TotOpPurqty, PurValue, Clstock, Clval, ClPurqty As Double
        Dim OtherIssue, OtherReceipt As Double
        Dim Issueval, SalesVal, OtherIssueVal, OthrreceiptVal As Double
        Dim Tbl As New DataTable
        Dim Pr1, Qt1, Opqty, Rctqty, Rctval, Rctprval, OthrRctVal, OthrRctPrval, Issqty, Issval, Othissqty, OthissVal, Clqty, Clprtval As Double 'Row entries
        Dim Code As String
        Opval = 0
        Opstock = 0
        PurValue = 0
        TotOpPurqty = 0
        OthrreceiptVal = 0
        OtherReceipt = 0
        Issueval = 0
        SalesVal = 0
        OtherIssueVal = 0
        OtherIssue = 0
        ClPurqty = 0
        Clstock = 0
        Code = ""
        Crow = 0
        M_Dt.Clear()

        ' A new table replaces the old one so that no earlier columns or rows carry over. Column
        ' order matters: Rows.Add below fills the columns by position, and GridV groups on column
        ' 0.
        M_Dt = New DataTable
        M_Dt.Columns.Add(New DataColumn("GroupName", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Code", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("PartNo", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("HSN", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Particulars", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("Packing", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("RackNo", GetType(String)))
        ' The quantity columns (OpStock, Purchase, OtherRct, Sales, OtherIssue, ClStock) are typed
        ' String, so the Doubles stored in them become text. The value columns are Double, which
        ' lets the grid sum them.
        M_Dt.Columns.Add(New DataColumn("OpStock", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("OpValue", GetType(Double)))
        M_Dt.Columns.Add(New DataColumn("Purchase", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("PurchaseValue", GetType(Double)))
        M_Dt.Columns.Add(New DataColumn("OtherRct", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("OtherRctValue", GetType(Double)))
        M_Dt.Columns.Add(New DataColumn("Sales", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("SalesValue", GetType(Double)))
        M_Dt.Columns.Add(New DataColumn("OtherIssue", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("OtherIssueValue", GetType(Double)))
        M_Dt.Columns.Add(New DataColumn("ClStock", GetType(String)))
        M_Dt.Columns.Add(New DataColumn("ClValue", GetType(Double)))

        ' The query receives the day before DtpFr as a date value, the from and to dates as the
        ' pickers' text, the list type, the XML list and the trimmed branch code.
        Csrdatafn.GetStockStatement(DateAdd("d", -1, DtpFr.Value), DtpFr.Text, DtPto.Text, Opt, ListString, Trim(txtBc.Text), Tbl)

        For Each R1 As DataRow In Tbl.Rows
            Opqty = 0
            Pr1 = 0
            Rctqty = 0
            Rctprval = 0
            OthrRctVal = 0
            OthrRctPrval = 0
            Issqty = 0
            Issval = 0
            Othissqty = 0
            OthissVal = 0
            Clqty = 0
            Clprtval = 0
            ' When pm_un is not 1, each quantity is divided by pm_un and rounded to 3 places, with
            ' a pm_un of 0 treated as 1. For example, opqty 25 with pm_un 12 gives 2.083.
            If rnull(R1("PM_UN")) <> 1 Then
                Opqty = Math.Round(rnull(R1("opqty")) / IIf(rnull(R1("pm_un")) = 0, 1, rnull(R1("pm_un"))), 3)
                ' Receipts combine rctqty and rctfqty before scaling. The unscaled branch below
                ' adds them the same way.
                Rctqty = Math.Round((rnull(R1("rctqty")) + rnull(R1("rctfqty"))) / IIf(rnull(R1("pm_un")) = 0, 1, rnull(R1("pm_un"))), 3)
                OthrRctVal = Math.Round(rnull(R1("othrctqty")) / IIf(rnull(R1("pm_un")) = 0, 1, rnull(R1("pm_un"))), 3)
                Rctval = 0
                Issqty = Math.Round(rnull(R1("issqty")) / IIf(rnull(R1("pm_un")) = 0, 1, rnull(R1("pm_un"))), 3)
                Othissqty = Math.Round((rnull(R1("othissqty"))) / IIf(rnull(R1("pm_un")) = 0, 1, rnull(R1("pm_un"))), 3)
                Clqty = Math.Round(rnull(R1("clqty")) / IIf(rnull(R1("pm_un")) = 0, 1, rnull(R1("pm_un"))), 3)

            Else
                Opqty = rnull(R1("opqty"))
                Pr1 = 0
                Rctqty = rnull(R1("rctqty")) + rnull(R1("rctfqty"))
                Rctprval = 0
                OthrRctVal = rnull(R1("othrctqty"))
                OthrRctPrval = 0
                Rctval = 0
                Qt1 = 0
                Issqty = rnull(R1("issqty"))
                Issval = 0
                Othissqty = rnull(R1("othissqty"))
                OthissVal = 0
                Clqty = rnull(R1("clqty"))
                Clprtval = 0
            End If
            ' Value fields are read unscaled on both branches, so only the quantity columns depend
            ' on pm_un.
            Opval += rnull(R1("opprtval"))
            Opstock += rnull(R1("opprtval"))
            PurValue += rnull(R1("rctprtval"))
            TotOpPurqty += rnull(R1("rctprtval"))
            OthrreceiptVal += rnull(R1("othrctprtval"))
            OtherReceipt += rnull(R1("othrctprtval"))

            Issueval += rnull(R1("issSrtval"))
            SalesVal += rnull(R1("issSrtval"))
            OtherIssueVal += rnull(R1("othissprtval"))
            OtherIssue += rnull(R1("othissprtval"))
            ' Clval takes just this row's closing value, which goes into ClValue below.
            Clval = rnull(R1("clprtval"))
            ClPurqty += Clval
            Clstock += Clval
            Code = Trim(RnullS(R1("code")))
            ' Values are listed in M_Dt column order: NAME fills GroupName, PM_COD fills Code,
            ' PM_BARCODE fills PartNo, pm_nm fills Particulars and pm_un fills Packing. Adding a
            ' column to M_Dt means adding its value at the same position here.
            M_Dt.Rows.Add(RnullS(R1("NAME")), RnullS(R1("PM_COD")), RnullS(R1("PM_BARCODE")), RnullS(R1("PM_HSN")), RnullS(R1("pm_nm")), RnullS(R1("pm_un")), RnullS(R1("pm_rck")), Opqty, rnull(R1("opprtval")), _
                           Rctqty, rnull(R1("rctprtval")), OthrRctVal, rnull(R1("othrctprtval")), Issqty, rnull(R1("issSrtval")), Othissqty, rnull(R1("othissprtval")), Clqty, Clval)
        Next
        GridV()
    End Sub
    ''' <summary>
    ''' Binds M_Dt to GridControl1 and, when CmbView is at index 0, formats GridView1 as the main
    ''' view. Load_Details calls it after a load, and LedView's Escape calls it to return from the
    ''' ledger.
    ''' </summary>
    Private Sub GridV()
        ' This local takes the saved field Mrow, so the statement refocuses that row handle.
        Dim Mrow As Integer
        Mrow = Me.Mrow
        ' Columns and the data source are cleared before rebinding, so GridView1 gets columns
        ' generated afresh from M_Dt even after LedView was the main view.
        GridView1.Columns.Clear()
        LedView.Columns.Clear()
        GridControl1.DataSource = Nothing
        GridControl1.DataSource = M_Dt
        ' Any exception stops formatting at that point without a message, leaving the grid bound
        ' but partly formatted.
        Try
            If CmbView.SelectedIndex = 0 Then  ' Used for gridview
                GridControl1.MainView = GridView1
                GridView1.Columns("OpValue").DisplayFormat.FormatType = FormatType.Numeric
                GridView1.Columns("OpValue").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns("OpValue").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                ' Str returns a leading space for positive numbers, so Trim is needed. With
                ' m_IDecpos 2 the format becomes "N2".
                GridView1.Columns("OpValue").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
                GridView1.Columns("PurchaseValue").DisplayFormat.FormatType = FormatType.Numeric
                GridView1.Columns("OtherRctValue").DisplayFormat.FormatType = FormatType.Numeric
                GridView1.Columns("SalesValue").DisplayFormat.FormatType = FormatType.Numeric

                GridView1.Columns("OtherIssueValue").DisplayFormat.FormatType = FormatType.Numeric
                GridView1.Columns("ClValue").DisplayFormat.FormatType = FormatType.Numeric

                GridView1.Columns("PurchaseValue").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
                GridView1.Columns("OtherRctValue").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
                GridView1.Columns("SalesValue").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
                GridView1.Columns("OtherIssueValue").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
                GridView1.Columns("ClValue").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))

                GridView1.Columns("OpStock").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns("OpStock").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

                GridView1.Columns("Purchase").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns("Purchase").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

                GridView1.Columns("PurchaseValue").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns("PurchaseValue").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

                GridView1.Columns("OtherRct").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns("OtherRct").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

                GridView1.Columns("OtherRctValue").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns("OtherRctValue").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

                GridView1.Columns("Sales").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns("Sales").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

                GridView1.Columns("SalesValue").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns("SalesValue").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

                GridView1.Columns("OtherIssue").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns("OtherIssue").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

                GridView1.Columns("OtherIssueValue").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns("OtherIssueValue").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

                GridView1.Columns("ClStock").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns("ClStock").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

                GridView1.Columns("ClValue").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                GridView1.Columns("ClValue").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

                ' The four value columns are hidden by default. When m_ShowCost is 0, cost-related
                ' value columns are also removed from the customisation form, so the user cannot
                ' show them again.
                GridView1.Columns("Particulars").Width = 150
                GridView1.Columns("Code").Visible = False
                GridView1.Columns("HSN").Visible = False
                GridView1.Columns("PurchaseValue").Visible = False
                GridView1.Columns("OtherRctValue").Visible = False
                GridView1.Columns("SalesValue").Visible = False
                GridView1.Columns("OtherIssueValue").Visible = False

                If m_ShowCost = 0 Then
                    GridView1.Columns("ClValue").OptionsColumn.ShowInCustomizationForm = False
                    GridView1.Columns("ClValue").Visible = False
                    GridView1.Columns("OtherRctValue").OptionsColumn.ShowInCustomizationForm = False
                    GridView1.Columns("OtherRctValue").Visible = False
                    GridView1.Columns("PurchaseValue").OptionsColumn.ShowInCustomizationForm = False
                    GridView1.Columns("PurchaseValue").Visible = False
                    GridView1.Columns("OpValue").OptionsColumn.ShowInCustomizationForm = False
                    GridView1.Columns("OpValue").Visible = False
                End If
                ' The grouping column's caption follows the list type chosen in cmbList.
                If cmbList.SelectedIndex = 0 Then
                    GridView1.Columns("GroupName").Caption = "Company"
                End If
                If cmbList.SelectedIndex = 1 Then
                    GridView1.Columns("GroupName").Caption = "Group"
                End If
                If cmbList.SelectedIndex = 2 Then
                    GridView1.Columns("GroupName").Caption = "Sub Group"
                End If

                '---------------------------------------------------------------------------
                ' ADDING SUMMARY ITEMS TO A GROUP 
                '---------------------------------------------------------------------------
                GridView1.GroupSummary.Clear()
                Dim itemOpening As New GridGroupSummaryItem                     ' object for the Total summary (all rows)
                ' Opening, closing, purchase and other-receipt sums are added only when m_ShowCost
                ' is 1. Sales and other-issue sums are always added.
                If m_ShowCost = 1 Then
                    With itemOpening                                            ' Total OPENING Summary
                        .FieldName = "OpValue"
                        .SummaryType = SummaryItemType.Sum
                        .ShowInGroupColumnFooter = GridView1.Columns("OpValue")
                        ' With m_IDecpos 2, a group footer shows, for example, "Total 1,250.00".
                        .DisplayFormat = "Total {0:n" & m_IDecpos.ToString & "}"
                        GridView1.GroupSummary.Add(itemOpening)
                    End With
                    GridView1.Columns.ColumnByFieldName("OpValue").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                    GridView1.Columns.ColumnByFieldName("OpValue").SummaryItem.DisplayFormat = "Total: {0:n" & m_IDecpos.ToString & "}"

                    Dim itemClValue As New GridGroupSummaryItem
                    With itemClValue                                            ' Total closing value
                        .FieldName = "ClValue"
                        .SummaryType = SummaryItemType.Sum
                        .ShowInGroupColumnFooter = GridView1.Columns("ClValue")
                        .DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
                        GridView1.GroupSummary.Add(itemClValue)
                    End With
                    GridView1.Columns.ColumnByFieldName("ClValue").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                    GridView1.Columns.ColumnByFieldName("ClValue").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

                    Dim itemPurchaseValue As New GridGroupSummaryItem
                    With itemPurchaseValue                                      ' Total purchase value
                        .FieldName = "PurchaseValue"
                        .SummaryType = SummaryItemType.Sum
                        .ShowInGroupColumnFooter = GridView1.Columns("PurchaseValue")
                        .DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
                        GridView1.GroupSummary.Add(itemPurchaseValue)
                    End With
                    GridView1.Columns.ColumnByFieldName("PurchaseValue").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                    GridView1.Columns.ColumnByFieldName("PurchaseValue").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

                    Dim itemOtherRctValue As New GridGroupSummaryItem
                    With itemOtherRctValue                                      ' Total other receipt value
                        .FieldName = "OtherRctValue"
                        .SummaryType = SummaryItemType.Sum
                        .ShowInGroupColumnFooter = GridView1.Columns("OtherRctValue")
                        .DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
                        GridView1.GroupSummary.Add(itemOtherRctValue)
                    End With
                    GridView1.Columns.ColumnByFieldName("OtherRctValue").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                    GridView1.Columns.ColumnByFieldName("OtherRctValue").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

                End If

                Dim itemSalesValue As New GridGroupSummaryItem
                With itemSalesValue                                             ' Total sales value
                    .FieldName = "SalesValue"
                    .SummaryType = SummaryItemType.Sum
                    .ShowInGroupColumnFooter = GridView1.Columns("SalesValue")
                    .DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
                    GridView1.GroupSummary.Add(itemSalesValue)
                End With
                GridView1.Columns.ColumnByFieldName("SalesValue").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                GridView1.Columns.ColumnByFieldName("SalesValue").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

                Dim itemOtherIssueValue As New GridGroupSummaryItem
                With itemOtherIssueValue                                        ' Total other issue value
                    .FieldName = "OtherIssueValue"
                    .SummaryType = SummaryItemType.Sum
                    .ShowInGroupColumnFooter = GridView1.Columns("OtherIssueValue")
                    .DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
                    GridView1.GroupSummary.Add(itemOtherIssueValue)
                End With
                GridView1.Columns.ColumnByFieldName("OtherIssueValue").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                GridView1.Columns.ColumnByFieldName("OtherIssueValue").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

                ' Grouping on column 0 (GroupName) places the items under their company, group or
                ' subgroup.
                GridView1.Columns(0).GroupIndex = 0

                GridView1.ExpandAllGroups()
                GridView1.Appearance.GroupPanel.BackColor = Color.Yellow
                ' Restores the row saved before the ledger opened. It is 0 after a fresh load.
                GridView1.FocusedRowHandle = Mrow
                GridView1.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Disables the button while it works. In ledger mode it reruns the ledger for LedCode with the
    ''' current dates; otherwise it serialises the list and loads the statement.
    ''' </summary>
    Private Sub BtnGenerate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Dim selectedMember As StringWriter = New StringWriter()
        Dim listDt1 As DataTable = New DataTable
        BtnOk.Enabled = False
        If Ledflg = True Then
            Get_ledger(Trim(LedCode))
            BtnOk.Enabled = True
        Else
            ' DisplayList bound ListDt to DgOrd, so this reads back the same table, including any
            ' Sel changes made in the grid.
            listDt1 = DgOrd.DataSource
            listDt1.WriteXml(selectedMember)
            ListString = selectedMember.ToString()
            PnlInput.Visible = False
            Load_Details()
            BtnOk.Enabled = True
        End If
    End Sub
    Private Sub txtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBc.KeyDown
        Try
            ' F3 opens the branch search, which fills txtBc.
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(txtBc, "")

            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Keeps focus in the branch box while it is blank, names an unknown branch, or the lookup
    ''' throws. A valid branch shows its name in LblBc.
    ''' </summary>
    Private Sub txtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBc.Validating
        Try
            If Len(Trim(txtBc.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            BrdataFn.GetBrmas(Trim(txtBc.Text), Brdata, DbService1)
            If Brdata.BrExists = False Then
                e.Cancel = True
                Exit Sub
            End If
            LblBc.Text = Brdata.Brnm
        Catch ex As Exception
            e.Cancel = True
        End Try
    End Sub

    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub GridView1_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Try
            ' Blanks zero cells from visible index 4 onward, so empty quantities and values show
            ' nothing. The index counts only visible columns, so hiding columns changes which ones
            ' are affected.
            If e.Column.VisibleIndex > 3 Then
                If rnull(e.Value) = 0 Then
                    e.DisplayText = ""

                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtBc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBc.TextChanged

    End Sub

    ''' <summary>
    ''' Prints whichever view is showing, chosen by Ledflg. The page header holds the firm name and
    ''' both dates as dd/MM/yyyy.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If Ledflg = True Then
            LedView.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & " Stock Ledger  from " & Format(DtpFr.Value, "dd/MM/yyyy") & " To " & Format(DtPto.Value, "dd/MM/yyyy")
            LedView.ShowRibbonPrintPreview()
        Else
            GridView1.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Stock Statement from " & Format(DtpFr.Value, "dd/MM/yyyy") & " To " & Format(DtPto.Value, "dd/MM/yyyy")
            GridView1.ShowRibbonPrintPreview()
        End If


    End Sub

    Private Sub GridControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridControl1.Click

    End Sub

    Private Sub LedView_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles LedView.CustomColumnDisplayText
        Try
            ' Same zero blanking as in GridView1, starting from visible index 3 in the ledger.
            If e.Column.VisibleIndex > 2 Then
                If rnull(e.Value) = 0 Then
                    e.DisplayText = ""

                End If
            End If
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Shows the stock ledger in LedView on GridControl1, grouped by its second column with summed
    ''' receipts and issues. The query uses the LedCode field, which both callers set to the code
    ''' they pass in.
    ''' </summary>
    Private Sub Get_ledger(ByVal code As String)
        Dim Tbl As New DataTable
        Dim ds1 As New DataSet
        Ledflg = True
        Csrdatafn.GetStockLedger(DateAdd("d", -1, DtpFr.Value), DtpFr.Text, DtPto.Text, LedCode, Trim(txtBc.Text), Tbl)

        Dim Mrow As Integer
        Mrow = 0

        ' Columns are cleared so they are generated from Tbl. Tbl must therefore contain id,
        ' Receipts, Issues and Balance, which are addressed by name below.
        LedView.Columns.Clear()
        GridControl1.DataSource = Tbl
        GridControl1.MainView = LedView
        LedView.Columns("id").Visible = False
        LedView.Columns("Receipts").DisplayFormat.FormatType = FormatType.Numeric
        ' Ledger quantities use m_Iqtypos decimals rather than the value decimals used in the
        ' statement.
        LedView.Columns("Receipts").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))
        LedView.Columns("Receipts").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        LedView.Columns("Issues").DisplayFormat.FormatType = FormatType.Numeric
        LedView.Columns("Issues").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))
        LedView.Columns("Issues").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

        LedView.Columns("Balance").DisplayFormat.FormatType = FormatType.Numeric
        LedView.Columns("Balance").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))
        LedView.Columns("Balance").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

        ' Button1_Click sets its own ledger header before previewing, so this header shows only
        ' until that button is used.
        LedView.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Stock Ledger  Date:" & Format(DtpFr.Value, "dd/MM/yyyy") & " - " & Format(DtPto.Value, "")
        ' Summaries are cleared because this runs again for each ledger shown, which would
        ' otherwise stack duplicate items.
        LedView.GroupSummary.Clear()
        Dim ItemRcpt As New GridGroupSummaryItem
        Dim ItemIssue As New GridGroupSummaryItem
        With ItemRcpt                                            '  Total receipts summary
            .FieldName = "Receipts"
            .SummaryType = SummaryItemType.Sum
            .ShowInGroupColumnFooter = LedView.Columns("Receipts")
            .DisplayFormat = "Total {0:n" & m_Iqtypos.ToString & "}"
            LedView.GroupSummary.Add(ItemRcpt)
        End With
        LedView.Columns.ColumnByFieldName("Receipts").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        LedView.Columns.ColumnByFieldName("Receipts").SummaryItem.DisplayFormat = "Total: {0:n" & m_Iqtypos.ToString & "}"

        With ItemIssue                                           '  Total issues summary
            .FieldName = "Issues"
            .SummaryType = SummaryItemType.Sum
            .ShowInGroupColumnFooter = LedView.Columns("Issues")
            .DisplayFormat = "{0:n" & m_Iqtypos.ToString & "}"
            LedView.GroupSummary.Add(ItemIssue)
        End With
        LedView.Columns.ColumnByFieldName("Issues").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        LedView.Columns.ColumnByFieldName("Issues").SummaryItem.DisplayFormat = "{0:n" & m_Iqtypos.ToString & "}"

        ' Rows are grouped on column 1 of the ledger table.
        LedView.Columns(1).GroupIndex = 0

        LedView.ExpandAllGroups()

    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' Keeps Crow current for the Enter handler below.
        Crow = e.FocusedRowHandle
    End Sub

    Private Sub GridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Saves the row so that Escape from the ledger returns focus to it.
            Mrow = Crow
            LedCode = Trim(RnullS((GridView1.GetRowCellValue(Crow, "Code"))))
            Get_ledger(Trim(RnullS((GridView1.GetRowCellValue(Crow, "Code")))))
        End If
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub BtnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnList.Click
        ' Shows the list panel again so the selection can be changed before the next BtnOk.
        PnlInput.Visible = True
    End Sub

    Private Sub LedView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedView.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Clearing the flag first puts BtnOk, printing and form-level Escape back into
            ' statement mode. GridV then rebinds M_Dt and refocuses Mrow without querying again.
            Ledflg = False
            ' Code for escape
            GridView1.ExpandAllGroups()
            GridV()
            GridView1.Focus()
        Else
            Exit Sub
        End If
    End Sub
End Class
End Namespace
