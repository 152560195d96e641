' Handles three side views of the purchase form: a per-branch stock grid, a product stock ledger,
' and the choice of a pending purchase order whose lines are split between two grids. Each view
' starts from the product in column 1 of KtFlex1's current row, or from the supplier and branch
' text boxes. It fetches a DataSet through a DBService web service at m_URL and binds the first
' table. The stock and ledger views share the class-level M_dt, which each fetch clears and
' replaces. The stock panel and the order views disable FraAc while open (the order views also
' disable PanelButtons and KtFlex1), and their closing handlers re-enable them.
Namespace allaNia
Partial Public Class Purchase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lays out GridBrstock over whatever M_dt holds, so callers must load M_dt first. It expects
    ''' the columns Stock, Product, Branch, UOM and BranchCode. An exception at any step leaves the
    ''' later layout steps unapplied and shows no message.
    ''' </summary>
    Private Sub StockView()
        Dim produc As Integer = 0
        GridControl2.DataSource = M_dt
        Try
            GridControl2.MainView = CType(GridBrstock, DevExpress.XtraGrid.Views.Base.BaseView)
            GridBrstock.Columns("Stock").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            GridBrstock.Columns("Stock").AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

            GridBrstock.Columns("Stock").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
            GridBrstock.Columns("Product").Width = 400
            GridBrstock.Columns("Branch").Width = 250
            GridBrstock.Columns("UOM").Width = 50
            GridBrstock.Columns("BranchCode").Width = 50
            ' Clearing first keeps repeated calls from stacking a second Stock sum on each group.
            GridBrstock.GroupSummary.Clear()
            Dim item2 As New DevExpress.XtraGrid.GridGroupSummaryItem()
            item2.FieldName = "Stock"
            item2.SummaryType = DevExpress.Data.SummaryItemType.Sum

            item2.ShowInGroupColumnFooter = GridBrstock.Columns("Stock")
            GridBrstock.GroupSummary.Add(item2)
            ' Besides the per-group sums, the column footer shows the grand total of Stock: stock
            ' of 12 and 8 in two branches gives a total of 20, written with the n specifier in the
            ' current culture.
            GridBrstock.Columns.ColumnByFieldName("Stock").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
            GridBrstock.Columns.ColumnByFieldName("Stock").SummaryItem.DisplayFormat = "Total: {0:n}"
            GridBrstock.Focus()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Opens the branch stock panel for the product in column 1 of KtFlex1's current row and locks
    ''' FraAc until Escape or BtnBrstockexit closes the panel.
    ''' </summary>
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles BtnBrstock.Click
        FraAc.Enabled = False
        PnlBrstock.Visible = True
        Dim ds As New DataSet
        GridView1.Columns.Clear()
        GridControl1.DataSource = Nothing
        Crow = 0
        ' Clearing the old table before replacing it empties any grid still bound to it;
        ' GridControl1 and Crow are reset along with it.
        M_dt.Clear()
        M_dt = New DataTable
        DbService1.Url = m_URL
        ' The trimmed product code is the only filter; the first table of the reply becomes M_dt
        ' and goes to StockView.
        ds = DbService1.fvGetVIEWBRSTOCK(m_InvConstring, Trim(KtFlex1.TextMatrix(KtFlex1.Row, 1)), "SERVICE_USER", "SERVICE_KEY_STOCK")
        M_dt = ds.Tables(0)
        StockView()
    End Sub

    ''' <summary>
    ''' Escape on the stock grid does the same as BtnBrstockexit: it hides the panel, unlocks FraAc
    ''' and returns focus to KtFlex1.
    ''' </summary>
    Private Sub GridBrstock_KeyDown(sender As Object, e As KeyEventArgs) Handles GridBrstock.KeyDown
        If e.KeyCode = Keys.Escape Then
            PnlBrstock.Visible = False
            FraAc.Enabled = True
            KtFlex1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Loads the stock ledger for the current KtFlex1 product and txtBranch over the range from
    ''' DtpFrom to Dtpdtt, then hands M_dt to GridV.
    ''' </summary>
    Private Sub BtnGet_Click(sender As Object, e As EventArgs) Handles BtnGet.Click
        Dim M_dt1 As New DataTable

        Dim ds As New DataSet
        GridView1.Columns.Clear()
        LedView.Columns.Clear()
        GridControl1.DataSource = Nothing
        Crow = 0
        M_dt.Clear()
        M_dt = New DataTable
        DbService1.Url = m_URL
        ' Three dates go as yyyy/MM/dd strings: the day before DtpFrom, DtpFrom itself and Dtpdtt.
        ' When DtpFrom is the 1st of a month, the first one is the last day of the previous month,
        ' because DateAdd rolls across month ends.
        ds = DbService1.fvGetProdStockLEDGER(m_InvConstring, Format(DateAdd("d", -1, DtpFrom.Value), "yyyy/MM/dd"), Format(DtpFrom.Value, "yyyy/MM/dd"), Format(Dtpdtt.Value, "yyyy/MM/dd"), Trim(KtFlex1.TextMatrix(KtFlex1.Row, 1)), Trim(txtBranch.Text), "SERVICE_USER", "SERVICE_KEY_LEDGER")
        M_dt = ds.Tables(0)
        GridV()
    End Sub

    Private Sub BtnBrstockexit_Click(sender As Object, e As EventArgs) Handles BtnBrstockexit.Click
        FraAc.Enabled = True
        PnlBrstock.Visible = False
        KtFlex1.Focus()
    End Sub

    Private Sub KtFlex1_KeyUpEvent(sender As Object, e As AxProject1.__KtFlex_KeyUpEvent) Handles KtFlex1.KeyUpEvent

    End Sub

    Private Sub CmbCtyp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCtyp.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' F3 in the order number box opens the pending order picker.
    ''' </summary>
    Private Sub TxtOrdno_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtOrdno.KeyDown
        If e.KeyCode = Keys.F3 Then
            Get_PendingOrder()
        End If
    End Sub
    ''' <summary>
    ''' Shows the picker group over the form and disables the rest, so the only ways out are a
    ''' choice in DgvOrd (Enter or double-click) or Escape.
    ''' </summary>
    Private Sub Get_PendingOrder()
        GrpOrd.BringToFront()
        FraAc.Enabled = False
        PanelButtons.Enabled = False
        KtFlex1.Enabled = False
        GrpOrd.Visible = True

        ' This local M_dt shadows the class-level table, so loading orders leaves the stock and
        ' ledger data untouched.
        Dim M_dt As New DataTable
        Dim M_dt2 As New DataTable
        Dim ds As New DataSet
        Dim m_QueryG As String = ""
        Dim QueryService As New DBService.DBService
        QueryService.Url = m_URL
        M_dt = New DataTable
        M_dt.Clear()
        ' Lists each order number of this supplier and branch that has at least one line with
        ' ordered quantity above received quantity (nulls count as 0). Each comes with its date as
        ' dd/mm/yyyy text, sorted newest date first and higher order number first within a date.
        ' Doubling single quotes keeps a quote in the codes from ending the SQL literal.
        m_QueryG = "SELECT max(RH_NO) OrderNo,MAX(CONVERT(char,rh_dt,103)) Date from reordhead with (nolock),REORDDET WITH (NOLOCK) " _
                   & "where RH_ID=RO_RHID AND ISNULL(RO_QTY,0)-ISNULL(RO_RQTY,0)>0 AND rh_sucod='" & Replace(Trim(txtSupCode.Text), "'", "''") & "' and rh_brcod='" & Replace(Trim(txtBranch.Text), "'", "''") & "' GROUP BY RH_NO order by MAX(rh_dt) desc,1 DESC"
        ' This query runs on m_Constring, while the stock and ledger calls pass m_InvConstring.
        ds = QueryService.fvGetAQUERY(m_Constring, m_QueryG, "SERVICE_USER", "SERVICE_KEY_QUERY")
        M_dt = ds.Tables(0)
        DgvOrd.DataSource = M_dt
        DgvOrd.EnableHeadersVisualStyles = False
        DgvOrd.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvOrd.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With DgvOrd.Columns
            .Item("OrderNo").Width = 200
        End With
        DgvOrd.Focus()
    End Sub
    Private Sub TxtOrdno_TextChanged(sender As Object, e As EventArgs) Handles TxtOrdno.TextChanged

    End Sub

    ''' <summary>
    ''' Reads the current row rather than the clicked cell, which lets the Enter key reuse this
    ''' handler without event arguments. A blank order number keeps the picker open.
    ''' </summary>
    Private Sub DgvOrd_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvOrd.CellDoubleClick
        If DgvOrd.CurrentRow Is Nothing Then Exit Sub
        If Trim(RnullS(DgvOrd.Rows(DgvOrd.CurrentRow.Index).Cells("OrderNo").Value)) <> "" Then

            TxtOrdno.Text = RnullS(DgvOrd.Rows(DgvOrd.CurrentRow.Index).Cells("OrderNo").Value)
            ' The order date is kept in Tag as yyyy-MM-dd text.
            TxtOrdno.Tag = Format(Rnulld(DgvOrd.Rows(DgvOrd.CurrentRow.Index).Cells("Date").Value), "yyyy-MM-dd")
            ' The picker is hidden before TxtOrdno gets focus because TxtOrdno_Validating returns
            ' early while GrpOrd is visible. The lines load when focus later leaves TxtOrdno.
            GrpOrd.Visible = False
            FraAc.Enabled = True
            KtFlex1.Enabled = True
            PanelButtons.Enabled = True
            TxtOrdno.Focus()
        End If
    End Sub

    Private Sub DgvOrd_KeyDown(sender As Object, e As KeyEventArgs) Handles DgvOrd.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Passing Nothing works because the double-click handler reads only DgvOrd.CurrentRow.
            DgvOrd_CellDoubleClick(Me, Nothing)
        ElseIf e.KeyCode = Keys.Escape Then
            ' Escape closes the picker and leaves TxtOrdno unchanged.
            GrpOrd.Visible = False
            FraAc.Enabled = True
            KtFlex1.Enabled = True
            PanelButtons.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Loads the order's lines when focus leaves TxtOrdno. It skips this while the picker is open,
    ''' when focus is going to txtSupCode, or when the box is blank.
    ''' </summary>
    Private Sub TxtOrdno_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtOrdno.Validating

        If GrpOrd.Visible = True Then Exit Sub
        If ActiveControl Is txtSupCode Then Exit Sub
        If Trim(TxtOrdno.Text) = "" Then Exit Sub

        ' GetLPO gets the order number, supplier code, Orddata and Dt. The code after it reads
        ' Orddata.TrhExists and the rows of Dt, so it relies on this call to set both.
        OrddataFn.GetLPO((Trim(TxtOrdno.Text)), Trim(txtSupCode.Text), Orddata, Dt)
        If Orddata.TrhExists = False Then Exit Sub
        GET_LPO()
    End Sub
    ''' <summary>
    ''' Rebuilds both line tables with the same eight text columns, fills Lpdt from the rows in Dt
    ''' and leaves Lpdt2 empty. The move buttons rely on both tables sharing this column order.
    ''' </summary>
    Private Sub GET_LPO()
        Lpdt = New DataTable
        Lpdt.Clear()
        Lpdt.Columns.Add(New DataColumn("Code", GetType(String)))
        Lpdt.Columns.Add(New DataColumn("Name", GetType(String)))
        Lpdt.Columns.Add(New DataColumn("Qty", GetType(String)))
        Lpdt.Columns.Add(New DataColumn("Free", GetType(String)))
        Lpdt.Columns.Add(New DataColumn("Rate", GetType(String)))
        Lpdt.Columns.Add(New DataColumn("Received", GetType(String)))
        Lpdt.Columns.Add(New DataColumn("Pending", GetType(String)))
        Lpdt.Columns.Add(New DataColumn("Disper", GetType(String)))

        Lpdt2 = New DataTable
        Lpdt2.Clear()
        Lpdt2.Columns.Add(New DataColumn("Code", GetType(String)))
        Lpdt2.Columns.Add(New DataColumn("Name", GetType(String)))
        Lpdt2.Columns.Add(New DataColumn("Qty", GetType(String)))
        Lpdt2.Columns.Add(New DataColumn("Free", GetType(String)))
        Lpdt2.Columns.Add(New DataColumn("Rate", GetType(String)))
        Lpdt2.Columns.Add(New DataColumn("Received", GetType(String)))
        Lpdt2.Columns.Add(New DataColumn("Pending", GetType(String)))
        Lpdt2.Columns.Add(New DataColumn("Disper", GetType(String)))
        ' Pending counts free goods as well: ordered 10, free 2 and received 5 give 10 + 2 - 5 =
        ' 7. Quantities pass through TransformN with 0 decimals and Rate with m_IDecpos decimals,
        ' while Disper is stored as rnull returns it.
        For Each dtr As DataRow In Dt.Rows
            Lpdt.Rows.Add(RnullS(dtr("ro_pmcod")), RnullS(dtr("pm_nm")), _
                          TransformN(rnull(dtr("ro_qty")), 6, 0, True, ""), TransformN(rnull(dtr("ro_frq")), 6, 0, True, ""), TransformN(rnull(dtr("ro_rate")), 9, m_IDecpos, True, ""), _
                          TransformN(rnull(dtr("ro_rqty")), 6, 0, True, ""), TransformN(rnull(dtr("ro_frq")) + rnull(dtr("ro_qty")) - rnull(dtr("ro_rqty")), 6, 0, True, ""), rnull(dtr("ro_disper")))
        Next

        DgvLpo1.DataSource = Lpdt
        DgvLpo2.DataSource = Lpdt2
        DgvLpo1.EnableHeadersVisualStyles = False
        DgvLpo1.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvLpo1.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        ' Both grids are read-only, so rows change only through the move buttons.
        DgvLpo1.ReadOnly = True
        With DgvLpo1.Columns
            .Item("Name").Width = 250
            ' Code stays hidden but is still copied when rows move between the grids.
            .Item("Code").Visible = False
            .Item("Qty").Width = 60
            .Item("Rate").Width = 60
            .Item("Free").Width = 60
            .Item("Pending").Width = 60
            .Item("Received").Width = 60
        End With
        DgvLpo2.EnableHeadersVisualStyles = False
        DgvLpo2.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvLpo2.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        DgvLpo2.ReadOnly = True
        With DgvLpo2.Columns
            .Item("Name").Width = 250
            .Item("Code").Visible = False
            .Item("Qty").Width = 60
            .Item("Rate").Width = 60
            .Item("Free").Width = 60
            .Item("Pending").Width = 60
            .Item("Received").Width = 60
        End With

    End Sub

    ''' <summary>
    ''' Moves DgvLpo1's current row into Lpdt2 by re-reading each cell through rnull and TransformN,
    ''' then removes it from DgvLpo1 and its bound Lpdt. With no current row the exception is
    ''' swallowed and nothing moves.
    ''' </summary>
    Private Sub BtnRight_Click(sender As Object, e As EventArgs) Handles BtnRight.Click
        Try
            Dim iRow As Integer = DgvLpo1.CurrentRow.Index
            Lpdt2.Rows.Add(RnullS(DgvLpo1.Rows(iRow).Cells("Code").Value), RnullS(DgvLpo1.Rows(iRow).Cells("Name").Value), _
                          TransformN(rnull(DgvLpo1.Rows(iRow).Cells("qty").Value), 6, 0, True, ""), TransformN(rnull(DgvLpo1.Rows(iRow).Cells("Free").Value), 6, 0, True, ""), TransformN(rnull(DgvLpo1.Rows(iRow).Cells("Rate").Value), 9, m_IDecpos, True, ""), _
                          TransformN(rnull(DgvLpo1.Rows(iRow).Cells("Received").Value), 6, 0, True, ""), TransformN(rnull(DgvLpo1.Rows(iRow).Cells("Pending").Value), 6, 0, True, ""), rnull(DgvLpo1.Rows(iRow).Cells("Disper").Value))

            ' The row is added to Lpdt2 before removal because removing first would make the
            ' iRow-based reads point at the next row.
            DgvLpo1.Rows.Remove(DgvLpo1.CurrentRow)
            DgvLpo1.Refresh()
            DgvLpo1.DataSource = Lpdt

        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnToFlex2_Click(sender As Object, e As EventArgs) Handles BtnToFlex2.Click
        Try
            ' Copies every row of DgvLpo1 into Lpdt2 and clears Lpdt only afterwards, since
            ' clearing inside the loop would change the rows being walked.
            For Each row As DataGridViewRow In DgvLpo1.Rows
                Lpdt2.Rows.Add(RnullS(DgvLpo1.Rows(row.Index).Cells("Code").Value), RnullS(DgvLpo1.Rows(row.Index).Cells("Name").Value), _
                        TransformN(rnull(DgvLpo1.Rows(row.Index).Cells("qty").Value), 6, 0, True, ""), TransformN(rnull(DgvLpo1.Rows(row.Index).Cells("Free").Value), 6, 0, True, ""), TransformN(rnull(DgvLpo1.Rows(row.Index).Cells("Rate").Value), 9, m_IDecpos, True, ""), _
                        TransformN(rnull(DgvLpo1.Rows(row.Index).Cells("Received").Value), 6, 0, True, ""), TransformN(rnull(DgvLpo1.Rows(row.Index).Cells("Pending").Value), 6, 0, True, ""), rnull(DgvLpo1.Rows(row.Index).Cells("Disper").Value))
            Next
            Lpdt.Clear()
            DgvLpo1.DataSource = Lpdt
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Mirror of BtnToFlex2_Click: copies all of DgvLpo2 back into Lpdt, then clears Lpdt2.
    ''' </summary>
    Private Sub BtnToFlex1_Click(sender As Object, e As EventArgs) Handles BtnToFlex1.Click
        Try
            For Each row As DataGridViewRow In DgvLpo2.Rows
                Lpdt.Rows.Add(RnullS(DgvLpo2.Rows(row.Index).Cells("Code").Value), RnullS(DgvLpo2.Rows(row.Index).Cells("Name").Value), _
                        TransformN(rnull(DgvLpo2.Rows(row.Index).Cells("qty").Value), 6, 0, True, ""), TransformN(rnull(DgvLpo2.Rows(row.Index).Cells("Free").Value), 6, 0, True, ""), TransformN(rnull(DgvLpo2.Rows(row.Index).Cells("Rate").Value), 9, m_IDecpos, True, ""), _
                        TransformN(rnull(DgvLpo2.Rows(row.Index).Cells("Received").Value), 6, 0, True, ""), TransformN(rnull(DgvLpo2.Rows(row.Index).Cells("Pending").Value), 6, 0, True, ""), rnull(DgvLpo2.Rows(row.Index).Cells("Disper").Value))
            Next
            Lpdt2.Clear()
            DgvLpo2.DataSource = Lpdt2
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Mirror of BtnRight_Click, moving one row from DgvLpo2 back into Lpdt.
    ''' </summary>
    Private Sub BtnLeft_Click(sender As Object, e As EventArgs) Handles BtnLeft.Click
        Try
            Dim iRow As Integer = DgvLpo2.CurrentRow.Index
            Lpdt.Rows.Add(RnullS(DgvLpo2.Rows(iRow).Cells("Code").Value), RnullS(DgvLpo2.Rows(iRow).Cells("Name").Value), _
                          TransformN(rnull(DgvLpo2.Rows(iRow).Cells("qty").Value), 6, 0, True, ""), TransformN(rnull(DgvLpo2.Rows(iRow).Cells("Free").Value), 6, 0, True, ""), TransformN(rnull(DgvLpo2.Rows(iRow).Cells("Rate").Value), 9, m_IDecpos, True, ""), _
                          TransformN(rnull(DgvLpo2.Rows(iRow).Cells("Received").Value), 6, 0, True, ""), TransformN(rnull(DgvLpo2.Rows(iRow).Cells("Pending").Value), 6, 0, True, ""), rnull(DgvLpo2.Rows(iRow).Cells("Disper").Value))
            DgvLpo2.Rows.Remove(DgvLpo2.CurrentRow)
            DgvLpo2.Refresh()
            DgvLpo2.DataSource = Lpdt2
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Closes the order lines frame and re-enables the controls the order views disabled; Lpdt and
    ''' Lpdt2 keep their rows.
    ''' </summary>
    Private Sub BtnLpoexit_Click(sender As Object, e As EventArgs) Handles BtnLpoexit.Click
        Try
            FraLpo.Visible = False
            PanelButtons.Enabled = True
            FraAc.Enabled = True
            KtFlex1.Enabled = True
        Catch ex As Exception

        End Try
    End Sub
End Class
End Namespace
