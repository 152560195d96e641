' Fills and saves a purchase-return form: it lists the selected product's stock batches for one
' branch, sets up the item grid, loads an existing voucher into the controls and passes the result
' on for storage. Showstock takes the product code from column 1 of the current KtFlex1 row, reads
' batches through RctdataFn.GetStockshow, keeps the rows for the branch in txtBranch, totals them
' in the shared Tustock and shows them in DgStock inside FraStock. Scatter calls ClearFlex to
' rebuild the 29-column grid, writes one row per record of Dt and then runs Calc_Total. SaveData
' sets KtFlex1.Tag to "Y" before Calc_Total and Setdata, and Scatter sets it back to empty.
Namespace allaNia
Partial Public Class PurchaseReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Batches are looked up by product code, supplier code and the CmbRtyp index. If none are
    ''' returned, or the batches for this branch add up to zero, the method warns, clears the code
    ''' cell and puts focus back on column 1 so another product can be entered.
    ''' </summary>
    Private Sub Showstock()
        Dim Tab As DataTable
        Dim TabST As DataTable
        Dim dr As DataRow

        ' When txtVouNo.Tag is "Y" the method returns without looking up stock or changing the
        ' stock grid.
        If txtVouNo.Tag = "Y" Then Exit Sub
        TabST = New DataTable
        Tab = New DataTable
        DgStock.Refresh()
        Tab = New DataTable
        ' Reset so that a total from an earlier product is not carried into this one.
        Tustock = 0
        RctdataFn.GetStockshow(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Trim(txtSupCode.Text), CmbRtyp.SelectedIndex, TabST)

        ' Every display column is typed String, so the numeric values from rnull are stored as
        ' text.
        Tab.Columns.Add(New DataColumn("ST_BN", GetType(String)))
        Tab.Columns.Add(New DataColumn("ST_BDT", GetType(String)))
        Tab.Columns.Add(New DataColumn("ST_PRT", GetType(String)))
        Tab.Columns.Add(New DataColumn("ST_MRP", GetType(String)))
        Tab.Columns.Add(New DataColumn("ST_QTY", GetType(String)))
        Tab.Columns.Add(New DataColumn("ST_NRT", GetType(String)))
        Tab.Columns.Add(New DataColumn("ST_ID", GetType(String)))
        Tab.Columns.Add(New DataColumn("ST_BARCODE", GetType(String)))

        ' The table is bound while still empty, so an early exit below leaves DgStock showing no
        ' rows.
        DgStock.DataSource = Tab

        If TabST.Rows.Count <= 0 Then
            MsgBox("No batch available for PURCHASE RETURN")
            KtFlex1.TextMatrix(KtFlex1.Row, 1) = ""
            KtFlex1.Col = 1
            KtFlex1.Focus()
            Exit Sub
        End If
        For Each dr In TabST.Rows
            ' Rows from other branches are skipped and add nothing to Tustock. If every batch
            ' belongs to another branch, the total stays 0 and the second warning below is shown.
            If Trim(RnullS(dr("ST_BRCOD"))) <> Trim(txtBranch.Text) Then Continue For
            Tustock = Tustock + rnull(dr("ST_QTY"))
            ' Rows.Add fills by position, so the value order must match the column order above.
            ' The Billno column is filled from ST_RN.
            Tab.Rows.Add(RnullS(dr("ST_RN")), RnullS(dr("ST_BDT")), rnull(dr("ST_PRT")), rnull(dr("ST_MRP")), rnull(dr("ST_QTY")), rnull(dr("ST_NRT")), rnull(dr("ST_ID")), RnullS(dr("ST_BARCODE")))
        Next
        ' The quantities are summed with their signs, so batches of 5 and -5 also total 0 and get
        ' the same warning.
        If Tustock = 0 Then
            MsgBox("No batch available for PURCHASE RETURN")
            KtFlex1.TextMatrix(KtFlex1.Row, 1) = ""
            KtFlex1.Col = 1
            KtFlex1.Focus()
            Exit Sub
        End If
        ' For example, batches of 4 and 6 give Tustock 10, shown through TransformN(10, 15, 3).
        ' The Tag keeps the unformatted number.
        LblStock.Text = TransformN(Tustock, 15, 3)
        LblStock.Tag = Tustock
        DgStock.EnableHeadersVisualStyles = False
        DgStock.ColumnHeadersDefaultCellStyle.BackColor = Color.DodgerBlue
        DgStock.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        DgStock.ReadOnly = True
        With DgStock.Columns
            .Item("ST_BN").Width = 70
            .Item("ST_BN").HeaderText = "Billno"
            .Item("ST_BN").DisplayIndex = 0
            .Item("ST_BN").ReadOnly = True


            .Item("ST_BDT").Width = 70
            .Item("ST_BDT").HeaderText = "Date"
            .Item("ST_BDT").DisplayIndex = 1
            .Item("ST_BDT").ReadOnly = True


            .Item("ST_PRT").Width = 60
            .Item("ST_PRT").HeaderText = "By.Rate"
            .Item("ST_PRT").DisplayIndex = 2
            .Item("ST_PRT").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_PRT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            ' Str returns a leading space for a positive number, such as " 2", so Trim is needed
            ' to build a valid format such as "N2".
            .Item("ST_PRT").DefaultCellStyle.Format = "N" & Trim(Str(m_IDecpos))


            .Item("ST_MRP").Width = 100
            .Item("ST_MRP").HeaderText = "M.R.P"
            .Item("ST_MRP").DisplayIndex = 3
            .Item("ST_MRP").ReadOnly = True
            .Item("ST_MRP").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_MRP").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_MRP").DefaultCellStyle.Format = "N" & Trim(Str(m_IDecpos))


            .Item("ST_QTY").Width = 50
            .Item("ST_QTY").HeaderText = "Qty"
            .Item("ST_QTY").DisplayIndex = 4
            .Item("ST_QTY").ReadOnly = True
            .Item("ST_QTY").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_QTY").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_QTY").DefaultCellStyle.Format = "N0"

            .Item("ST_NRT").Width = 100
            .Item("ST_NRT").HeaderText = "Net.Rate"
            .Item("ST_NRT").DisplayIndex = 5
            .Item("ST_NRT").ReadOnly = True
            .Item("ST_NRT").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_NRT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_NRT").DefaultCellStyle.Format = "N" & Trim(Str(m_IDecpos))

            .Item("ST_ID").Width = 100
            .Item("ST_ID").HeaderText = "ID"
            .Item("ST_ID").DisplayIndex = 6
            .Item("ST_ID").ReadOnly = True
            ' ST_ID and ST_BARCODE stay in the bound table but are hidden from view.
            .Item("ST_ID").Visible = False

            .Item("ST_BARCODE").Width = 70
            .Item("ST_BARCODE").HeaderText = "Barcode"
            .Item("ST_BARCODE").DisplayIndex = 7
            .Item("ST_BARCODE").Visible = False

            ' When m_ShowCost is 0, the buy-rate and net-rate columns are hidden, so no cost
            ' figures appear.
            If m_ShowCost = 0 Then
                .Item("ST_PRT").Visible = False
                .Item("ST_NRT").Visible = False
            End If

        End With
        If Tustock = 0 Then Exit Sub

        ' The frame is only shown after the checks above have passed.
        FraStock.Visible = True
        DgStock.Focus()
    End Sub
    ''' <summary>
    ''' Resets KtFlex1 to a header row and one blank entry row, then sets column widths, headings,
    ''' alignment and number formats. Any exception raised during setup is caught without action, so
    ''' the grid keeps whatever settings were applied before the exception.
    ''' </summary>
    Private Sub ClearFlex()
        Try
            KtFlex1.CellFontSize = 10
            KtFlex1.BackColorFixed = &HAC7A3E
            ' Fixed rows go to 0 before the row count is zeroed and cleared. Setting two rows with
            ' one fixed then gives header row 0 and empty data row 1.
            KtFlex1.FixedRows = 0
            KtFlex1.Rows = 0
            KtFlex1.Clear()
            KtFlex1.Rows = 2
            KtFlex1.FixedRows = 1
            KtFlex1.Cols = 29

            KtFlex1.ColWidth(0) = 500
            KtFlex1.ColWidth(1) = 1500
            KtFlex1.ColWidth(2) = 5700
            KtFlex1.ColWidth(3) = 1000
            KtFlex1.ColWidth(4) = 1000
            KtFlex1.ColWidth(5) = 800

            ' Column 8 is set to width 0 again below whatever the tax setting is, so this check
            ' only changes column 5 (P.Tax%).
            If Sysc.Tax = 0 Then
                KtFlex1.ColWidth(5) = 0
                KtFlex1.ColWidth(8) = 0
            End If

            ' A width of 0 hides a column but keeps its cell values. For example, STID in column
            ' 20 and PMID in column 22 are filled by Scatter and stay hidden.
            KtFlex1.ColWidth(6) = 0
            KtFlex1.ColWidth(7) = 1200
            KtFlex1.ColWidth(8) = 0
            KtFlex1.ColWidth(9) = 0
            KtFlex1.ColWidth(10) = 0

            KtFlex1.ColWidth(11) = 0
            KtFlex1.ColWidth(12) = 0
            KtFlex1.ColWidth(13) = 800
            KtFlex1.ColWidth(14) = 1000
            KtFlex1.ColWidth(15) = 0


            KtFlex1.ColWidth(16) = 1200
            KtFlex1.ColWidth(17) = 0
            KtFlex1.ColWidth(18) = 0
            KtFlex1.ColWidth(19) = 1200
            KtFlex1.ColWidth(20) = 0
            KtFlex1.ColWidth(21) = 1200
            KtFlex1.ColWidth(22) = 0
            KtFlex1.ColWidth(23) = 0
            KtFlex1.ColWidth(24) = 0
            KtFlex1.ColWidth(25) = 0
            KtFlex1.ColWidth(26) = 0
            KtFlex1.ColWidth(27) = 0
            KtFlex1.ColWidth(28) = 0
            KtFlex1.TextMatrix(0, 0) = "Sn"
            KtFlex1.TextMatrix(0, 1) = "Code"
            KtFlex1.TextMatrix(0, 2) = "Product                 "
            KtFlex1.TextMatrix(0, 3) = "Qty"
            KtFlex1.TextMatrix(0, 4) = "Pack"
            KtFlex1.TextMatrix(0, 5) = "P.Tax%"
            KtFlex1.TextMatrix(0, 6) = "ST%"
            KtFlex1.TextMatrix(0, 7) = "Buy.Rate"
            KtFlex1.TextMatrix(0, 8) = "M.R.P"
            KtFlex1.TextMatrix(0, 9) = "Se.Rate"
            KtFlex1.TextMatrix(0, 10) = "Godown"
            KtFlex1.TextMatrix(0, 11) = "Free"
            KtFlex1.TextMatrix(0, 12) = "Repl"
            KtFlex1.TextMatrix(0, 13) = "Disc%"
            KtFlex1.TextMatrix(0, 14) = "Disc.Amount"
            KtFlex1.TextMatrix(0, 15) = "Short"
            KtFlex1.TextMatrix(0, 16) = "Amount"
            KtFlex1.TextMatrix(0, 17) = "Ocod"
            KtFlex1.TextMatrix(0, 18) = "Dis.Amount"
            KtFlex1.TextMatrix(0, 19) = "Tax Amount"
            KtFlex1.TextMatrix(0, 20) = "STID"
            KtFlex1.TextMatrix(0, 21) = "Net"
            KtFlex1.TextMatrix(0, 22) = "PMID"
            KtFlex1.TextMatrix(0, 23) = "TRDBUN"
            KtFlex1.TextMatrix(0, 24) = "TRDUN"
            KtFlex1.TextMatrix(0, 25) = "STOCK"
            KtFlex1.TextMatrix(0, 26) = "SGSTAMT"
            KtFlex1.TextMatrix(0, 27) = "CGSTAMT"
            KtFlex1.TextMatrix(0, 28) = "IGSTAMT"
            KtFlex1.ColAlignment(1) = 1
            KtFlex1.ColAlignment(2) = 1
            KtFlex1.ColAlignment(20) = 1
            KtFlex1.ColAlignment(10) = 1
            ' The SkipCol list uses two-digit column numbers: Sn, Product, Pack, P.Tax%, M.R.P,
            ' Amount, Tax Amount and Net.
            KtFlex1.ValidChar = Valid_string
            KtFlex1.SkipCol = "00,02,04,05,08,16,19,21"
            KtFlex1.Refresh()


            KtFlex1.ColFormat(1, Flexsg.sgFormat.General, 25, 0)
            ' Quantity columns 3, 11 and 12 use m_Iqtypos decimal places. The tax, rate and
            ' discount columns use 2.
            KtFlex1.ColFormat(3, Flexsg.sgFormat.Numeric, 12, m_Iqtypos)
            KtFlex1.ColFormat(11, Flexsg.sgFormat.Numeric, 12, m_Iqtypos)
            KtFlex1.ColFormat(12, Flexsg.sgFormat.Numeric, 12, m_Iqtypos)
            KtFlex1.ColFormat(5, Flexsg.sgFormat.Numeric, 6, 2)
            KtFlex1.ColFormat(6, Flexsg.sgFormat.Numeric, 6, 2)
            KtFlex1.ColFormat(7, Flexsg.sgFormat.Numeric, 11, 2)
            KtFlex1.ColFormat(8, Flexsg.sgFormat.Numeric, 11, 2)
            KtFlex1.ColFormat(9, Flexsg.sgFormat.Numeric, 11, 2)
            KtFlex1.ColFormat(13, Flexsg.sgFormat.Numeric, 6, 2)
            KtFlex1.Row = 1

            ' When cost is hidden, the Buy.Rate, Disc.Amount, Amount, Dis.Amount and Tax Amount
            ' columns, and the four total labels, are hidden too. The Net column stays visible.
            If m_ShowCost = 0 Then

                KtFlex1.ColWidth(7) = 0
                KtFlex1.ColWidth(14) = 0
                KtFlex1.ColWidth(16) = 0
                KtFlex1.ColWidth(18) = 0
                KtFlex1.ColWidth(19) = 0

                LblNet.Visible = False
                LblTax.Visible = False
                LblDis.Visible = False
                LblTot.Visible = False
            End If


        Catch ex As Exception


        End Try
    End Sub
    ''' <summary>
    ''' When Editing is True, header fields are copied from RctData into the controls and the
    ''' supplier is validated again. The grid is then rebuilt from Dt whether or not Editing is set.
    ''' </summary>
    Private Sub Scatter()
        If Editing = True Then
            With RctData
                DtpBdt.Value = .Trhbilldt
                Txtdisper.Text = TransformN(RctData.Odisper, 6, 2)
                txtSupCode.Text = .Trhsucod
                txtBranch.Text = .Trhbc
                Txtbillno.Text = .Trhbillno
                TxtAdd.Text = TransformN(rnull(.TrhAdd), 12, m_IDecpos)
                TxtLess.Text = TransformN(rnull(.Trhless), 12, m_IDecpos)
                TxtRemark.Text = RctData.TrhRemark
                LblBranch.Text = RctData.TrhBrnm
                lblSuplier.Text = RctData.TrhSupnm
                ' The handler is called directly and receives Nothing as its event argument.
                txtSupCode_Validating(Me, Nothing)
            End With
        End If

        ClearFlex()
        ' Each record is written into the last row, and then one more row is added. Starting from
        ' ClearFlex's two rows, three records fill rows 1 to 3 and leave row 4 blank for entry.
        For Each dr As DataRow In Dt.Rows
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 0) = rnull(dr("TRD_SNO"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 1) = RnullS(dr("TRD_PC"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 2) = RnullS(dr("PM_NM"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 3) = rnull(dr("TRD_QTY"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 4) = RnullS(dr("TRD_UNP"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 5) = TransformN(rnull(dr("TRD_PTAX")), 6, 2)
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 6) = TransformN(rnull(dr("TRD_TPS")), 6, 2)
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 7) = TransformN(rnull(dr("TRD_PRT")), 12, m_IDecpos)
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 8) = TransformN(rnull(dr("TRD_MRP")), 12, m_IDecpos)
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 9) = TransformN(rnull(dr("TRD_SRT")), 12, m_IDecpos)
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 10) = RnullS(dr("TRD_GOD"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 11) = TransformN(rnull(dr("TRD_FRQ")), 12, m_Iqtypos)
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 12) = TransformN(rnull(dr("TRD_REPL")), 12, m_Iqtypos)
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 13) = TransformN(rnull(dr("TRD_DIS")), 6, 2)
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 14) = TransformN(rnull(dr("TRD_DIS2")), 10, m_IDecpos)

            ' Columns 15 and 18 receive raw rnull values without TransformN formatting.
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 15) = rnull(dr("TRD_SHO"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 16) = TransformN(rnull(dr("TRD_TOT")), 12, m_Iqtypos)
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 17) = RnullS(dr("TRD_OCOD"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 18) = rnull(dr("TRD_DISAMT"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 19) = TransformN(rnull(dr("TRD_TAXAMT")), 12, m_Iqtypos)
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 20) = RnullS(dr("TRD_STID"))
            ' Net is TRD_TOT plus TRD_TAXAMT minus TRD_DISAMT. For example, 100 + 12 − 5 = 107,
            ' formatted with m_Iqtypos decimal places like columns 16 and 19.
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 21) = TransformN(rnull(dr("TRD_TOT")) + rnull(dr("TRD_TAXAMT")) - rnull(dr("TRD_DISAMT")), 12, m_Iqtypos)
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 22) = RnullS(dr("TRD_PMID"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 23) = RnullS(dr("TRD_BUN"))
            KtFlex1.TextMatrix(KtFlex1.Rows - 1, 24) = RnullS(dr("TRD_UN"))
            KtFlex1.Rows = KtFlex1.Rows + 1
        Next
        ' Totals are worked out only after every row has been loaded. The Tag is then cleared,
        ' unlike SaveData, which sets it to "Y" before its own Calc_Total.
        Calc_Total()
        KtFlex1.Tag = ""


    End Sub
    Private Sub ClearItems()
    End Sub
    ''' <summary>
    ''' The Tag is set to "Y" before the totals and Setdata run. RctdataFn.Insertdata is called only
    ''' when Setdata returns True. Otherwise nothing is stored, and this method shows no message.
    ''' </summary>
    Private Sub SaveData()
        Dim result As Boolean

        KtFlex1.Tag = "Y"
        Calc_Total()
        result = Setdata()
        If result = True Then RctdataFn.Insertdata(RctData)

    End Sub


End Class
End Namespace
