' Handlers for a purchase entry form. They move pending order lines into the entry grid KtFlex1,
' check the currency code and voucher date, save and print the receipt through a Crystal report,
' and show a stock movement panel in a DevExpress grid. A pending line goes through
' ProDataFn.GetProMas into ProData, then into the last row of KtFlex1, and Calc_Total recalculates
' totals. The movement panel is a modal-like overlay: BtnMovement shows PnlTrn and disables FraAc,
' and Escape or BtnPnlTrnexit reverses both. GridV and Unmatched bind the shared table M_dt and
' refocus row Mrow. Both read the same format and permission state (m_Iqtypos, m_IDecpos,
' m_ShowCost, m_UsrTyp).
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports CrystalDecisions.CrystalReports.Engine
Imports DevExpress.XtraCharts

Namespace allaNia
Partial Public Class Purchase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the double-clicked pending line into the last row of KtFlex1, which is treated as the
    ''' blank entry row. Prices, tax, HSN and unit data come from the product master. If the product
    ''' code is not found (CPM_EXIST false), nothing changes and the pending line stays in the list.
    ''' </summary>
    Private Sub DgvPendet_CellMouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DgvPendet.CellMouseDoubleClick
        ' A negative row index means the header was clicked, so there is no data row to copy.
        If e.RowIndex < 0 Then Exit Sub
        ProDataFn.GetProMas(RnullS(DgvPendet.CurrentRow.Cells.Item("RO_PC").Value), ProData)
        If ProData.CPM_EXIST = True Then
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = KtFlex1.Rows - 1
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = RnullS(DgvPendet.CurrentRow.Cells.Item("RO_PC").Value)
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = RnullS(DgvPendet.CurrentRow.Cells.Item("PM_NM").Value)
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = rnull(DgvPendet.CurrentRow.Cells.Item("RO_QTY").Value) 'Qty
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = ProData.CPM_UNP 'Pack
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = ProData.Cpm_Ptax
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = ProData.Cpm_Tps
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = Trim(TransformN(rnull(DgvPendet.CurrentRow.Cells.Item("RO_RT").Value), 12, m_IDecpos, True, ""))
            ' The line amount is rate times quantity divided by the product's unit count CPM_UN,
            ' shown with 3 decimals. For example, rate 120, qty 10 and CPM_UN 12 give 120*10/12 =
            ' 100.000.
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = Trim(TransformN((rnull(DgvPendet.CurrentRow.Cells.Item("RO_RT").Value) * rnull(DgvPendet.CurrentRow.Cells.Item("RO_QTY").Value) / ProData.CPM_UN), 12, 3, True, ""))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = Trim(TransformN(ProData.CPM_MRP, 12, m_IDecpos, True, ""))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 15) = Trim(TransformN(ProData.CPM_SRT, 12, m_IDecpos, True, ""))
            ' Columns 16, 18 to 21, 24 and 25 start at zero, each formatted with its own width and
            ' decimal setting.
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 16) = "0"
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 17) = Trim(TransformN(rnull(DgvPendet.CurrentRow.Cells.Item("RO_BONUS").Value), 12, m_Iqtypos, True, ""))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 18) = Trim(TransformN(0, 12, m_Iqtypos, True, ""))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 19) = Trim(TransformN(0, 6, 2, True, ""))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 20) = Trim(TransformN(0, 10, m_IDecpos, True, ""))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 21) = Trim(TransformN(0, 10, m_IDecpos, True, ""))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 23) = RnullS(DgvPendet.CurrentRow.Cells.Item("RO_PC").Value)
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 24) = 0
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 25) = Trim(TransformN(0, 12, m_Iqtypos, True, ""))
            ' Column 26 gets the same computed amount as column 11.
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 26) = Trim(TransformN((rnull(DgvPendet.CurrentRow.Cells.Item("RO_RT").Value) * rnull(DgvPendet.CurrentRow.Cells.Item("RO_QTY").Value) / ProData.CPM_UN), 12, 3, True, ""))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 27) = ProData.Cess
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 28) = ProData.Cess2
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 29) = ProData.Cpm_Hsn
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 36) = ProData.CPM_ID
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 37) = ProData.CPM_UN
            ' Removing the pending line after the copy stops the same order line from being added
            ' twice.
            DgvPendet.Rows.Remove(DgvPendet.CurrentRow)
            DgvPendet.Refresh()
            ' Adding a row after the fill leaves a fresh blank entry row at the bottom before
            ' totals are recalculated.
            KtFlex1.Rows = KtFlex1.Rows + 1
            Calc_Total()
        End If
    End Sub
    ''' <summary>
    ''' F3 opens the currency search for this box.
    ''' </summary>
    Private Sub TxtCurcod_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCurcod.KeyDown
        If e.KeyCode = Keys.F3 Then
            M_SrchCURRENCY(TxtCurcod)
        End If
    End Sub
    ''' <summary>
    ''' Looks up the typed currency code. When found, it shows the name and fills the rate only if
    ''' the current rate is zero, so a rate the user already typed is kept. When not found,
    ''' cancelling keeps the focus in the box.
    ''' </summary>
    Private Sub TxtCurcod_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCurcod.Validating
        AcdataFn.GetCurrency(TxtCurcod.Text, Acdata, DbService1)
        If Acdata.Cuexists = True Then
            LblCurrency.Text = Acdata.Cunm
            If Val(TxtCurrate.Text) = 0 Then
                TxtCurrate.Text = Acdata.Curate
            End If
        Else
            e.Cancel = True
        End If
    End Sub
    Private Sub TxtCurcod_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCurcod.TextChanged
    End Sub

    Private Sub Label31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label31.Click
    End Sub

    Private Sub txtBranch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBranch.TextChanged
    End Sub

    ''' <summary>
    ''' Enter acts like a double-click on the pending list. The call passes Me and Nothing, so no
    ''' cell position reaches that handler from this path.
    ''' </summary>
    Private Sub DgvPend_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvPend.KeyDown
        If e.KeyCode = Keys.Enter Then
            DgvPend_CellDoubleClick(Me, Nothing)
        End If
    End Sub
    Private Sub txtVouNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVouNo.TextChanged
    End Sub
    Private Sub txtVouNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVouNo.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' The voucher box is cleared before the search so the lookup starts empty. The filter
            ' limits vouchers to the current branch. Single quotes are doubled so the branch code
            ' stays inside the SQL string literal, e.g. O'K becomes O''K.
            txtVouNo.Text = ""
            m_srchtgrn(txtVouNo, "TRH_BRCOD='" & Replace(Trim(txtBranch.Text), "'", "''") & "'")
        End If
    End Sub
    ''' <summary>
    ''' Opens the product master modally, so this handler returns only after that form closes.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNewProd.Click
        Dim ProMast As New ProctMaster
        ProMast.ShowDialog()
    End Sub
    Private Sub txtSupCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSupCode.TextChanged
    End Sub

    ''' <summary>
    ''' Skips the date checks when focus is moving to the voucher box, the header close button or
    ''' the exit button, so the user can always leave. Otherwise the date must fall inside both the
    ''' accounting period and the entry window, and either failure cancels silently.
    ''' </summary>
    Private Sub DtpDt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DtpDt.Validating
        If ActiveControl Is txtVouNo Or ActiveControl Is BtnHeaderClose Or ActiveControl Is btnexit Then
            Exit Sub
        End If
        If DtpDt.Value < m_Sysc.AcStartDate Or DtpDt.Value > m_Sysc.AcEndDate Then
            e.Cancel = True
            Exit Sub
        End If
        If DtpDt.Value < m_Sysc.AcEntryStartDate Or DtpDt.Value > m_Sysc.AcEntryEndDate Then
            e.Cancel = True
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Saves the voucher and then prints it. Bill number and supplier code must be filled in, and a
    ''' nonzero currency rate is required when the third type (index 2) is selected. Each failed
    ''' check exits before anything is saved.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim rpt As New Rpt_Viewer
        Dim crReportDocument As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim cds As DataTable
        Dim cds1, cds2 As DataTable
        cds = New DataTable
        cds1 = New DataTable
        cds2 = New DataTable
        Try
            If Len(Trim(txtBillNo.Text)) = 0 Then
                MessageBox.Show("Bill No. not entered")
                txtBillNo.Focus()
                Exit Sub
            End If
            If Len(Trim(txtSupCode.Text)) = 0 Then
                MessageBox.Show("Supplier code not entered")
                txtSupCode.Focus()
                Exit Sub
            End If
            If CmbType.SelectedIndex = 2 And Val(TxtCurrate.Text) = 0 Then
                MsgBox("Currency Rate is zero")
                Exit Sub
            End If
            ' Saving comes first so the report query reads the voucher just stored. The form is
            ' then put in edit mode and its add/less and account data are reloaded.
            SaveData()
            Editing = True
            AddLess_Scatter()
            Ac_Scatter()
            ' Fills three tables for the voucher number and branch. The first feeds the main
            ' report, and the other two feed subreports 0 and 1 in that order.
            RctdataFn.RptTrct(cds, cds1, cds2, Val(txtVouNo.Text), txtBranch.Text)
            crReportDocument.Load(Application.StartupPath & "\Reports\grct.rpt")
            crReportDocument.SetDataSource(cds)
            crReportDocument.Subreports.Item(0).SetDataSource(cds1)
            crReportDocument.Subreports.Item(1).SetDataSource(cds2)
            crReportDocument.SetParameterValue("Hdg", "Branch:" & Trim(Me.txtBranch.Text) & " " & Trim(LblBranch.Text))
            ' Showcost is 0 only when cost display is off and the user type is not 1. GridV
            ' applies the same rule to the movement grid.
            crReportDocument.SetParameterValue("Showcost", IIf(m_ShowCost = 0 And m_UsrTyp <> 1, 0, 1))
            rpt.CrptV.ReportSource = crReportDocument
            rpt.Show()
        Catch ex As Exception
            ' Any failure, including one during SaveData, is only reported in a message box.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the movement panel and undoes what BtnMovement_Click did, giving focus back to the
    ''' entry grid.
    ''' </summary>
    Private Sub BtnPnlTrnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPnlTrnexit.Click
        PnlTrn.Visible = False
        FraAc.Enabled = True
        KtFlex1.Focus()
    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' Crow keeps the handle of the focused movement row.
        Crow = e.FocusedRowHandle
    End Sub

    ''' <summary>
    ''' Shows zero receipt or issue quantities as blank cells. Any exception is swallowed, so the
    ''' default text remains.
    ''' </summary>
    Private Sub GridView1_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Try
            If e.Column.Name = "colReceipt" Or e.Column.Name = "colIssue" Then
                If rnull(e.Value) = 0 Then e.DisplayText = ""
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GridView1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyDown
        ' Escape closes the movement panel the same way as BtnPnlTrnexit.
        If e.KeyCode = Keys.Escape Then
            PnlTrn.Visible = False
            FraAc.Enabled = True
            KtFlex1.Focus()
        Else
        End If
    End Sub
    ''' <summary>
    ''' Opens the movement panel and disables FraAc so the main entry area cannot be edited
    ''' meanwhile. The date range defaults to the accounting start date through m_Date, and no data
    ''' is loaded here.
    ''' </summary>
    Private Sub BtnMovement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMovement.Click
        FraAc.Enabled = False
        PnlTrn.Visible = True
        DtpFrom.Value = m_Sysc.AcStartDate
        Dtpdtt.Value = m_Date
    End Sub
    ''' <summary>
    ''' Binds M_dt to GridView1 and formats it. Quantity columns use m_Iqtypos decimals and money
    ''' columns use m_IDecpos. The format is built with Str, which puts a leading space before
    ''' positive numbers, and Trim removes it: m_Iqtypos 3 gives "N3".
    ''' </summary>
    Private Sub GridV()
        Dim I As Integer = 0
        GridControl1.DataSource = M_dt
        Dim gls As DevExpress.XtraGrid.GridGroupSummaryItem
        Dim gls1 As DevExpress.XtraGrid.GridGroupSummaryItem
        Dim gls2 As DevExpress.XtraGrid.GridGroupSummaryItem
        Try
            GridControl1.MainView = GridView1
            GridView1.Columns("Receipt").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("Receipt").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
            GridView1.Columns("Receipt").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
            GridView1.Columns("Receipt").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))
            GridView1.Columns("Issue").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("Issue").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
            GridView1.Columns("Issue").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
            GridView1.Columns("Issue").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))
            GridView1.Columns("Balance").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("Balance").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
            GridView1.Columns("Balance").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
            GridView1.Columns("Balance").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))
            GridView1.Columns("Amount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("Amount").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
            GridView1.Columns("Amount").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
            GridView1.Columns("Amount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            GridView1.Columns("Rate").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("Rate").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
            GridView1.Columns("Rate").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
            GridView1.Columns("Rate").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            GridView1.Columns("Cost").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("Cost").AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
            GridView1.Columns("Cost").AppearanceCell.TextOptions.HAlignment = HorzAlignment.Far
            GridView1.Columns("Cost").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
            ' Detail columns stay in the data but are hidden from the view.
            GridView1.Columns("Particulars").Width = 150
            GridView1.Columns("ProdCode").Visible = False
            GridView1.Columns("Product").Visible = False
            GridView1.Columns("Barcode").Visible = False
            GridView1.Columns("GrnNo").Visible = False
            GridView1.Columns("BatchNo").Visible = False
            GridView1.Columns("ExpDate").Visible = False
            GridView1.Columns("BillDate").Visible = False
            GridView1.Columns("Cost").Visible = False
            GridView1.Columns("Rate").Visible = False
            GridView1.Columns("Unit").Visible = False
            GridView1.Columns("PreparedBy").Visible = False
            GridView1.Columns("DocUnit").Visible = False
            GridView1.Columns("UOM").Visible = False
            GridView1.Columns("Amount").Visible = False
            GridView1.Columns("HId").Visible = False
            ' Users without cost rights see "****" for Cost, by the same rule as the report's
            ' Showcost parameter.
            If m_ShowCost = 0 And m_UsrTyp <> 1 Then GridView1.Columns("Cost").DisplayFormat.FormatString = "****"
            If m_ShowCost = 0 And m_UsrTyp <> 1 Then
                For J As Integer = 0 To GridView1.DataRowCount - 1
                    ' For those users, rows whose Type starts with Transfer, Purchase or ADHOC, or
                    ' equals Stock Adjustment, have Rate and Amount set to 0 through the view.
                    ' Other movement types keep their values.
                    If Mid(Trim(RnullS(GridView1.GetRowCellValue(J, "Type"))), 1, 8) = "Transfer" Or Trim(RnullS(GridView1.GetRowCellValue(J, "Type"))) = "Stock Adjustment" Or Mid(Trim(RnullS(GridView1.GetRowCellValue(J, "Type"))), 1, 8) = "Purchase" Or Mid(Trim(RnullS(GridView1.GetRowCellValue(J, "Type"))), 1, 5) = "ADHOC" Then
                        GridView1.SetRowCellValue(J, "Rate", 0)
                        GridView1.SetRowCellValue(J, "Amount", 0)
                    End If
                Next
            End If
            ' Clearing first stops repeated calls from stacking duplicate group summaries, since
            ' each call adds new items.
            GridView1.GroupSummary.Clear()
            gls = New DevExpress.XtraGrid.GridGroupSummaryItem()
            gls.FieldName = "Receipt"
            gls.SummaryType = DevExpress.Data.SummaryItemType.Sum
            gls.ShowInGroupColumnFooter = GridView1.Columns("Receipt")
            ' Only the Receipt summaries carry a "Total" label. Issue and Amount show the bare
            ' sum.
            gls.DisplayFormat = "Total {0:n" & m_Iqtypos.ToString() & "}"
            GridView1.GroupSummary.Add(gls)
            GridView1.Columns.ColumnByFieldName("Receipt").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum 'Sum column summary 
            GridView1.Columns.ColumnByFieldName("Receipt").SummaryItem.DisplayFormat = "Total: {0:n" & m_Iqtypos.ToString() & "}"
            gls1 = New DevExpress.XtraGrid.GridGroupSummaryItem()
            gls1.FieldName = "Issue"
            gls1.SummaryType = DevExpress.Data.SummaryItemType.Sum
            gls1.ShowInGroupColumnFooter = GridView1.Columns("Issue")
            gls1.DisplayFormat = "{0:n" & m_Iqtypos.ToString() & "}"
            GridView1.GroupSummary.Add(gls1)
            GridView1.Columns.ColumnByFieldName("Issue").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum 'Sum column summary 
            GridView1.Columns.ColumnByFieldName("Issue").SummaryItem.DisplayFormat = "{0:n" & m_Iqtypos.ToString() & "}"
            ' The Amount summary is added only when costs may be shown, the exact inverse of the
            ' masking condition above.
            If m_ShowCost = 1 Or m_UsrTyp = 1 Then
                gls2 = New DevExpress.XtraGrid.GridGroupSummaryItem()
                gls2.FieldName = "Amount"
                gls2.SummaryType = DevExpress.Data.SummaryItemType.Sum
                gls2.ShowInGroupColumnFooter = GridView1.Columns("Amount")
                gls2.DisplayFormat = "{0:n" & m_IDecpos.ToString() & "}"
                GridView1.GroupSummary.Add(gls2)
                GridView1.Columns.ColumnByFieldName("Amount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum 'Sum column summary 
                GridView1.Columns.ColumnByFieldName("Amount").SummaryItem.DisplayFormat = "{0:n" & m_IDecpos.ToString() & "}"
            End If
            GridView1.ExpandAllGroups()
            GridView1.Appearance.GroupPanel.BackColor = Color.Yellow
            ' Refocuses the row saved in Mrow.
            GridView1.FocusedRowHandle = Mrow
            GridView1.Focus()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Shows M_dt in the movement panel with none of GridV's formatting, hiding or summaries. It
    ''' first clears the columns of GridView1 and LedView.
    ''' </summary>
    Private Sub Unmatched()
        Dim I As Integer = 0
        PnlTrn.Visible = True
        GridView1.Columns.Clear()
        LedView.Columns.Clear()
        ' Setting the source to Nothing before M_dt makes the grid rebuild its columns even when
        ' M_dt is the same table as before.
        GridControl1.DataSource = Nothing
        GridControl1.DataSource = M_dt
        Try
            GridControl1.MainView = GridView1
            GridView1.ExpandAllGroups()
            GridView1.Appearance.GroupPanel.BackColor = Color.Yellow
            GridView1.FocusedRowHandle = Mrow
            GridView1.Focus()
        Catch ex As Exception
        End Try
    End Sub

End Class
End Namespace
