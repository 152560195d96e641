' Loads one bill's line items into the form's shared LedView grid, either as a detailed sales
' register (Get_Dcledger) or as a detailed transfer register (Get_Transferledger). Each method
' fills a fresh DataTable through Psrdatafn and binds it to GridControl1. It then rebuilds
' LedView's columns, applies numeric formats from the form's m_Iqtypos and m_IDecpos settings, and
' sets a print header. Finally it replaces the group and footer sums and groups the rows on the
' first column. Both methods reuse the same view, so each call must clear what the previous call
' added.
Imports DevExpress.XtraEditors
Imports allaNia.DBService
Imports DevExpress.XtraGrid
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraPivotGrid
Namespace allaNia
Partial Public Class Pquery
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the detailed sales lines for the bill identified by code.
    ''' </summary>
    Private Sub Get_Dcledger(ByVal code As Double)
        Dim oDV As New DataTable
        Dim oDS As New DataSet
        Dim flag As Int32
        Dim gsiAmt, gsiTax, gsiDisc, gsiNet As GridGroupSummaryItem
        ' Sets the form-level Ledflg before loading, so other members of Pquery can tell that
        ' LedView now holds a ledger.
        Ledflg = True
        ' Fills oDV with the rows for code. Every column named below must exist in this table,
        ' because a missing name yields no column and the property assignment fails.
        Psrdatafn.GetDCregdet(code, oDV, "", DbService1)
        flag = 0
        ' Empties the column collection so that binding the new table lets the grid create columns
        ' from its schema. Stale columns from an earlier report would otherwise stay in place.
        LedView.Columns.Clear()
        GridControl1.DataSource = oDV
        GridControl1.MainView = LedView

        ' Hides the Free and Code fields, which stay in the data source but are not shown, and
        ' widens Product for readability.
        LedView.Columns("Free").Visible = False
        LedView.Columns("Code").Visible = False
        LedView.Columns("Product").Width = 200

        LedView.Columns("Qty").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        ' Str puts a leading space before positive numbers, and Trim removes it. For example,
        ' m_Iqtypos = 3 gives "N3", and 1234.5 is shown as "1,234.500".
        LedView.Columns("Qty").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))
        LedView.Columns("Qty").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far

        ' RetQty is formatted only in the sales view. The transfer view does not touch this
        ' column.
        LedView.Columns("RetQty").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        LedView.Columns("RetQty").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))
        LedView.Columns("RetQty").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far

        LedView.Columns("Rate").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        ' Money columns use m_IDecpos instead of the quantity precision. With m_IDecpos = 2, a
        ' rate of 12.5 is shown as "12.50".
        LedView.Columns("Rate").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        LedView.Columns("Rate").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far

        LedView.Columns("Pack").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        LedView.Columns("Pack").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))
        LedView.Columns("Pack").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far

        LedView.Columns("Amount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        LedView.Columns("Amount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        LedView.Columns("Amount").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far

        LedView.Columns("Discount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        LedView.Columns("Discount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        LedView.Columns("Discount").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far

        LedView.Columns("Tax").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        LedView.Columns("Tax").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        LedView.Columns("Tax").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far

        LedView.Columns("Net").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        LedView.Columns("Net").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        LedView.Columns("Net").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far


        ' The printed header names the bill with the form's Ledcode field, not the code argument.
        LedView.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Sales Register Detailed of Bill No. " & Ledcode

        ' LedView is shared between reports, so old group summaries are dropped first. Without
        ' this, every reload would add another set of duplicate totals.
        LedView.GroupSummary.Clear()

        ' Each group summary item sums one column per group and places the result under that
        ' column in the group footer.
        gsiAmt = New GridGroupSummaryItem()
        gsiAmt.FieldName = "Amount"
        gsiAmt.SummaryType = DevExpress.Data.SummaryItemType.Sum
        gsiAmt.ShowInGroupColumnFooter = LedView.Columns("Amount")
        ' With m_IDecpos = 2, a group whose Amount values total 150.5 shows "Total 150.50".
        gsiAmt.DisplayFormat = "Total {0:n" & m_IDecpos.ToString & "}"

        LedView.GroupSummary.Add(gsiAmt)
        ' This separate column summary feeds the view's overall footer. Only Amount carries the
        ' "Total:" label; the other footers show just the number.
        LedView.Columns.ColumnByFieldName("Amount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        LedView.Columns.ColumnByFieldName("Amount").SummaryItem.DisplayFormat = "Total: {0:n" & m_IDecpos.ToString & "}"

        gsiDisc = New GridGroupSummaryItem()
        gsiDisc.FieldName = "Discount"
        gsiDisc.SummaryType = DevExpress.Data.SummaryItemType.Sum
        gsiDisc.ShowInGroupColumnFooter = LedView.Columns("Discount")
        gsiDisc.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

        LedView.GroupSummary.Add(gsiDisc)
        LedView.Columns.ColumnByFieldName("Discount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        LedView.Columns.ColumnByFieldName("Discount").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

        gsiTax = New GridGroupSummaryItem()
        gsiTax.FieldName = "Tax"
        gsiTax.SummaryType = DevExpress.Data.SummaryItemType.Sum
        gsiTax.ShowInGroupColumnFooter = LedView.Columns("Tax")
        gsiTax.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

        LedView.GroupSummary.Add(gsiTax)
        LedView.Columns.ColumnByFieldName("Tax").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        LedView.Columns.ColumnByFieldName("Tax").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

        gsiNet = New GridGroupSummaryItem()
        gsiNet.FieldName = "Net"
        gsiNet.SummaryType = DevExpress.Data.SummaryItemType.Sum
        gsiNet.ShowInGroupColumnFooter = LedView.Columns("Net")
        gsiNet.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

        LedView.GroupSummary.Add(gsiNet)
        LedView.Columns.ColumnByFieldName("Net").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        LedView.Columns.ColumnByFieldName("Net").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

        ' Grouping on whatever column the table returns first makes the group summaries produce
        ' one subtotal per value of that column.
        LedView.Columns(0).GroupIndex = 0
        ' Runs after grouping so that every group opens with its detail rows visible instead of
        ' collapsed.
        LedView.ExpandAllGroups()

    End Sub
    ''' <summary>
    ''' Shows the detailed transfer lines for the bill identified by code, using the same grid setup
    ''' as the sales view but a different data call.
    ''' </summary>
    Private Sub Get_Transferledger(ByVal code As Double)
        Dim oDV As New DataTable
        Dim oDS As New DataSet
        Dim flag As Int32
        Dim gsiAmt, gsiTax, gsiDisc, gsiNet As GridGroupSummaryItem
        ' Sets the same shared Ledflg as the sales view.
        Ledflg = True
        ' The returned table must contain Free, Code, Product, Qty, Rate, Pack, Amount, Discount,
        ' Tax and Net, since each name is looked up below. RetQty is not required here.
        Psrdatafn.GetTFRregdet(code, oDV, "", DbService1)
        flag = 0
        ' Removes the previous report's columns so they can be rebuilt from the transfer table.
        LedView.Columns.Clear()
        GridControl1.DataSource = oDV
        GridControl1.MainView = LedView

        LedView.Columns("Free").Visible = False
        LedView.Columns("Code").Visible = False
        LedView.Columns("Product").Width = 200

        LedView.Columns("Qty").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        ' Quantity-like columns (Qty and Pack) follow m_Iqtypos, while money columns follow
        ' m_IDecpos.
        LedView.Columns("Qty").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))
        LedView.Columns("Qty").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far


        LedView.Columns("Rate").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        LedView.Columns("Rate").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        LedView.Columns("Rate").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far

        LedView.Columns("Pack").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        LedView.Columns("Pack").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))
        LedView.Columns("Pack").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far

        LedView.Columns("Amount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        LedView.Columns("Amount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        LedView.Columns("Amount").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far

        LedView.Columns("Discount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        LedView.Columns("Discount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        LedView.Columns("Discount").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far

        LedView.Columns("Tax").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        LedView.Columns("Tax").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        LedView.Columns("Tax").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far

        LedView.Columns("Net").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        LedView.Columns("Net").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
        LedView.Columns("Net").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far


        ' The print header text differs from the sales version, but the bill number still comes
        ' from Ledcode.
        LedView.OptionsPrint.RtfPageHeader = m_sFirm & vbCrLf & "Transfer Register Detailed of Bill No. " & Ledcode

        ' Clears group summaries left by an earlier sales or transfer load, so the four items
        ' below are the only ones present.
        LedView.GroupSummary.Clear()

        gsiAmt = New GridGroupSummaryItem()
        gsiAmt.FieldName = "Amount"
        gsiAmt.SummaryType = DevExpress.Data.SummaryItemType.Sum
        gsiAmt.ShowInGroupColumnFooter = LedView.Columns("Amount")
        ' Only the Amount group total carries the "Total" prefix. Discount, Tax and Net show bare
        ' numbers.
        gsiAmt.DisplayFormat = "Total {0:n" & m_IDecpos.ToString & "}"

        LedView.GroupSummary.Add(gsiAmt)
        ' Sets the grand-total footer for Amount, separate from the per-group sums above.
        LedView.Columns.ColumnByFieldName("Amount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        LedView.Columns.ColumnByFieldName("Amount").SummaryItem.DisplayFormat = "Total: {0:n" & m_IDecpos.ToString & "}"

        gsiDisc = New GridGroupSummaryItem()
        gsiDisc.FieldName = "Discount"
        gsiDisc.SummaryType = DevExpress.Data.SummaryItemType.Sum
        gsiDisc.ShowInGroupColumnFooter = LedView.Columns("Discount")
        gsiDisc.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

        LedView.GroupSummary.Add(gsiDisc)
        LedView.Columns.ColumnByFieldName("Discount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        LedView.Columns.ColumnByFieldName("Discount").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

        gsiTax = New GridGroupSummaryItem()
        gsiTax.FieldName = "Tax"
        gsiTax.SummaryType = DevExpress.Data.SummaryItemType.Sum
        gsiTax.ShowInGroupColumnFooter = LedView.Columns("Tax")
        gsiTax.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

        LedView.GroupSummary.Add(gsiTax)
        LedView.Columns.ColumnByFieldName("Tax").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        LedView.Columns.ColumnByFieldName("Tax").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

        gsiNet = New GridGroupSummaryItem()
        gsiNet.FieldName = "Net"
        gsiNet.SummaryType = DevExpress.Data.SummaryItemType.Sum
        gsiNet.ShowInGroupColumnFooter = LedView.Columns("Net")
        gsiNet.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

        LedView.GroupSummary.Add(gsiNet)
        LedView.Columns.ColumnByFieldName("Net").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        LedView.Columns.ColumnByFieldName("Net").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString & "}"

        ' Groups on the first column of the transfer table, the same as the sales view. Changing
        ' the column order of the returned data changes what the subtotals are grouped by.
        LedView.Columns(0).GroupIndex = 0
        ' Expands every group so the detail lines show without user action.
        LedView.ExpandAllGroups()

    End Sub

End Class
End Namespace
