' Shows three views of product data on this form: a per-sale gross-profit report for the code in
' txtcode, a product list for the current product's subcategory, and stock per branch. The GP
' button takes rows from Csrdatafn.GetProgpQtuery, works out profit and running totals, and binds
' a text-only table to DgvRpt. The other two buttons point DbService1 at m_URL, call a service
' method and bind its first table. Branch stock keeps that table in the shared field M_Dt and
' hands off to StockView to style the DevExpress grid. Each of the two panels is shown by its
' button and hidden by its exit button.
Namespace allaNia
Partial Public Class Pquery
    Inherits System.Windows.Forms.Form

    Private Sub BtnGp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnGp.Click
        ' dtsalesdet receives the raw query rows and dtsalesdet1 holds the formatted rows shown in
        ' the grid.
        Dim dtsalesdet As New DataTable(), dtsalesdet1 As New DataTable()
        Dim svalue As Double, gpvalue As Double, gppervalue As Double
        Dim dr As DataRow
        Dim row As Integer, tsvalue As Double, tgpvalue As Double

        ' Unbinding first lets the grid drop the columns and rows of any earlier run before the
        ' table is rebuilt.
        DgvRpt.DataSource = Nothing
        dtsalesdet1.Clear()
        dtsalesdet1 = New DataTable()

        ' Every column is a String because each cell gets text already formatted by TransformN, so
        ' sorting in the grid goes by text, not by number.
        dtsalesdet1.Columns.Add(New DataColumn("Date", GetType(String)))
        dtsalesdet1.Columns.Add(New DataColumn("No", GetType(String)))
        dtsalesdet1.Columns.Add(New DataColumn("Qty", GetType(String)))
        dtsalesdet1.Columns.Add(New DataColumn("SaleS", GetType(String)))
        dtsalesdet1.Columns.Add(New DataColumn("Cost", GetType(String)))
        dtsalesdet1.Columns.Add(New DataColumn("GP", GetType(String)))
        dtsalesdet1.Columns.Add(New DataColumn("Gp.Percent", GetType(String)))
        dtsalesdet1.Columns.Add(New DataColumn("Total", GetType(String)))
        dtsalesdet1.Columns.Add(New DataColumn("Avg.Percent", GetType(String)))

        Csrdatafn.GetProgpQtuery(Trim(txtcode.Text), dtsalesdet)

        tsvalue = 0
        row = 0
        tgpvalue = 0
        ' Per row, svalue is sales minus cost (gross profit), and tsvalue and tgpvalue build
        ' running totals. For example, sales 200 and cost 150 give 50 profit and 25 percent. A
        ' second row with sales 100 and cost 90 makes the running profit 60 on 300 of sales, so
        ' Avg.Percent shows 20.
        For Each dr In dtsalesdet.Rows
            row = row + 1
            tsvalue = tsvalue + rnull(dr("salval"))
            svalue = rnull(dr("salval")) - rnull(dr("rctval"))

            ' When sales are zero the divisor becomes 1, so the percent is just profit times 100.
            ' For example, sales 0 and cost 5 gives -500.
            gppervalue = svalue / IIf(rnull(dr("salval")) = 0, 1, rnull(dr("salval"))) * 100

            tgpvalue = tgpvalue + svalue
            ' Qty is SD_qty divided by SD_bUN with no decimals, money columns use m_IDecpos
            ' decimals, and both percent columns use two. Total and Avg.Percent are cumulative up
            ' to and including this row.
            dtsalesdet1.Rows.Add(Format(dr("SD_DT"), "dd/MM/yyyy"),
        RnullS(dr("sd_no")), TransformN(rnull(dr("SD_qty")) / rnull(dr("SD_bUN")), 12, 0,
                                       True),
 TransformN(rnull(dr("SALVAL")), 12, m_IDecpos, True), TransformN(rnull(dr("RCTVAL")), 12,
 m_IDecpos, True), TransformN(svalue, 12, m_IDecpos, True),
             TransformN(gppervalue, 6, 2, True),
             TransformN(tgpvalue, 12, m_IDecpos, True), TransformN((tgpvalue / IIf(tsvalue = 0, 1, tsvalue)) * 100, 6, 2, True))
        Next
        DgvRpt.DataSource = dtsalesdet1

        DgvRpt.EnableHeadersVisualStyles = False
        DgvRpt.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvRpt.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        DgvRpt.ColumnHeadersDefaultCellStyle.Font = New Font(DgvRpt.Font, FontStyle.Bold)

        DgvRpt.ReadOnly = True

        ' These lookups work only after DataSource is set, since the grid creates its columns when
        ' it binds.
        DgvRpt.Columns("No").Width = 200
        DgvRpt.Columns("SaleS").Width = 200

        DgvRpt.Columns("SaleS").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("SaleS").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        DgvRpt.Columns("Total").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Total").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        DgvRpt.Columns("Avg.Percent").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvRpt.Columns("Avg.Percent").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

    End Sub

    Private Sub PnlHeader_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub BtnHeaderClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dispose()
        Close()
    End Sub

    Private Sub txtcode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcode.TextChanged

    End Sub

    Private Sub Btnsub_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btnsub.Click

        ' The panel is brought up before the service call, so it is already visible while the data
        ' loads.
        FraSub.BringToFront()
        FraSub.Visible = True
        Dim Mdts As DataTable
        Dim mDs As DataSet

        Mdts = New DataTable
        mDs = New DataSet

        Mdts = New DataTable
        Mdts.Clear()
        ' Binding an empty table first clears the grid, so it stays empty if the call below fails.
        Dgvsub.DataSource = Mdts
        DbService1.Url = m_URL
        ' The subcategory comes from prodata.pm_subcat, not from the code typed in txtcode.
        mDs = DbService1.fvGetSUBCATPRODUCTS(m_Constring, Trim(prodata.pm_subcat), "svc_user", "<service-password>")

        Mdts = mDs.Tables(0)
        Dgvsub.DataSource = Mdts

        Dgvsub.EnableHeadersVisualStyles = False
        Dgvsub.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        Dgvsub.ColumnHeadersDefaultCellStyle.ForeColor = Color.White

        With Dgvsub.Columns
            .Item("PM_cod").HeaderText = "Code"
            .Item("PM_nm").HeaderText = "Item"
            .Item("brcod").HeaderText = "Branch"
            .Item("PM_NM").Width = 500
            .Item("PARTNO").Width = 200
            .Item("SC_COD").Visible = False
            .Item("sc_nm").HeaderText = "Sub Cat"
            .Item("Rate").Width = 80
            .Item("Stock").Width = 80
            .Item("c_price").Width = 80

            .Item("Stock").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("stock").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            ' Str puts a leading space before a positive number, so Trim is needed to build a
            ' format such as "N3" when m_Iqtypos is 3.
            .Item("stock").DefaultCellStyle.Format = "N" & Trim(Str(m_Iqtypos))

            .Item("Rate").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("Rate").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("Rate").DefaultCellStyle.Format = "N" & Trim(Str(m_IDecpos))

            .Item("C_Price").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("C_Price").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("C_Price").DefaultCellStyle.Format = "N" & Trim(Str(m_IDecpos))

        End With

    End Sub

    ''' <summary>
    ''' Hides the subcategory panel and puts focus back on the button that opens it.
    ''' </summary>
    Private Sub Btnsubexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnsubexit.Click

        FraSub.Visible = False
        Btnsub.Focus()

    End Sub

    ''' <summary>
    ''' Each click resets Crow and replaces M_Dt, so the grid only ever shows the result of the
    ''' latest query.
    ''' </summary>
    Private Sub BtnBrstock_Click(sender As Object, e As EventArgs) Handles BtnBrstock.Click
        PnlBrstock.Visible = True
        Dim Mds As DataSet
        Mds = New DataSet
        GridView1.Columns.Clear()
        GridControl1.DataSource = Nothing
        Crow = 0
        M_Dt.Clear()
        M_Dt = New DataTable
        DbService1.Url = m_URL
        Mds = DbService1.fvGetVIEWBRSTOCK(m_InvConstring, Trim(txtcode.Text), "svc_user", "<stock-password>")

        M_Dt = Mds.Tables(0)
        StockView()
    End Sub
    ''' <summary>
    ''' Binds M_Dt to GridControl2 and makes GridBrstock its view before any column settings are
    ''' applied.
    ''' </summary>
    Private Sub StockView()
        Dim icol As Integer = 0
        GridControl2.DataSource = M_Dt
        ' If a named column is missing or any step fails, the exception is swallowed and the steps
        ' after it are skipped, so the grid stays bound but only partly styled.
        Try
            GridControl2.MainView = GridBrstock
            GridBrstock.Columns("Stock").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridBrstock.Columns("Stock").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridBrstock.Columns("Stock").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridBrstock.Columns("Product").Width = 400
            GridBrstock.Columns("Branch").Width = 250
            GridBrstock.Columns("UOM").Width = 50
            GridBrstock.Columns("BranchCode").Width = 50

            ' Clearing first keeps repeated clicks from adding a second Stock sum to each group
            ' footer.
            GridBrstock.GroupSummary.Clear()
            Dim item As New DevExpress.XtraGrid.GridGroupSummaryItem
            item.FieldName = "Stock"
            item.SummaryType = DevExpress.Data.SummaryItemType.Sum
            item.ShowInGroupColumnFooter = GridBrstock.Columns("Stock")
            GridBrstock.GroupSummary.Add(item)

            ' Sets a grand total of Stock in the column footer, formatted like "Total: 1,234.00".
            GridBrstock.Columns.ColumnByFieldName("Stock").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridBrstock.Columns.ColumnByFieldName("Stock").SummaryItem.DisplayFormat = "Total: {0:n}"
            GridBrstock.Focus()

        Catch exp As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Hides the branch stock panel and leaves its data in place until the next query.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        PnlBrstock.Visible = False
    End Sub

End Class
End Namespace
