' Builds a per-line purchase register for one goods-received bill and shows it in a DevExpress
' grid, grouped by GRN with amount, discount and tax totals. Get_ledger fills a working table
' through Psrdatafn.GetPurchaseregdet. It then copies each detail row into a fresh DataTable and
' works out that line's share of the bill-level additions. Next it binds that table to
' GridControl1 through LedView and formats, hides and sums the columns by name. It reads the
' form-level settings m_Iqtypos, m_IDecpos, m_sFirm and Ledcode and sets Ledflg.
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Namespace allaNia
Partial Public Class Pquery
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the grid from scratch on each call, so calling it again for another code replaces
    ''' the earlier data, columns and summaries.
    ''' </summary>
    Private Sub Get_ledger(ByVal code As Double)
        Try
            Dim ds1 As New DataTable
            Dim ds As New DataSet
            Dim c As Double
            Dim d As Double
            Dim a As Double
            Dim e As Integer
            Dim f As Double
            ' Sets the form-level Ledflg before anything else, so it is set even if the load fails
            ' later.
            Ledflg = True

            Dim ledgerdet As New DataTable
            Dim dt As New DataTable

            c = 0 : a = 0
            Dim i As Integer = 0
            ' The columns are added in a fixed order that the positional Rows.Add below must
            ' follow, and index 1 ("GRN") is later used as the grouping column.
            dt = New DataTable
            dt.Columns.Add(New DataColumn("SlNo", GetType(String)))
            dt.Columns.Add(New DataColumn("GRN", GetType(String)))
            dt.Columns.Add(New DataColumn("Barcode", GetType(String)))
            dt.Columns.Add(New DataColumn("Product", GetType(String)))
            dt.Columns.Add(New DataColumn("BuyRate", GetType(Double)))
            dt.Columns.Add(New DataColumn("SellingRate", GetType(Double)))
            dt.Columns.Add(New DataColumn("MRP", GetType(Double)))
            dt.Columns.Add(New DataColumn("Cost", GetType(Double)))
            dt.Columns.Add(New DataColumn("Qty", GetType(Double)))
            dt.Columns.Add(New DataColumn("Pack", GetType(Double)))
            dt.Columns.Add(New DataColumn("UOM", GetType(String)))
            dt.Columns.Add(New DataColumn("Amount", GetType(Double)))
            dt.Columns.Add(New DataColumn("Discount", GetType(Double)))
            dt.Columns.Add(New DataColumn("Tax", GetType(Double)))
            dt.Columns.Add(New DataColumn("Free", GetType(Double)))
            dt.Columns.Add(New DataColumn("Repl", GetType(Double)))
            dt.Columns.Add(New DataColumn("Short", GetType(Double)))
            dt.Columns.Add(New DataColumn("Batch", GetType(String)))
            dt.Columns.Add(New DataColumn("Additions", GetType(Double)))
            dt.Columns.Add(New DataColumn("AddPercentage", GetType(Double)))

            ' The loop below reads header fields (rh_) and detail fields (rd_) from each row that
            ' this call puts into ledgerdet.
            Psrdatafn.GetPurchaseregdet(code, ledgerdet, "", DbService1)
            For Each dr As DataRow In ledgerdet.Rows

                ' f is the bill total net of discount and d is the bill total after additions,
                ' deductions, freight and expenses, so d - f is the net amount added at bill
                ' level.
                f = rnull(dr("rh_tot")) - rnull(dr("rh_disamt"))
                d = rnull(dr("rh_tot")) + rnull(dr("rh_add")) - rnull(dr("rh_less")) - rnull(dr("rh_disamt")) + rnull(dr("rh_fri")) + rnull(dr("rh_exp"))
                Dim adds1 As Double
                ' Spreads d over the line's net amount in proportion to f; when f is 0 the divisor
                ' becomes 1 to avoid dividing by zero. Example: f = 1000, d = 1100, and a line of
                ' 200 with no discount gives adds1 = 1.1 * 200 = 220.
                adds1 = (d / IIf(f = 0, 1, f)) * (rnull(dr("rd_AMT")) - rnull(dr("rd_disamt")))
                ' a is the part of the bill additions that falls on this line; in the example it
                ' is 220 - 200 = 20.
                a = adds1 - (rnull(dr("rd_AMT")) - rnull(dr("rd_disamt")))
                ' c is that part as a percentage of all bill additions, here 20 / 100 * 100 = 20,
                ' which matches the line's share of the bill total; it is 0 when the bill has no
                ' net additions.
                c = If(d - f = 0, 0, (a / (d - f)) * 100)
                i = i + 1
                ' SlNo is a running count from 1. Qty is rd_qty divided by the pack size, so it is
                ' shown in packs; Double division gives Infinity or NaN rather than an exception
                ' when RD_BUN is 0.
                dt.Rows.Add(i, RnullS(dr("RD_GRN")), RnullS(dr("PM_BARCODE")), RnullS(dr("pm_nm")), rnull(dr("rd_prt")), rnull(dr("rd_srt")), rnull(dr("rd_mrp")), _
                            rnull(dr("rd_nrt")), rnull(dr("rd_qty")) / rnull(dr("RD_BUN")), rnull(dr("rd_bun")), RnullS(dr("rd_unp")), rnull(dr("rd_amt")), rnull(dr("rd_disamt")), rnull(dr("rd_taxamt")), _
                            rnull(dr("rd_frq")), rnull(dr("rd_repl")), rnull(dr("rd_sho")), RnullS(dr("rd_bn")), a, c)
            Next
            e = 0
            ' Clearing the columns lets the view create them again from dt when it is bound, so
            ' the lookups by name that follow find the new fields; this must come before the
            ' DataSource is set.
            LedView.Columns.Clear()
            GridControl1.DataSource = dt
            GridControl1.MainView = LedView

            ' The hidden columns stay in the data and still get formats below, so they display the
            ' same way if made visible.
            LedView.Columns("Free").Visible = False
            LedView.Columns("Additions").Visible = False
            LedView.Columns("AddPercentage").Visible = False
            LedView.Columns("Repl").Visible = False
            LedView.Columns("Short").Visible = False
            LedView.Columns("Batch").Visible = False
            LedView.Columns("SellingRate").Visible = False
            LedView.Columns("MRP").Visible = False

            LedView.Columns("Product").Width = 200
            LedView.Columns("Qty").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            ' Str puts a leading space before positive numbers, and Trim removes it; m_Iqtypos = 3
            ' gives "N3". Quantity-like columns use m_Iqtypos and money columns use m_IDecpos.
            LedView.Columns("Qty").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))
            LedView.Columns("Qty").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            LedView.Columns("Free").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            LedView.Columns("Free").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))
            LedView.Columns("Free").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            LedView.Columns("Repl").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            LedView.Columns("Repl").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))
            LedView.Columns("Repl").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            LedView.Columns("Short").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            LedView.Columns("Short").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))
            LedView.Columns("Short").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            LedView.Columns("BuyRate").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            LedView.Columns("BuyRate").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            LedView.Columns("BuyRate").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            LedView.Columns("SellingRate").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            LedView.Columns("SellingRate").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            LedView.Columns("SellingRate").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            LedView.Columns("Pack").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            LedView.Columns("Pack").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))
            LedView.Columns("Pack").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            LedView.Columns("Amount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            LedView.Columns("Amount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            LedView.Columns("Amount").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            LedView.Columns("Discount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            LedView.Columns("Discount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            LedView.Columns("Discount").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            LedView.Columns("Tax").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            LedView.Columns("Tax").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            LedView.Columns("Tax").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            LedView.Columns("Cost").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            LedView.Columns("Cost").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            LedView.Columns("Cost").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            LedView.Columns("Additions").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            LedView.Columns("Additions").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            LedView.Columns("Additions").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            LedView.Columns("AddPercentage").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            LedView.Columns("AddPercentage").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            LedView.Columns("AddPercentage").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

            ' The printed page header names the firm and the bill in Ledcode, not the code
            ' parameter.
            LedView.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Purchase Register Detailed of Bill No. " & Ledcode
            ' Clearing first keeps the group summaries from building up when the method runs
            ' again.
            LedView.GroupSummary.Clear()
            Dim item1 As New DevExpress.XtraGrid.GridGroupSummaryItem()
            item1.FieldName = "Amount"
            item1.SummaryType = DevExpress.Data.SummaryItemType.Sum
            ' Each group summary is shown under its own column in the group footer, and the
            ' matching column SummaryItem gives a grand total in the view footer.
            item1.ShowInGroupColumnFooter = LedView.Columns("Amount")
            item1.DisplayFormat = "Total {0:n" + m_IDecpos.ToString + "}"
            LedView.GroupSummary.Add(item1)
            LedView.Columns.ColumnByFieldName("Amount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            LedView.Columns.ColumnByFieldName("Amount").SummaryItem.DisplayFormat = "Total: {0:n" + m_IDecpos.ToString + "}"
            Dim item2 As New DevExpress.XtraGrid.GridGroupSummaryItem()
            item2.FieldName = "Discount"
            item2.SummaryType = DevExpress.Data.SummaryItemType.Sum
            item2.ShowInGroupColumnFooter = LedView.Columns("Discount")
            item2.DisplayFormat = "{0:n" + m_IDecpos.ToString + "}"
            LedView.GroupSummary.Add(item2)
            LedView.Columns.ColumnByFieldName("Discount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            LedView.Columns.ColumnByFieldName("Discount").SummaryItem.DisplayFormat = "{0:n" + m_IDecpos.ToString + "}"
            Dim item3 As New DevExpress.XtraGrid.GridGroupSummaryItem()
            item3.FieldName = "Tax"
            item3.SummaryType = DevExpress.Data.SummaryItemType.Sum
            item3.ShowInGroupColumnFooter = LedView.Columns("Tax")
            item3.DisplayFormat = "{0:n" + m_IDecpos.ToString + "}"
            LedView.GroupSummary.Add(item3)
            LedView.Columns.ColumnByFieldName("Tax").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            LedView.Columns.ColumnByFieldName("Tax").SummaryItem.DisplayFormat = "{0:n" + m_IDecpos.ToString + "}"
            ' Index 1 is the GRN column because the columns were generated in dt's order, so the
            ' rows are grouped by GRN and all groups start expanded.
            LedView.Columns.Item(1).GroupIndex = 0
            LedView.ExpandAllGroups()
        Catch ex As Exception
            ' Any failure during loading or setup is only shown in a message box, which can leave
            ' the grid partly configured.
            MsgBox(ex.Message)


        End Try
    End Sub
End Class
End Namespace
