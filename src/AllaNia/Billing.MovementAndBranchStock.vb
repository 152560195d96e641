' Shows two pop-up grid panels on the billing form and handles several lookup and discount fields.
' GridV binds the shared M_Dt table to GridView1 as movement lines and formats it.
' BtnBrstock_Click refills M_Dt from the stock service and hands it to StockView, which formats
' GridBrstock. Each panel disables PanelMain while open; Escape or an exit button hides it,
' re-enables PanelMain and refocuses KtFlex1. The other handlers check branch and account codes,
' resolve a mobile number to a customer and loyalty points, and recompute totals through
' Calc_Total.
Namespace allaNia
Partial Public Class Billing
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' M_Dt must be filled before this is called. The whole body sits in one Try with an empty
    ''' Catch, so a missing column name stops the remaining settings, such as summaries and focus,
    ''' without any message.
    ''' </summary>
    Private Sub GridV()
        Dim I As Integer = 0
        Me.GridControl1.DataSource = M_Dt
        Try
            Me.GridControl1.MainView = Me.GridView1
            ' Str puts a leading space before non-negative numbers, hence the Trim; with m_Iqtypos
            ' = 3 the format string becomes "N3".
            GridView1.Columns("Qty").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("Qty").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("Qty").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("Qty").DisplayFormat.FormatString = "N" + Trim(Str(m_Iqtypos))

            GridView1.Columns("Amount").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("Amount").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("Amount").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            ' Amount, Rate and Cost share the Decpos precision, while Qty uses m_Iqtypos.
            GridView1.Columns("Amount").DisplayFormat.FormatString = "N" + Trim(Str(Decpos))

            GridView1.Columns("Rate").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("Rate").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("Rate").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("Rate").DisplayFormat.FormatString = "N" + Trim(Str(Decpos))

            GridView1.Columns("Cost").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridView1.Columns("Cost").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("Cost").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridView1.Columns("Cost").DisplayFormat.FormatString = "N" + Trim(Str(Decpos))

            GridView1.Columns("Particulars").Width = 150

            ' These columns stay in M_Dt and remain readable through GetRowCellValue; they are
            ' only hidden from view.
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
            ' Cost is already hidden above, and the "****" mask also covers it if it is shown
            ' later.
            If m_ShowCost = 0 Then
                GridView1.Columns("Cost").DisplayFormat.FormatString = "****"
            End If
            If m_ShowCost = 0 Then
                ' Mid(...,1,8) compares a prefix, so any Type starting with "Transfer" or
                ' "Purchase" matches, as does any starting with "ADHOC". "Stock Adjustment" must
                ' match exactly after trimming. SetRowCellValue writes the zero into the bound
                ' M_Dt row, so the data itself changes, not only what is displayed.
                For I = 0 To GridView1.DataRowCount - 1

                    If Mid(Trim(RnullS(GridView1.GetRowCellValue(I, "Type"))), 1, 8) = "Transfer" Or Trim(RnullS(GridView1.GetRowCellValue(I, "Type"))) = "Stock Adjustment" Or Mid(Trim(RnullS(GridView1.GetRowCellValue(I, "Type"))), 1, 8) = "Purchase" Or Mid(Trim(RnullS(GridView1.GetRowCellValue(I, "Type"))), 1, 5) = "ADHOC" Then
                        GridView1.SetRowCellValue(I, "Rate", 0)
                        GridView1.SetRowCellValue(I, "Amount", 0)
                    End If
                Next

            End If


            ' Clearing GroupSummary before adding keeps repeated calls from stacking duplicate Qty
            ' totals; with m_Iqtypos = 2 a group footer reads like "Total 1,234.50".
            Dim gsi As DevExpress.XtraGrid.GridGroupSummaryItem = New DevExpress.XtraGrid.GridGroupSummaryItem
            gsi.FieldName = "Qty"
            gsi.SummaryType = DevExpress.Data.SummaryItemType.Sum
            gsi.ShowInGroupColumnFooter = GridView1.Columns("Qty")
            gsi.DisplayFormat = "Total {0:n" + m_Iqtypos.ToString + "}"
            GridView1.GroupSummary.Clear()
            GridView1.GroupSummary.Add(gsi)
            GridView1.Columns.ColumnByFieldName("Qty").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridView1.Columns.ColumnByFieldName("Qty").SummaryItem.DisplayFormat = "Total: {0:n" + m_Iqtypos.ToString + "}"
            ' Amount totals appear only when m_ShowCost is exactly 1. Any value other than 0 or 1
            ' neither zeroes rates nor adds amount totals.
            If m_ShowCost = 1 Then

                Dim gsi1 As DevExpress.XtraGrid.GridGroupSummaryItem = New DevExpress.XtraGrid.GridGroupSummaryItem
                gsi1.FieldName = "Amount"
                gsi1.SummaryType = DevExpress.Data.SummaryItemType.Sum
                gsi1.ShowInGroupColumnFooter = GridView1.Columns("Amount")
                gsi1.DisplayFormat = "{0:n" + Decpos.ToString + "}"
                GridView1.GroupSummary.Add(gsi1)
                GridView1.Columns.ColumnByFieldName("Amount").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                GridView1.Columns.ColumnByFieldName("Amount").SummaryItem.DisplayFormat = "{0:n" + Decpos.ToString + "}"
            End If
            GridView1.ExpandAllGroups()
            Me.GridView1.Appearance.GroupPanel.BackColor = System.Drawing.Color.Yellow
            ' Mrow restores the focused row; Crow, set by GridView1_FocusedRowChanged, records
            ' later moves.
            GridView1.FocusedRowHandle = Mrow
            GridView1.Focus()
        Catch ex As Exception

        End Try
    End Sub


    Private Sub TxtMbrcod_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtMbrcod.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' F3 opens the branch search with no extra filter and fills TxtMbrcod.
            m_SrchBranch(TxtMbrcod, "")
        End If
    End Sub

    ''' <summary>
    ''' A blank code passes validation; otherwise GetBrmas fills BRdata, and an unknown code cancels
    ''' so focus stays in the box.
    ''' </summary>
    Private Sub TxtMbrcod_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtMbrcod.Validating
        If Trim(TxtMbrcod.Text) = "" Then Exit Sub

        BRdataFn.GetBrmas(Trim(TxtMbrcod.Text), BRdata, DbService1)
        If BRdata.BrExists = False Then
            e.Cancel = True
        End If
    End Sub

    Private Sub TxtMparty_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtMparty.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' The search is limited to accounts whose ac_untyp is CA, BA or SD.
            m_SrchAcmas(TxtMparty, "(ac_untyp='CA' or ac_untyp='BA' or ac_untyp='SD')")
        End If
    End Sub

    ''' <summary>
    ''' A known account puts its name in LblMparty; an unknown one cancels without clearing the
    ''' label, and a blank box leaves the label as it was.
    ''' </summary>
    Private Sub TxtMparty_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtMparty.Validating
        If Trim(TxtMparty.Text) = "" Then Exit Sub

        CusdataFn.GetAcmas(Trim(TxtMparty.Text), Cusdata, DbService1)
        If Cusdata.AcExists Then LblMparty.Text = Cusdata.Acnm Else e.Cancel = True
    End Sub


    Private Sub BtnPnlTrnexit_Click(sender As System.Object, e As System.EventArgs) Handles BtnPnlTrnexit.Click
        Me.PanelMain.Enabled = True
        Me.PnlTrn.Visible = False
        KtFlex1.Focus()
    End Sub


    ''' <summary>
    ''' M_Dt is replaced here, so the movement table GridView1 was bound to is dropped; its columns
    ''' and data source are cleared first so it no longer shows that table.
    ''' </summary>
    Private Sub BtnBrstock_Click(sender As System.Object, e As System.EventArgs) Handles BtnBrstock.Click
        Dim Ds1 As New DataSet

        PanelMain.Enabled = False
        Me.PnlBrstock.Visible = True
        GridView1.Columns.Clear()
        GridControl1.DataSource = Nothing

        Crow = 0

        M_Dt = New DataTable
        M_Dt.Clear()
        DbService1.Url = m_URL
        ' The lookup key is the trimmed text in column 1 of the row currently selected in KtFlex1.
        Ds1 = DbService1.fvGetVIEWBRSTOCK(m_InvConstring, Trim(KtFlex1.TextMatrix(KtFlex1.Row, 1)), "SERVICE_USER", "STOCK_SERVICE_PASSWORD")
        ' Only the first table of the returned DataSet is used.
        M_Dt = Ds1.Tables(0)
        StockView()
    End Sub
    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        Crow = e.FocusedRowHandle
    End Sub
    Private Sub GridView1_CustomColumnDisplayText(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView1.CustomColumnDisplayText
        Try

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Escape closes PnlTrn the same way BtnPnlTrnexit_Click does; other keys are ignored.
    ''' </summary>
    Private Sub GridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView1.KeyDown
        If e.KeyCode = Keys.Escape Then
            PnlTrn.Visible = False
            PanelMain.Enabled = True
            KtFlex1.Focus()
        Else
        End If
    End Sub
    ''' <summary>
    ''' Uses M_Dt as filled by BtnBrstock_Click. As in GridV, any exception, such as a missing
    ''' column, silently skips the rest.
    ''' </summary>
    Private Sub StockView()
        Dim I As Integer = 0
        Me.GridControl2.DataSource = M_Dt
        Try
            Me.GridControl2.MainView = Me.GridBrstock
            GridBrstock.Columns("Stock").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridBrstock.Columns("Stock").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridBrstock.Columns("Stock").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridBrstock.Columns("Product").Width = 400
            GridBrstock.Columns("Branch").Width = 250
            GridBrstock.Columns("UOM").Width = 50
            GridBrstock.Columns("BranchCode").Width = 50
            Dim gsi As DevExpress.XtraGrid.GridGroupSummaryItem = New DevExpress.XtraGrid.GridGroupSummaryItem
            gsi.FieldName = "Stock"
            gsi.SummaryType = DevExpress.Data.SummaryItemType.Sum
            gsi.ShowInGroupColumnFooter = GridBrstock.Columns("Stock")
            GridBrstock.GroupSummary.Clear()
            GridBrstock.GroupSummary.Add(gsi)
            GridBrstock.Columns.ColumnByFieldName("Stock").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            ' "{0:n}" gives no precision, so the footer uses the current culture's default number
            ' of decimal digits. The group summary item gets no DisplayFormat at all.
            GridBrstock.Columns.ColumnByFieldName("Stock").SummaryItem.DisplayFormat = "Total: {0:n}"
            GridBrstock.Focus()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GridBrstock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridBrstock.KeyDown
        If e.KeyCode = Keys.Escape Then
            PnlBrstock.Visible = False
            PanelMain.Enabled = True
            KtFlex1.Focus()
        End If
    End Sub

    Private Sub BtnBrstockexit_Click(sender As System.Object, e As System.EventArgs) Handles BtnBrstockexit.Click
        PnlBrstock.Visible = False
        PanelMain.Enabled = True
        KtFlex1.Focus()
    End Sub


    Private Sub TxtMob_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtMob.TextChanged

    End Sub

    ''' <summary>
    ''' Matching runs in order: first an account with this mobile, which fills TxtCrCode and its
    ''' name; then a mobile found by BilldataFn.GetMOBILE, which sets only the name; otherwise
    ''' LblCrcode becomes a tab stop. This handler never cancels.
    ''' </summary>
    Private Sub TxtMob_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtMob.Validating
        If Trim(TxtMob.Text) = "" Then Exit Sub

        Dim Ds As New DataSet

        CusdataFn.GetAcmasMOBILE(Trim(TxtMob.Text), Cusdata, DbService1)
        If Cusdata.AcExists Then
            TxtCrCode.Text = Cusdata.Accod
            LblCrcode.Text = Cusdata.Acnm
            LblCrcode.TabStop = False
        Else
            BilldataFn.GetMOBILE(Trim(TxtMob.Text), Billdata)
            If Billdata.MobileExists Then
                LblCrcode.Text = Billdata.MobileNm
            Else
                LblCrcode.TabStop = True
            End If

        End If


        ' lblPoints and TxtMob.Tag are reset on every validation, so a stale loyalty code never
        ' carries over to a new number.
        If Sysc.CusLoylty = 1 Then
            lblPoints.Text = ""
            TxtMob.Tag = ""
            Csrdatafn.GetLoyaltyMas(Trim(TxtMob.Text), 1, Csrdata)
            If Csrdata.LmExist = True Then
                TxtMob.Tag = Csrdata.LmCode
                LtTier = Csrdata.LoyTire
                LtCtyp = Csrdata.LoyCtyp
                Lttyp = Csrdata.LmLtyp
                ' An inactive or frozen loyalty record leaves Tag empty and skips the points
                ' lookup, while the tier and type values above are still copied.
                If Csrdata.LMINACTIVE = 1 Or Csrdata.Loyfreeze = 1 Then
                    TxtMob.Tag = ""
                Else
                    Srv.Url = m_URL
                    ' The balance is the sum of p_pointamt times p_trn, with null amounts counted
                    ' as 0. For example, rows (100, 1) and (30, -1) give 70.
                    Ds = Srv.fvGetAQUERY(m_Constring, "select sum(isnull(p_pointamt,0)*p_trn) from POINTS WITH (NOLOCK) WHERE P_LMCOD='" + Replace(Trim(TxtMob.Tag), "'", "''") + "'", "SERVICE_USER", "QUERY_SERVICE_PASSWORD")
                    lblPoints.Text = Trim(TransformN(rnull(Ds.Tables(0).Rows(0)(0)), 10, m_IDecpos, True, ""))
                    ' When SamedayRedeem is 0, points earned (p_trn = 1) on m_logedinDate are
                    ' taken off. Style 111 formats p_dt as yyyy/mm/dd to match the Format string.
                    ' A balance of 70 with 20 earned today shows 50.
                    If Sysc.SamedayRedeem = 0 Then
                        Ds = Srv.fvGetAQUERY(m_Constring, "select sum(isnull(p_pointamt,0)) from POINTS WITH (NOLOCK) WHERE p_trn=1 and convert(char,p_dt,111)='" & Format(m_logedinDate, "yyyy'/'MM'/'dd") & "' and P_LMCOD='" & Replace(Trim(TxtMob.Tag), "'", "''") & "'", "SERVICE_USER", "QUERY_SERVICE_PASSWORD")
                        lblPoints.Text = Trim(TransformN((Val(lblPoints.Text) - rnull(Ds.Tables(0).Rows(0)(0))), 10, m_IDecpos, True, ""))
                    End If
                End If
                ' The loyalty name is used only when neither the account nor the bill lookup gave
                ' a name.
                If Trim(LblCrcode.Text) = "" Then LblCrcode.Text = Csrdata.LmNm
            End If
        End If
    End Sub

    Private Sub TxtDisper_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtDisper.Validating
        Call Calc_Total()
    End Sub

    Private Sub TxtIdisamt_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtIdisamt.TextChanged

    End Sub

    ''' <summary>
    ''' Turns a flat discount into a percentage of Lbltot; for example, 50 on a total of 1000 writes
    ''' 5 into TxtDisper. It is skipped when either value is zero, which avoids dividing by zero.
    ''' </summary>
    Private Sub TxtIdisamt_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtIdisamt.Validating
        If Val(TxtIdisamt.Text) <> 0 And Val(Lbltot.Text) <> 0 Then
            TxtDisper.Text = Val(TxtIdisamt.Text) / Val(Lbltot.Text) * 100
            Call Calc_Total()
        End If
    End Sub

    ''' <summary>
    ''' Opens BillOut modally for the current branch and customer code as of m_Date, with only
    ''' unadjusted items checked. Boutstanding chooses the bill-wise option, otherwise the ledger
    ''' option. The limit comes from Cusdata, so it reflects whichever account was looked up last.
    ''' Load_Details runs before ShowDialog, and the form is disposed once it closes.
    ''' </summary>
    Private Sub BtnOut_Click(sender As System.Object, e As System.EventArgs) Handles BtnOut.Click
        Dim Fm As New BillOut
        Fm.txtBc.Text = Trim(txtBranch.Text)
        Fm.TxtCode.Text = Trim(TxtCrCode.Text)
        Fm.MskDtt.Value = m_Date
        Fm.ChkUnadj.Checked = True
        If m_Sysc.Boutstanding Then
            Fm.OptBill.Checked = True
        Else
            Fm.OptLed.Checked = True
        End If
        Fm.LblLimit.Text = Trim(TransformN(Cusdata.Adcrllimit, 12, Decpos, False, ""))
        Fm.Load_Details()
        Fm.ShowDialog()
        Fm.Dispose()
    End Sub


End Class
End Namespace
