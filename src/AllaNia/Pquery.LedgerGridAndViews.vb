' Sets up a DevExpress ledger grid of receipts, issues and balances, and fills the plain
' DataGridView DgvRpt with monthly receipt or sales figures or a supplier list. It also opens
' Crystal Reports viewers for the current DgvRpt row. GridV binds M_Dt to GridView1 and applies
' formats, hidden columns and group totals, using m_Iqtypos decimals for quantities and m_IDecpos
' for money. When m_ShowCost is 0, GridV masks cost-related values. Pressing Escape in LedView
' clears Ledflg and reruns GridV. In DgvRpt, Enter or double-click opens a bill when s_typ is
' nonzero, and F3/F4 search through SeaString.
Imports DevExpress.XtraGrid.Views.Grid
Namespace allaNia
Partial Public Class Pquery
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Supplies the month rows that BtnRct_Click and BtnSales_Click read through GetProRct and
    ''' GetProSal.
    ''' </summary>
    Dim Csrdatafn As New ClassSalesReportfn
    ''' <summary>
    ''' BtnSuppliers_Click reads AcExists and AdPh from this object to fill the Phone column.
    ''' </summary>
    Dim Supdata As New ClassAcmas
    ''' <summary>
    ''' GridV moves focus back to this row handle each time it rebuilds the grid.
    ''' </summary>
    Dim Mrow As Integer
    'Ledger Entries
    Private Sub GridV()
        Dim i As Integer = 0
        ' M_Dt is bound before the Try, so every column name used below must exist in it. If one
        ' is missing, the empty Catch abandons the remaining setup and keeps whatever formatting
        ' was already applied.
        GridControl1.DataSource = M_Dt
        Try
            Ledflg = False
            GridControl1.MainView = GridView1
            ' Quantity columns use "N" plus m_Iqtypos. For example, m_Iqtypos = 3 gives Str(3) = "
            ' 3", which Trim turns into "3", so the format "N3" shows 1234.5 as 1,234.500.
            GridView1.Columns("Receipt").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("Receipt").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("Receipt").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("Receipt").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))

            GridView1.Columns("Issue").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("Issue").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("Issue").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("Issue").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))

            GridView1.Columns("Balance").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("Balance").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("Balance").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("Balance").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))

            ' Money columns (Amount, Rate, Cost) take m_IDecpos instead, so values and quantities
            ' can carry different precision.
            GridView1.Columns("Amount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("Amount").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("Amount").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("Amount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))

            GridView1.Columns("Rate").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("Rate").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("Rate").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("Rate").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))

            GridView1.Columns("Cost").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("Cost").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("Cost").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("Cost").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            ' With m_ShowCost 0, Cost displays "****". The loop below writes 0 into Rate and
            ' Amount of the bound rows whose Type starts with "Transfer", "Purchase" or "ADHOC",
            ' or equals "Stock Adjustment". Because only a prefix is compared, "Purchase Return"
            ' matches but "Stock Adjustment X" does not.
            If m_ShowCost = 0 Then GridView1.Columns("Cost").DisplayFormat.FormatString = "****"
            If m_ShowCost = 0 Then
                For iq As Integer = 0 To GridView1.DataRowCount - 1
                    ' RnullS is applied before Trim and Mid. Mid on a shorter text returns only
                    ' what exists, so a Type of "Sale" yields "Sale" and fails every test.
                    If Mid(Trim(RnullS(GridView1.GetRowCellValue(iq, "Type"))), 1, 8) = "Transfer" Or Trim(RnullS(GridView1.GetRowCellValue(iq, "Type"))) = "Stock Adjustment" Or Mid(Trim(RnullS(GridView1.GetRowCellValue(iq, "Type"))), 1, 8) = "Purchase" Or Mid(Trim(RnullS(GridView1.GetRowCellValue(iq, "Type"))), 1, 5) = "ADHOC" Then
                        GridView1.SetRowCellValue(iq, "Rate", 0)
                        GridView1.SetRowCellValue(iq, "Amount", 0)
                    End If
                Next
            End If
            GridView1.Columns("Particulars").Width = 150

            ' Hiding only removes these columns from view; they remain in M_Dt and can still be
            ' used for summaries and cell writes.
            GridView1.Columns("ProdCode").Visible = False
            GridView1.Columns("Product").Visible = False
            GridView1.Columns("Barcode").Visible = False
            GridView1.Columns("GrnNo").Visible = False
            GridView1.Columns("BatchNo").Visible = False
            GridView1.Columns("ExpDate").Visible = False
            GridView1.Columns("BillDate").Visible = False
            GridView1.Columns("Cost").Visible = False
            GridView1.Columns("Unit").Visible = False
            GridView1.Columns("PreparedBy").Visible = False
            GridView1.Columns("DocUnit").Visible = False
            GridView1.Columns("UOM").Visible = False
            GridView1.Columns("Amount").Visible = False
            GridView1.Columns("HId").Visible = False

            ' GridV runs again on every Escape in LedView, so clearing first prevents duplicate
            ' group totals from piling up.
            Me.GridView1.GroupSummary.Clear()
            Dim gridGroupSummaryItem1 As New DevExpress.XtraGrid.GridGroupSummaryItem
            gridGroupSummaryItem1.FieldName = "Receipt"
            gridGroupSummaryItem1.SummaryType = DevExpress.Data.SummaryItemType.Sum
            ' The group item puts each group's sum under its own column in group footers. The
            ' column SummaryItem set below gives the grand total in the view footer, and only
            ' Receipt carries the "Total" prefix.
            gridGroupSummaryItem1.ShowInGroupColumnFooter = GridView1.Columns("Receipt")
            gridGroupSummaryItem1.DisplayFormat = "Total {0:n" & m_Iqtypos.ToString & "}"
            Me.GridView1.GroupSummary.Add(gridGroupSummaryItem1)
            GridView1.Columns.ColumnByFieldName("Receipt").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView1.Columns.ColumnByFieldName("Receipt").SummaryItem.DisplayFormat = "Total: {0:n" & m_Iqtypos.ToString & "}"

            Dim gridGroupSummaryItem2 As New DevExpress.XtraGrid.GridGroupSummaryItem
            gridGroupSummaryItem2.FieldName = "Issue"
            gridGroupSummaryItem2.SummaryType = DevExpress.Data.SummaryItemType.Sum
            gridGroupSummaryItem2.ShowInGroupColumnFooter = GridView1.Columns("Issue")
            gridGroupSummaryItem2.DisplayFormat = "{0:n" & m_Iqtypos.ToString & "}"
            Me.GridView1.GroupSummary.Add(gridGroupSummaryItem2)
            GridView1.Columns.ColumnByFieldName("Issue").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView1.Columns.ColumnByFieldName("Issue").SummaryItem.DisplayFormat = "{0:n" & m_Iqtypos.ToString & "}"

            ' Amount is summed only when m_ShowCost is exactly 1. Any other value, including 0,
            ' leaves the masked values untotalled.
            If m_ShowCost = 1 Then
                Dim gridGroupSummaryItem4 As New DevExpress.XtraGrid.GridGroupSummaryItem
                gridGroupSummaryItem4.FieldName = "Amount"
                gridGroupSummaryItem4.SummaryType = DevExpress.Data.SummaryItemType.Sum
                gridGroupSummaryItem4.ShowInGroupColumnFooter = GridView1.Columns("Amount")
                gridGroupSummaryItem4.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
                Me.GridView1.GroupSummary.Add(gridGroupSummaryItem4)
                GridView1.Columns.ColumnByFieldName("Amount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                GridView1.Columns.ColumnByFieldName("Amount").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"
            End If
            ' Expanding all groups keeps every ledger row visible before focus returns to Mrow.
            GridView1.ExpandAllGroups()
            GridView1.Appearance.GroupPanel.BackColor = Color.Yellow
            GridView1.FocusedRowHandle = Mrow
            GridView1.Focus()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Cells in colAmount, colTax and colDiscount that rnull evaluates to 0 show empty text instead
    ''' of a zero; the stored value is unchanged. Columns are matched by their Name, not their field
    ''' name, and this applies to LedView rather than GridView1.
    ''' </summary>
    Private Sub LedView_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles LedView.CustomColumnDisplayText
        Try
            If e.Column.Name = "colAmount" Or e.Column.Name = "colTax" Or e.Column.Name = "colDiscount" Then
                If rnull(e.Value) = 0 Then e.DisplayText = ""
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Escape resets Ledflg and rebuilds GridView1 through GridV, which restores formats, summaries
    ''' and focus. Other keys do nothing.
    ''' </summary>
    Private Sub LedView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedView.KeyDown
        If e.KeyCode = Keys.Escape Then
            Ledflg = False
            GridView1.ExpandAllGroups()
            GridV()
            GridView1.Focus()
        Else
        End If
    End Sub
    ''' <summary>
    ''' Lists files matching pattern Fl in the Reports folder under the startup path, keeping only
    ''' the file name. For example, startup "C:\App" gives the prefix "C:\App\Reports\" of length
    ''' 15, so "C:\App\Reports\Bill.rpt" (length 23) becomes Mid(x, 16, 8) = "Bill.rpt". The list is
    ''' cleared first, so repeated calls do not accumulate entries.
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As System.Windows.Forms.ComboBox, ByVal Fl As String)
        Dim Files() As String = IO.Directory.GetFiles(Application.StartupPath + "\Reports", Fl)
        Dim Rpn As String
        Dim l As Integer
        Dim i As Integer
        Ctl.Items.Clear()
        Dim x As String
        For Each x In Files
            If IO.File.Exists(x) Then
                l = Len(x)
                Rpn = Application.StartupPath + "\Reports\"
                i = Len(Rpn)
                Ctl.Items.Add(Mid(x, i + 1, l - i))
            End If
        Next
    End Sub
    ''' <summary>
    ''' Passes the firm name and address as the Firmnm and Firmadd parameters and sets "1=1" as the
    ''' selection formula, which admits every record. The viewer then opens non-modally.
    ''' </summary>
    Sub View_SalesJournal()
        Dim Rpt_View As New Rpt_Viewer
        Dim MyRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim Mydt1, DtMas As New DataTable
        Dim ipath As String
        ipath = Application.StartupPath
        MyRpt.SetDataSource(Mydt1)
        MyRpt.SetParameterValue("Firmnm", Trim(m_sFirm))
        MyRpt.SetParameterValue("Firmadd", Trim(m_sFirmAdd))
        Dim SelFormula As String
        SelFormula = "1=1"
        MyRpt.RecordSelectionFormula = SelFormula
        Rpt_View.CrptV.ReportSource = MyRpt
        Rpt_View.Show()
    End Sub
    ''' <summary>
    ''' Rows whose s_typ evaluates to 0 are ignored; any other value opens View_Bill for the current
    ''' row.
    ''' </summary>
    Private Sub DgvRpt_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvRpt.CellDoubleClick
        If rnull(DgvRpt.Rows(DgvRpt.CurrentRow.Index).Cells("s_typ").Value) = 0 Then Exit Sub
        View_Bill()
    End Sub
    Private Sub DgvRpt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvRpt.KeyDown
        ' Enter behaves like a double-click. F3 continues a search from the row after the current
        ' one, prompting only when SeaString is blank. F4 always asks for a new string and
        ' restarts at row 0. If the InputBox is cancelled it returns "", so the next F3 prompts
        ' again.
        If e.KeyCode = Keys.Enter Then
            If rnull(DgvRpt.Rows(DgvRpt.CurrentRow.Index).Cells("s_typ").Value) = 0 Then Exit Sub
            View_Bill()
        ElseIf e.KeyCode = Keys.F3 Then
            If Len(Trim(SeaString)) = 0 Then
                SeaString = InputBox("Enter String to Search ")
                Search(0)
            Else
                Search(DgvRpt.CurrentRow.Index + 1)
            End If
        ElseIf e.KeyCode = Keys.F4 Then
            SeaString = ""
            SeaString = InputBox("Enter String to Search ")
            Search(0)
        Else
        End If
    End Sub
    Private Sub View_Bill()
        Dim rpt_view As New Rpt_Viewer
        Dim MyRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim DT1 As New DataTable
        Dim BillingFn As New ClassBillingFn
        ' The bill number, branch code and s_typ (as Integer) of the current DgvRpt row select the
        ' bill data, and the returned table is bound directly as the report source.
        DT1 = BillingFn.RPT_BILL(Trim(RnullS(DgvRpt.Rows(DgvRpt.CurrentRow.Index).Cells("billno").Value)), m_BranchCode, CInt(rnull(DgvRpt.Rows(DgvRpt.CurrentRow.Index).Cells("s_typ").Value)))
        MyRpt.SetDataSource(DT1)
        rpt_view.CrptV.ReportSource = MyRpt
        rpt_view.Show()
    End Sub
    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub BtnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearch.Click
        ' The product code typed or chosen in txtcode is what BtnRct_Click and BtnSales_Click
        ' query.
        Call m_srchpromas(txtcode, "")
        txtcode.Focus()
    End Sub
    Private Sub BtnSuppliers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSuppliers.Click
        ' Nothing happens while prodata.CPM_CC is blank.
        If Len(Trim(prodata.CPM_CC)) = 0 Then Exit Sub
        Dim DtSupp As DataTable
        Dim DT As DataTable
        Dim r As DataRow
        Dim PH As String
        DtSupp = New DataTable
        DT = New DataTable
        ' Unbinding first lets DgvRpt drop the previous report's columns before the new table's
        ' columns are applied.
        DgvRpt.DataSource = Nothing
        DT.Clear()
        DT = New DataTable
        DT.Columns.Add(New DataColumn("Code", GetType(String)))
        DT.Columns.Add(New DataColumn("Supplier", GetType(String)))
        DT.Columns.Add(New DataColumn("Phone", GetType(String)))
        ' Code and Supplier come from cs_scod and su_nm. Phone is Supdata.AdPh when AcExists is
        ' True, and empty otherwise.
        For Each r In DtSupp.Rows
            PH = ""
            If Supdata.AcExists = True Then PH = Supdata.AdPh
            DT.Rows.Add(New Object() {RnullS(r.Item("cs_scod")), RnullS(r.Item("su_nm")), PH})
        Next
        DgvRpt.DataSource = DT
        DgvRpt.EnableHeadersVisualStyles = False
        DgvRpt.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvRpt.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        DgvRpt.ColumnHeadersDefaultCellStyle.Font = New Font(DgvRpt.Font, FontStyle.Bold)
        DgvRpt.ReadOnly = True
        DgvRpt.Columns("Phone").Width = 200
        DgvRpt.Columns("Supplier").Width = 200
    End Sub
    Private Sub BtnRct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRct.Click
        Dim DtSP As New DataTable
        Dim DT As DataTable
        Dim r As DataRow
        Dim M As Integer
        Dim sumval As Double
        DT = New DataTable
        DgvRpt.DataSource = Nothing
        DT.Clear()
        DT = New DataTable
        DT.Columns.Add(New DataColumn("Month", GetType(String)))
        DT.Columns.Add(New DataColumn("Purchase", GetType(String)))
        DT.Columns.Add(New DataColumn("Total", GetType(String)))
        DT.Columns.Add(New DataColumn("Average", GetType(String)))

        ' GetProRct fills DtSP for the trimmed product code, and each returned row becomes one
        ' month line.
        Csrdatafn.GetProRct(Trim(txtcode.Text), DtSP)
        sumval = 0
        M = 0
        ' M counts rows so far and is incremented before dividing, so the average never divides by
        ' zero. For example, rctval 100, 300, 200 gives Totals 100, 400, 600 and Averages 100,
        ' 200, 200. DataTable column lookup ignores case, so rctval and RCTVAL read the same
        ' field.
        For Each r In DtSP.Rows
            M = M + 1
            sumval = sumval + rnull(r.Item("rctval"))
            ' RD_MTH must be a month number MonthName accepts. TransformN stores formatted text
            ' (width 12, m_IDecpos decimals), so these String columns sort as text, not as
            ' numbers.
            DT.Rows.Add(New Object() {MonthName(CInt(rnull(r.Item("RD_MTH")))) & " " & RnullS(r.Item("RD_YR")), TransformN(rnull(r.Item("RCTVAL")), 12, m_IDecpos, True, ""), TransformN(sumval, 12, m_IDecpos, True, ""), TransformN(sumval / M, 12, m_IDecpos, True, "")})
        Next
        DgvRpt.DataSource = DT
        DgvRpt.EnableHeadersVisualStyles = False
        DgvRpt.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvRpt.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        DgvRpt.ColumnHeadersDefaultCellStyle.Font = New Font(DgvRpt.Font, FontStyle.Bold)
        DgvRpt.ReadOnly = True
        DgvRpt.Columns("Month").Width = 200
        DgvRpt.Columns("Purchase").Width = 200

        ' The numeric columns hold strings, so right alignment is set explicitly to line up the
        ' digits.
        DgvRpt.Columns("Purchase").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Purchase").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        DgvRpt.Columns("Total").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Total").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        DgvRpt.Columns("Average").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Average").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub
    Private Sub BtnSales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSales.Click
        Dim DtSP As New DataTable
        Dim DT As DataTable
        Dim r As DataRow
        Dim M As Integer
        Dim sumval As Double
        DT = New DataTable
        DgvRpt.DataSource = Nothing
        DT.Clear()
        DT = New DataTable
        DT.Columns.Add(New DataColumn("Month", GetType(String)))
        DT.Columns.Add(New DataColumn("Sales", GetType(String)))
        DT.Columns.Add(New DataColumn("Total", GetType(String)))
        DT.Columns.Add(New DataColumn("Average", GetType(String)))

        ' Works the same way as BtnRct_Click but takes its rows from GetProSal, and it reads the
        ' same rctval, RD_MTH and RD_YR field names.
        Csrdatafn.GetProSal(Trim(txtcode.Text), DtSP)
        sumval = 0
        M = 0
        For Each r In DtSP.Rows
            M = M + 1
            ' The running total and the average up to each month are computed as in the receipt
            ' view, with M counting the rows seen so far.
            sumval = sumval + rnull(r.Item("rctval"))
            DT.Rows.Add(New Object() {MonthName(CInt(rnull(r.Item("RD_MTH")))) & " " & RnullS(r.Item("RD_YR")), TransformN(rnull(r.Item("RCTVAL")), 12, m_IDecpos, True, ""), TransformN(sumval, 12, m_IDecpos, True, ""), TransformN(sumval / M, 12, m_IDecpos, True, "")})
        Next
        DgvRpt.DataSource = DT
        DgvRpt.EnableHeadersVisualStyles = False
        DgvRpt.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvRpt.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        DgvRpt.ColumnHeadersDefaultCellStyle.Font = New Font(DgvRpt.Font, FontStyle.Bold)
        DgvRpt.ReadOnly = True
        DgvRpt.Columns("Month").Width = 200
        DgvRpt.Columns("Sales").Width = 200

        ' Right alignment is set explicitly because the figures are stored as formatted text.
        DgvRpt.Columns("Sales").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Sales").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        DgvRpt.Columns("Total").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Total").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        DgvRpt.Columns("Average").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Average").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub
End Class
End Namespace
