' The Billing form fills its item grid KtFlex1 from either a pending sales order picked in DgvPord
' or rows returned by the DataLoader dialog in m_DataLoadDt. Both paths first empty the grid with
' ClearFlex. They then write each source line into fixed column positions of the grid's last row
' and store, in column 32, the product's stock from GetStockshow, leaving out expired batches. A
' blank row is added after each line, and Calc_Total runs once at the end. A separate movement
' panel checks a product code against the product master, then asks the web service for that
' product's sale movement into M_Dt, which GridV displays.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

Namespace allaNia
Partial Public Class Billing
    Inherits System.Windows.Forms.Form

#Region "variable"

#End Region

    ''' <summary>
    ''' Pressing Enter on a pending order reloads the grid from that order. The order's detail lines
    ''' are read into Dt, keyed by the row's ID and SalesOrdNo.
    ''' </summary>
    Private Sub DgvPord_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DgvPord.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call FraOrdPending.Hide()

            Dim ssl As Integer
            ssl = 0
            Call ClearFlex()

            RctDataFn.GetQtnPendingDetailforbilling(Dt, rnull(DgvPord.Rows(DgvPord.CurrentRow.Index).Cells("ID").Value), rnulls(DgvPord.Rows(DgvPord.CurrentRow.Index).Cells("SalesOrdNo").Value))
            Dim dR1 As DataRow
            For Each dR1 In Dt.Rows
                ssl = ssl + 1
                ' The header fields are copied inside the loop, so they are rewritten once per
                ' detail line and stay untouched when the order has no detail lines.
                txtorderno.Text = rnulls(DgvPord.Rows(DgvPord.CurrentRow.Index).Cells("LPO").Value)
                TxtSoNo.Text = rnulls(DgvPord.Rows(DgvPord.CurrentRow.Index).Cells("SalesOrdNo").Value)
                TxtNotes.Text = rnulls(DgvPord.Rows(DgvPord.CurrentRow.Index).Cells("NOTES").Value)
                DtpOrdt.Text = rnulls(DgvPord.Rows(DgvPord.CurrentRow.Index).Cells("Date").Value)
                TxtRc.Text = rnulls(DgvPord.Rows(DgvPord.CurrentRow.Index).Cells("RC").Value)
                TxtRemark.Text = rnulls(DgvPord.Rows(DgvPord.CurrentRow.Index).Cells("REMARK").Value)
                TxtDisper.Text = rnull(DgvPord.Rows(DgvPord.CurrentRow.Index).Cells("DISCOUNT").Value)
                TxtShip1.Text = rnulls(DgvPord.Rows(DgvPord.CurrentRow.Index).Cells("SHIP1").Value)
                TxtShip2.Text = rnulls(DgvPord.Rows(DgvPord.CurrentRow.Index).Cells("SHIP2").Value)
                TxtShip3.Text = rnulls(DgvPord.Rows(DgvPord.CurrentRow.Index).Cells("SHIP3").Value)
                TxtCurcod.Text = rnull(DgvPord.Rows(DgvPord.CurrentRow.Index).Cells("CURCOD").Value)
                LblCurrency.Text = rnulls(DgvPord.Rows(DgvPord.CurrentRow.Index).Cells("CURRENCY").Value)
                TxtCurrate.Text = rnull(DgvPord.Rows(DgvPord.CurrentRow.Index).Cells("CURRATE").Value)
                ' Only an EXPORT value of 1 switches export on and replaces Decpos, the decimal
                ' count used by every TransformN call below. This block never unchecks ChkExport.
                If rnull(DgvPord.Rows(DgvPord.CurrentRow.Index).Cells("EXPORT").Value) = 1 Then
                    ChkExport.Checked = True
                    Decpos = rnull(DgvPord.Rows(DgvPord.CurrentRow.Index).Cells("DECPOS").Value)
                    PnlCurrency.Visible = True
                End If

                ' Each line goes into the last grid row, whose index also serves as its serial
                ' number in column 0.
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = CStr(KtFlex1.Rows - 1)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = rnulls(dR1.Item("SD_PC"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = rnulls(dR1.Item("PM_NM")) + " " + rnulls(dR1.Item("PM_BARCODE"))
                ' Quantity and free quantity are shown in bundle units, for example SD_QTY 24 with
                ' SD_BUN 12 shows 2.
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = rnull(dR1.Item("SD_QTY")) / rnull(dR1.Item("SD_BUN"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = rnull(dR1.Item("SD_BUN"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = rnull(dR1.Item("SD_FRQ")) / rnull(dR1.Item("SD_BUN"))
                ' The rate is scaled from the stored unit to the bundle: SD_SRT 120 with SD_UN 12
                ' and SD_BUN 6 gives 120 / 12 * 6 = 60, padded to width 12 with Decpos decimals
                ' and then trimmed.
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = Trim(TransformN(rnull(dR1.Item("SD_SRT")) / rnull(dR1.Item("SD_UN")) * rnull(dR1.Item("SD_BUN")), 12, Decpos, True, ""))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = TransformN(rnull(dR1.Item("SD_MRP")), 12, Decpos, True, "")
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = TransformN(rnull(dR1.Item("SD_DISPER")), 6, 2, True, "")
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = TransformN(rnull(dR1.Item("PM_TPS")), 12, Decpos, True, "")
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = TransformN(rnull(dR1.Item("SD_AMT")), 12, Decpos, True, "")
                ' Columns 11, 14 and 22 start at zero and column 15 starts blank. Columns 25 and
                ' 27 to 29 are not written here.
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = CStr(0)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 12) = rnull(dR1.Item("PM_INV"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = TransformN(rnull(dR1.Item("SD_DISAMT")), 12, Decpos, True, "")
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 14) = TransformN(0, 12, Decpos, True, "")
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 15) = ""
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 16) = TransformN(rnull(dR1.Item("PM_NRT")), 12, Decpos, True, "")
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 17) = rnulls(dR1.Item("SD_DES"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 18) = rnulls(dR1.Item("SD_PC"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 19) = rnull(dR1.Item("PM_CESS"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 20) = rnull(dR1.Item("PM_CESS2"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 21) = rnull(dR1.Item("SD_SRT"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 22) = CStr(0)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 23) = rnull(dR1.Item("PM_ID"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 24) = rnull(dR1.Item("SD_UN"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 26) = rnulls(dR1.Item("SD_UOM"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 30) = rnulls(dR1.Item("SD_REM2"))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 31) = rnulls(dR1.Item("SD_REM3"))

                If ChkExport.Checked = True Then
                    ' For export, the net rate in column 16 is divided by the exchange rate. A
                    ' rate of 0 or non-numeric text (Val gives 0) falls back to 1, so a net rate
                    ' of 100 at rate 4 becomes 25.
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 16) = TransformN(rnull(dR1.Item("PM_NRT")) / IIf(Val(TxtCurrate.Text) = 0, 1, Val(TxtCurrate.Text)), 12, Decpos, True, "")
                End If
                Dim DT3 As New DataTable
                ' GetStockshow reads the product code from TxtPc, so TxtPc is overwritten with
                ' each line's code.
                TxtPc.Text = rnulls(dR1.Item("SD_PC"))
                TUstock = 0
                BilldataFn.GetStockshow(TxtPc.Text, 1, DT3, 0, Trim(txtBranch.Text))
                For Each DR3 As DataRow In DT3.Rows
                    ' An expiry of 1900-01-01 or 1899-12-31 counts as no expiry, so that stock is
                    ' always counted. Other batches are skipped when their expiry falls on or
                    ' before m_Date. The yyyy-MM-dd strings compare in the same order as the
                    ' dates.
                    If (Format(Rnulld(DR3.Item("ST_EXP")), "yyyy-MM-dd") <> "1900-01-01") And (Format(Rnulld(DR3.Item("ST_EXP")), "yyyy-MM-dd") <> "1899-12-31") Then
                        If Format(DR3.Item("ST_EXP"), "yyyy-MM-dd") <= Format(m_Date, "yyyy-MM-dd") Then GoTo SkipStk
                    End If
                    TUstock = TUstock + rnull(DR3.Item("ST_QTY"))
SkipStk:
                Next
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 32) = CStr(TUstock)
                ' TUstock is shared, so it is reset after each product's total is stored.
                TUstock = 0

                ' Adding a row leaves an empty last row for the next line or for manual entry.
                KtFlex1.Rows = KtFlex1.Rows + 1
            Next
            Call Calc_Total()
            KtFlex1.Focus()
        End If
    End Sub

    Private Sub Dgvsub_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dgvsub.CellContentClick

    End Sub

    ''' <summary>
    ''' The dialog's rows arrive in m_DataLoadDt, which is cleared first so earlier rows cannot
    ''' reappear. If the dialog returns nothing, the method exits before ClearFlex, so the current
    ''' grid is kept.
    ''' </summary>
    Private Sub BtnDataloader_Click(sender As System.Object, e As System.EventArgs) Handles BtnDataloader.Click
        Dim dS As New DataSet
        Dim ArrCols(6) As String
        Dim Ssl As Integer
        Dim DL As New DataLoader
        Dim mEcode As String = ""
        Ssl = 0
        ' Loaded columns by position: 0 code, 2 quantity, 3 free, 4 rate, 5 discount percent.
        ' Column 1 (product) is not read below.
        ArrCols(0) = "Code" : ArrCols(1) = "Product" : ArrCols(2) = "Qty" : ArrCols(3) = "Free" : ArrCols(4) = "Rate" : ArrCols(5) = "DiscPer"
        DL.Dl_Cols = 6 : DL.Dl_flds = ArrCols : DL.Dl_Hdg = ArrCols : m_DataLoadDt.Clear() : DL.ShowDialog()
        If m_DataLoadDt.Rows.Count = 0 Then Exit Sub
        Call ClearFlex()
        For Each drw As DataRow In m_DataLoadDt.Rows
            ' The loaded code is resolved through GetBarcode and looked up with GetProMas. Rows
            ' whose product does not exist are skipped without notice, so the grid can have fewer
            ' lines than the file.
            mEcode = ProDataFn.GetBarcode(rnulls(drw.Item(0)), 0, "", "")
            ProDataFn.GetProMas(mEcode, ProData)
            If ProData.CPM_EXIST = True Then
                Ssl = Ssl + 1
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = CStr(KtFlex1.Rows - 1)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = ProData.CPM_COD
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = ProData.CPM_NM + " " + ProData.CPM_BARCODE
                ' Quantities are divided by the product unit, for example 24 with CPM_UN 12 shows
                ' 2. CPM_UN is also stored in columns 4 and 24.
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = rnull(drw.Item(2)) / ProData.CPM_UN
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = ProData.CPM_UN
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = rnull(drw.Item(3)) / ProData.CPM_UN
                ' Unlike the order path, the loaded rate is used unscaled and is also kept raw in
                ' column 21. Columns 10 and 13 are not written on this path.
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = Trim(TransformN(rnull(drw.Item(4)), 12, Decpos, True, ""))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = TransformN(ProData.CPM_MRP, 12, Decpos, True, "")
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = TransformN(rnull(drw.Item(5)), 6, 2, True, "")
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = TransformN(ProData.Cpm_Tps, 12, Decpos, True, "")
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = CStr(0)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 12) = ProData.CPm_Inv
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 14) = TransformN(0, 12, Decpos, True, "")
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 15) = ""
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 16) = TransformN(ProData.CPM_NRT, 12, Decpos, True, "")
                ' Column 18 keeps the code exactly as loaded, while column 1 holds the resolved
                ' product code.
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 18) = rnulls(drw.Item(0))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 19) = ProData.Cess
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 20) = ProData.Cess2
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 21) = rnull(drw.Item(4))
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 22) = CStr(0)
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 23) = ProData.CPM_ID
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 24) = ProData.CPM_UN
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 26) = ProData.CPM_UNP

                If ChkExport.Checked = True Then
                    KtFlex1.TextMatrix(KtFlex1.Rows - 1, 16) = TransformN(ProData.CPM_NRT / IIf(Val(TxtCurrate.Text) = 0, 1, Val(TxtCurrate.Text)), 12, Decpos, True, "")
                End If
                Dim DT3 As New DataTable
                ' Stock is totalled against the resolved code, with the same expiry rule as the
                ' order path.
                TxtPc.Text = mEcode
                TUstock = 0
                BilldataFn.GetStockshow(TxtPc.Text, 1, DT3, 0, Trim(txtBranch.Text))
                For Each DR3 As DataRow In DT3.Rows
                    If (Format(Rnulld(DR3.Item("ST_EXP")), "yyyy-MM-dd") <> "1900-01-01") And (Format(Rnulld(DR3.Item("ST_EXP")), "yyyy-MM-dd") <> "1899-12-31") Then
                        If Format(DR3.Item("ST_EXP"), "yyyy-MM-dd") <= Format(m_Date, "yyyy-MM-dd") Then GoTo SkipStk
                    End If
                    TUstock = TUstock + rnull(DR3.Item("ST_QTY"))
SkipStk:
                Next
                KtFlex1.TextMatrix(KtFlex1.Rows - 1, 32) = CStr(TUstock)
                TUstock = 0
                KtFlex1.Rows = KtFlex1.Rows + 1
            End If
        Next
        Call Calc_Total()
    End Sub

    Private Sub TxtMpc_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtMpc.KeyDown

        ' F3 with a non-empty code runs the product search through m_srchpromas on TxtMpc.
        If e.KeyCode = Keys.F3 Then
            If Len(Trim(TxtMpc.Text)) = 0 Then Exit Sub
            m_srchpromas(TxtMpc, "")

        End If
    End Sub

    Private Sub TxtMpc_TextChanged(sender As Object, e As System.EventArgs) Handles TxtMpc.TextChanged

    End Sub

    Private Sub TxtMpc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtMpc.Validating
        ' Leaving through BtnPnlTrnexit skips the check so the panel can close. An empty or
        ' unknown code cancels validation and keeps focus in TxtMpc.
        If ActiveControl Is BtnPnlTrnexit Then Exit Sub
        If Len(Trim(TxtMpc.Text)) = 0 Then e.Cancel = True : Exit Sub
        ' The lookup overwrites TxtPc and ProData, which the billing paths also use.
        TxtPc.Text = ProDataFn.GetBarcode(Trim(TxtMpc.Text), 0, Trim(txtBranch.Text), "")
        ProDataFn.GetProMas(TxtPc.Text, ProData)
        If ProData.CPM_EXIST = False Then
            e.Cancel = True
        Else
            LblMpc.Text = ProData.CPM_NM
        End If
    End Sub

    Private Sub BtnMovement_Click(sender As System.Object, e As System.EventArgs) Handles BtnMovement.Click
        ' PanelMain is disabled while the movement panel is open. The panel defaults to the
        ' account start date through m_Date, the global product code, and the branch and party of
        ' the current bill.
        PanelMain.Enabled = False
        PnlTrn.Visible = True
        DtpFrom.Value = m_Sysc.AcStartDate : Dtpdtt.Value = m_Date
        TxtMpc.Text = m_globalPmcod
        TxtMbrcod.Text = txtBranch.Text
        TxtMparty.Text = TxtCrCode.Text
        LblMparty.Text = LblCrcode.Text
    End Sub

    Private Sub BtnGet_Click(sender As System.Object, e As System.EventArgs) Handles BtnGet.Click
        Dim DtTmp As New DataTable
        Dim dS As New DataSet
        ' Grid columns and the data source are cleared before loading, so columns from a previous
        ' result do not remain.
        GridView1.Columns.Clear()
        LedView.Columns.Clear()
        GridControl1.DataSource = Nothing
        Crow = 0
        M_Dt.Clear()
        M_Dt = New DataTable
        DbService1.Url = m_URL
        ' The quoted slashes keep the date separator literal in any culture. Only the first
        ' returned table is shown, through GridV.
        dS = DbService1.fvGetProdSaleMovement(m_InvConstring, Format(DtpFrom.Value, "yyyy'/'MM'/'dd"), Format(Dtpdtt.Value, "yyyy'/'MM'/'dd"), TxtMpc.Text, Trim(TxtMbrcod.Text), Trim(TxtMparty.Text), "SERVICE_USER", "SERVICE_PASSWORD")
        M_Dt = dS.Tables(0)
        Call GridV()
    End Sub
End Class
End Namespace
