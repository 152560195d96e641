' Drives three popups of the purchase return form: a movement grid over M_Dt, a branch stock grid
' filled from a web service for the product in the current KtFlex1 row, and a cancel panel that
' checks a branch and a return number before asking the service to cancel. M_Dt is shared by both
' grids, so BtnBrstock_Click detaches the movement grid before replacing the table. The movement
' and stock panels close through Escape or their exit buttons, which re-enable DtlPanel and put
' focus back on KtFlex1. Cancelling needs RctData filled by TxtLno_Validating, so
' BtnCancelOk_Click runs that check itself before calling the service.
Imports DevExpress
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Namespace allaNia
Partial Public Class PurchaseReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Binds M_Dt to GridView1 and formats it: quantity columns (Receipt, Issue, Balance) use
    ''' m_Iqtypos decimals and money columns (Amount, Rate, Cost) use m_IDecpos. Str puts a leading
    ''' space before a positive number and Trim removes it, so m_Iqtypos = 3 gives the format "N3".
    ''' </summary>
    Private Sub GridV()
        Dim l_Loop As Integer
        GridControl1.DataSource = M_Dt
        ' Item throws when M_Dt lacks a named column; the empty Catch swallows it, and every step
        ' after the failing line is skipped, including the summaries and restoring focus.
        Try
            GridControl1.MainView = GridView1
            With GridView1.Columns
                .Item("Receipt").DisplayFormat.FormatType = Utils.FormatType.Numeric
                .Item("Receipt").AppearanceHeader.TextOptions.HAlignment = Utils.HorzAlignment.Far
                .Item("Receipt").AppearanceCell.TextOptions.HAlignment = Utils.HorzAlignment.Far
                .Item("Receipt").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))
                .Item("Issue").DisplayFormat.FormatType = Utils.FormatType.Numeric
                .Item("Issue").AppearanceHeader.TextOptions.HAlignment = Utils.HorzAlignment.Far
                .Item("Issue").AppearanceCell.TextOptions.HAlignment = Utils.HorzAlignment.Far
                .Item("Issue").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))
                .Item("Balance").DisplayFormat.FormatType = Utils.FormatType.Numeric
                .Item("Balance").AppearanceHeader.TextOptions.HAlignment = Utils.HorzAlignment.Far
                .Item("Balance").AppearanceCell.TextOptions.HAlignment = Utils.HorzAlignment.Far
                .Item("Balance").DisplayFormat.FormatString = "N" & Trim(Str(m_Iqtypos))
                .Item("Amount").DisplayFormat.FormatType = Utils.FormatType.Numeric
                .Item("Amount").AppearanceHeader.TextOptions.HAlignment = Utils.HorzAlignment.Far
                .Item("Amount").AppearanceCell.TextOptions.HAlignment = Utils.HorzAlignment.Far
                .Item("Amount").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
                .Item("Rate").DisplayFormat.FormatType = Utils.FormatType.Numeric
                .Item("Rate").AppearanceHeader.TextOptions.HAlignment = Utils.HorzAlignment.Far
                .Item("Rate").AppearanceCell.TextOptions.HAlignment = Utils.HorzAlignment.Far
                .Item("Rate").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
                .Item("Cost").DisplayFormat.FormatType = Utils.FormatType.Numeric
                .Item("Cost").AppearanceHeader.TextOptions.HAlignment = Utils.HorzAlignment.Far
                .Item("Cost").AppearanceCell.TextOptions.HAlignment = Utils.HorzAlignment.Far
                .Item("Cost").DisplayFormat.FormatString = "N" & Trim(Str(m_IDecpos))
                .Item("Particulars").Width = 150
                .Item("ProdCode").Visible = False
                .Item("Product").Visible = False
                .Item("Barcode").Visible = False
                .Item("GrnNo").Visible = False
                .Item("BatchNo").Visible = False
                .Item("ExpDate").Visible = False
                .Item("BillDate").Visible = False
                .Item("Cost").Visible = False
                .Item("Rate").Visible = False
                .Item("Unit").Visible = False
                .Item("PreparedBy").Visible = False
                .Item("DocUnit").Visible = False
                .Item("UOM").Visible = False
                .Item("Amount").Visible = False
                .Item("HId").Visible = False

                ' Clearing first stops repeated calls from stacking duplicate group totals.
                GridView1.GroupSummary.Clear()
                Dim itemSum As New DevExpress.XtraGrid.GridGroupSummaryItem()
                itemSum.FieldName = "Receipt"
                itemSum.SummaryType = DevExpress.Data.SummaryItemType.Sum
                ' Places each group total under its own column in the group footer instead of in
                ' the group row.
                itemSum.ShowInGroupColumnFooter = GridView1.Columns("Receipt")
                itemSum.DisplayFormat = "Total {0:n" & (m_Iqtypos).ToString & "}"
                GridView1.GroupSummary.Add(itemSum)

                ' The footer summary totals the whole grid, while the group summary above totals
                ' each group.
                GridView1.Columns.ColumnByFieldName("Receipt").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                GridView1.Columns.ColumnByFieldName("Receipt").SummaryItem.DisplayFormat = "Total: {0:n" & (m_Iqtypos).ToString & "}"

                Dim itemSum0 As New DevExpress.XtraGrid.GridGroupSummaryItem()
                itemSum0.FieldName = "Issue"
                itemSum0.SummaryType = DevExpress.Data.SummaryItemType.Sum
                itemSum0.ShowInGroupColumnFooter = GridView1.Columns("Issue")
                itemSum0.DisplayFormat = "{0:n" & (m_Iqtypos).ToString & "}"
                GridView1.GroupSummary.Add(itemSum0)
                GridView1.Columns.ColumnByFieldName("Issue").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                GridView1.Columns.ColumnByFieldName("Issue").SummaryItem.DisplayFormat = "{0:n" & (m_Iqtypos).ToString & "}"

                Dim itemSum1 As New DevExpress.XtraGrid.GridGroupSummaryItem()
                itemSum1.FieldName = "Amount"
                itemSum1.SummaryType = DevExpress.Data.SummaryItemType.Sum
                itemSum1.ShowInGroupColumnFooter = GridView1.Columns("Amount")
                itemSum1.DisplayFormat = "{0:n" & (m_IDecpos).ToString & "}"
                GridView1.GroupSummary.Add(itemSum1)
                GridView1.Columns.ColumnByFieldName("Amount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                GridView1.Columns.ColumnByFieldName("Amount").SummaryItem.DisplayFormat = "{0:n" & (m_IDecpos).ToString & "}"


                GridView1.ExpandAllGroups()
                GridView1.Appearance.GroupPanel.BackColor = Color.Yellow
                ' Puts focus back on the row in Mrow after the rebind.
                GridView1.FocusedRowHandle = Mrow

                GridView1.Focus()
            End With
        Catch ex As Exception
        End Try

    End Sub

    Private Sub GridView1_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' Crow follows the focused row so other code can read it; BtnBrstock_Click resets it to 0.
        Crow = e.FocusedRowHandle
    End Sub


    ''' <summary>
    ''' Only the display text changes, so sums and sorting still use the real value.
    ''' </summary>
    Private Sub GridView1_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Try
            ' Matches on the column Name, not the field name, and blanks zero Receipt and Issue
            ' cells, so each row shows only the side that moved.
            If e.Column.Name = "colReceipt" Or e.Column.Name = "colIssue" Then
                If rnull(e.Value) = 0 Then e.DisplayText = ""
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Escape closes the movement panel the same way BtnPnlTrnexit_Click does.
    ''' </summary>
    Private Sub GridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles GridView1.KeyDown
        If e.KeyCode = Keys.Escape Then
            PnlTrn.Visible = False
            DtlPanel.Enabled = True
            KtFlex1.Focus()
        End If

    End Sub
    Private Sub BtnPnlTrnexit_Click(sender As Object, e As EventArgs) Handles BtnPnlTrnexit.Click
        PnlTrn.Visible = False
        DtlPanel.Enabled = True
        KtFlex1.Focus()

    End Sub
    ''' <summary>
    ''' DtlPanel stays disabled while the stock panel is open, and only the exit button or Escape
    ''' enables it again.
    ''' </summary>
    Private Sub BtnBrstock_Click(sender As Object, e As EventArgs) Handles BtnBrstock.Click
        DtlPanel.Enabled = False
        PnlBrstock.Visible = True
        Dim ds As New DataSet
        ' GridView1 loses its columns and GridControl1 its source before M_Dt is swapped, so the
        ' movement grid stops pointing at the old table.
        GridView1.Columns.Clear()
        GridControl1.DataSource = Nothing
        Crow = 0
        M_Dt.Clear()
        M_Dt = New DataTable
        DbService1.Url = m_URL
        ' The product code comes from column 1 of the current KtFlex1 row, trimmed.
        ds = DbService1.fvGetVIEWBRSTOCK(m_InvConstring, Trim(KtFlex1.TextMatrix(KtFlex1.Row, 1)), "<service-user>", "<stock-service-password>")
        ' Only the first table of the returned DataSet is shown.
        M_Dt = ds.Tables(0)
        StockView()

    End Sub

    ''' <summary>
    ''' Binds M_Dt to GridBrstock, aligns Stock to the right and sets fixed widths for the Product,
    ''' Branch, UOM and BranchCode columns. As in GridV, a missing column ends the setup silently.
    ''' </summary>
    Private Sub StockView()
        Dim l_Loop As Integer
        GridControl2.DataSource = M_Dt
        Try
            GridControl2.MainView = GridBrstock
            With GridBrstock.Columns
                .Item("Stock").DisplayFormat.FormatType = Utils.FormatType.Numeric
                .Item("Stock").AppearanceHeader.TextOptions.HAlignment = Utils.HorzAlignment.Far
                .Item("Stock").AppearanceCell.TextOptions.HAlignment = Utils.HorzAlignment.Far
                .Item("Product").Width = 400
                .Item("Branch").Width = 250
                .Item("UOM").Width = 50
                .Item("BranchCode").Width = 50


                GridBrstock.GroupSummary.Clear()
                Dim itemSum0 As New DevExpress.XtraGrid.GridGroupSummaryItem()
                itemSum0.FieldName = "Stock"
                itemSum0.SummaryType = DevExpress.Data.SummaryItemType.Sum
                itemSum0.ShowInGroupColumnFooter = GridBrstock.Columns("Stock")
                GridBrstock.GroupSummary.Add(itemSum0)
                GridBrstock.Columns.ColumnByFieldName("Stock").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                ' "{0:n}" uses the default number of decimals, not m_Iqtypos.
                GridBrstock.Columns.ColumnByFieldName("Stock").SummaryItem.DisplayFormat = "Total: {0:n}"


                GridBrstock.Focus()
            End With
        Catch ex As Exception
        End Try

    End Sub

    Private Sub BtnBrstockexit_Click(sender As Object, e As EventArgs) Handles BtnBrstockexit.Click
        PnlBrstock.Visible = False
        DtlPanel.Enabled = True
        KtFlex1.Focus()
    End Sub
    ''' <summary>
    ''' Escape does the same as BtnBrstockexit_Click.
    ''' </summary>
    Private Sub GridBrstock_KeyDown(sender As Object, e As KeyEventArgs) Handles GridBrstock.KeyDown
        If e.KeyCode = Keys.Escape Then
            PnlBrstock.Visible = False
            DtlPanel.Enabled = True
            KtFlex1.Focus()
        End If
    End Sub

    Private Sub TxtLno_TextChanged(sender As Object, e As EventArgs) Handles TxtLno.TextChanged

    End Sub

    ''' <summary>
    ''' A blank or unknown branch code sets e.Cancel, so focus stays in the box. A known code shows
    ''' the branch name that BrdataFn.GetBrmas loaded into Brdata.
    ''' </summary>
    Private Sub Txtcancbrcod_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Txtcancbrcod.Validating
        Try
            If Len(Trim(Txtcancbrcod.Text)) = 0 Then
                e.Cancel = True
            Else
                BrdataFn.GetBrmas(Trim(Txtcancbrcod.Text), Brdata, DbService1)
                If Brdata.BrExists = False Then
                    e.Cancel = True
                Else
                    Lblcancelbrcod.Text = Brdata.Brnm
                End If
            End If
        Catch ex As Exception
            ' A lookup error also keeps focus here.
            e.Cancel = True
        End Try

    End Sub
    Private Sub Txtcancbrcod_KeyDown(sender As Object, e As KeyEventArgs) Handles Txtcancbrcod.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                ' F3 opens the branch search for this box.
                Call m_SrchBranch(Txtcancbrcod, "")
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Looks up the return by number and branch. On a match it shows the date and total and stores
    ''' the id and date in RctData for BtnCancelOk_Click.
    ''' </summary>
    Private Sub TxtLno_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtLno.Validating
        ' Moving to the close button or the branch box skips the check, so the user can leave an
        ' invalid number or correct the branch first.
        If ActiveControl Is BtnCancelClose Or ActiveControl Is Txtcancbrcod Then

            Exit Sub
        End If
        ' This local DbService1 hides the form's DbService1 inside this method.
        Dim DbService1 As New DBService.DBService
        Dim CollDs As New DataSet
        Try
            DbService1.Url = m_URL
            CollDs = DbService1.fvRptPurchaseReturnDebitnote(m_InvConstring, Trim(TxtLno.Text), Trim(Txtcancbrcod.Text), 1, "<service-user>", "<service-password>")
            If CollDs.Tables(0).Rows.Count > 0 Then
                LblCancelBdate.Text = Rnulld(CollDs.Tables(0).Rows(0).Item("rh_dt"))
                ' The amount shown is rh_tot plus rh_tax, passed to TransformN with 12 and
                ' m_IDecpos and then trimmed.
                LblCancelAmt.Text = Trim(TransformN(rnull(CollDs.Tables(0).Rows(0).Item("rh_tot")) + rnull(CollDs.Tables(0).Rows(0).Item("rh_tax")), 12, m_IDecpos, True, ""))
                RctData.Acid = rnull(CollDs.Tables(0).Rows(0).Item("rh_id"))
                RctData.Trhbilldt = Rnulld(CollDs.Tables(0).Rows(0).Item("rh_dt"))
            Else
                ' When no return matches, focus stays here and RctData keeps its earlier values.
                e.Cancel = True
            End If
        Catch ex As Exception
            e.Cancel = True
        End Try

    End Sub

    Private Sub BtnCancelClose_Click(sender As Object, e As EventArgs) Handles BtnCancelClose.Click
        GrpCancel.Visible = False
    End Sub

    ''' <summary>
    ''' Runs the TxtLno check with a fresh CancelEventArgs, because the OK click does not trigger
    ''' validation of its own. A failed check returns focus to the number box before the user is
    ''' asked anything.
    ''' </summary>
    Private Sub BtnCancelOk_Click(sender As Object, e As EventArgs) Handles BtnCancelOk.Click
        Dim DbService As New DBService.DBService
        Dim ss As String
        Dim ce As New System.ComponentModel.CancelEventArgs
        TxtLno_Validating(TxtLno, ce)
        If ce.Cancel Then
            TxtLno.Focus()
            Exit Sub
        End If
        ' vbDefaultButton2 makes No the default, so pressing Enter by accident does not cancel.
        If MsgBox("Do you want to Cancel this ", vbQuestion + vbYesNo + vbDefaultButton2) = vbYes Then
            DbService.Url = m_URL
            ' Uses the id and date from the TxtLno lookup run at the start of this handler.
            ' The date goes as yyyy-MM-dd, and the database name is sent with ".dbo." appended as
            ' a schema prefix.
            ss = DbService.fsCancelPRET(m_InvConstring, Trim(TxtLno.Text), Trim(Txtcancbrcod.Text), m_LogedinUser, RctData.Acid, Format(RctData.Trhbilldt, "yyyy-MM-dd") _
                                            , m_sDatabase + ".dbo.", "<service-user>", "<service-password>")
            ' Shows whatever message string the service returns.
            MsgBox(ss)
        End If
        ' The panel closes whether the user answered Yes or No.
        GrpCancel.Visible = False

    End Sub

    ''' <summary>
    ''' Opens the cancel panel with the cursor in the return number box.
    ''' </summary>
    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        GrpCancel.Visible = True
        TxtLno.Focus()

    End Sub


End Class
End Namespace
