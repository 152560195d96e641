' Handles item entry and the side lookups of a bill form. Leaving a cell of KtFlex1 looks up the
' product and fills price, tax, cess, pack and cost columns, then recalculates totals. ClearFlex
' lays out the 29-column grid whose fixed column indices the validation reads and writes.
' ClearPayFlex binds an empty payment table to DgvPay. Get_Pending, Get_PendingdcDetail and
' Get_RateDetails fill their grids from the shared Dt table, which each lookup refills. ProData,
' Qty and AvgCost carry one row's lookup into Showstock and the cost column.
Imports Newtonsoft

Namespace allaNia
Partial Public Class BillEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read right after Showstock during code validation; when it is non-zero it overwrites the
    ''' cost held in column 16 of the current row.
    ''' </summary>
    Dim AvgCost As Double
    Dim RctDataFn As New ClassReordFn
    Dim ProData As New ClassProduct
    Dim ProDataFn As New ClassProductFn
    ''' <summary>
    ''' Quantity plus free quantity of the current row; its sign picks the first argument passed to
    ''' Showstock.
    ''' </summary>
    Dim Qty As Double
    ''' <summary>
    ''' Shared result buffer refilled by GetDcPendingforbilling, GetDcPendingDetailforbilling and
    ''' GetCusrate, so its rows only hold the latest lookup.
    ''' </summary>
    Dim Dt As DataTable
    ''' <summary>
    ''' Recreated on each ClearPayFlex call and bound to DgvPay, so earlier payment rows are dropped
    ''' rather than cleared in place.
    ''' </summary>
    Dim Paydt As DataTable

    Friend WithEvents CmbRtyp As System.Windows.Forms.ComboBox

#Region "KtValidate"
    ''' <summary>
    ''' Runs when the user leaves a cell, and the column being left decides the work: column 1
    ''' resolves the product code, column 6 checks the rate against cost, and column 3 refreshes the
    ''' pack display.
    ''' </summary>
    Private Sub KtFlex1_KtValidate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KtFlex1.KtValidate
        Dim StTab As New DataTable
        If KtFlex1.Col = 1 Then
            ' A single "." typed as the code ends item entry and moves focus to Save without
            ' touching the row.
            If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) = "." Then
                Btnsave.Focus()
                Exit Sub
            End If
            ' The typed text is resolved to a product code through GetBarcode for this store and
            ' branch. Price data is then loaded into ProData for the customer code and the bill
            ' date, passed as yyyy-MM-dd.
            TxtPc.Text = ProDataFn.GetBarcode(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Stid, Trim(txtBranch.Text), "")
            ProDataFn.GetProMasCONPRICE(Trim(TxtCrCode.Text), TxtPc.Text, Format(m_Date, "yyyy-MM-dd"), ProData)
            KtFlex1.CtlText = TxtPc.Text
            ' When the product is unknown, LblError carries the typed text into the search routine
            ' and brings back the chosen code. The code is written into the cell, and an Enter
            ' keystroke is sent so the grid validates it again. Valid is False, so this pass never
            ' accepts the row.
            If Not ProData.CPM_EXIST Then
                LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))
                m_srchpromasBILL(LblError)
                KtFlex1.CtlText = LblError.Text
                KtFlex1.TextMatrix(KtFlex1.Row, 1) = LblError.Text
                KtFlex1.Refresh()
                If Len(Trim(LblError.Text)) <> 0 Then
                    SendKeys.Send("{enter}")
                End If
                LblError.Text = ""
                KtFlex1.Valid = False
            Else
                ' Products with inventory type 3 are rejected outright and the row is left
                ' unchanged.
                If ProData.CPm_Inv = 3 Then
                    KtFlex1.Valid = False
                    Exit Sub
                End If
                KtFlex1.TextMatrix(KtFlex1.Row, 1) = TxtPc.Text
                KtFlex1.Refresh()
                KtFlex1.TextMatrix(KtFlex1.Row, 2) = ProData.CPM_NM & " " & ProData.CPM_BARCODE
                KtFlex1.TextMatrix(KtFlex1.Row, 23) = ProData.CPM_ID
                ' Column 18 keeps the code last validated on this row. Price and master fields
                ' reload only when the code changes, so validating the same code again keeps a
                ' rate the user edited. For example, with code A already in column 18, re-entering
                ' A keeps column 6, while entering B resets it.
                If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) <> Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 18))) Then
                    ' A customer-specific price wins. Otherwise the rate-type combo picks SRT, WRT
                    ' or CRT for indexes 0, 1 and 2, and NRT for any other index. Bill type 1 then
                    ' forces NRT whatever the combo says. The same value goes into both the
                    ' editable rate (6) and the Art column (21).
                    If ProData.Conprice <> 0 Then
                        KtFlex1.TextMatrix(KtFlex1.Row, 6) = Trim(TransformN(ProData.Conprice, 10, m_IDecpos, True, ""))
                        KtFlex1.TextMatrix(KtFlex1.Row, 21) = TransformN(ProData.Conprice, 10, m_IDecpos, True, "")
                    Else
                        If CmbRtyp.SelectedIndex = 0 Then
                            KtFlex1.TextMatrix(KtFlex1.Row, 6) = Trim(TransformN(rnull(ProData.CPM_SRT), 10, m_IDecpos, True, ""))
                            KtFlex1.TextMatrix(KtFlex1.Row, 21) = TransformN(rnull(ProData.CPM_SRT), 10, m_IDecpos, True, "")
                        ElseIf CmbRtyp.SelectedIndex = 1 Then
                            KtFlex1.TextMatrix(KtFlex1.Row, 6) = TransformN(rnull(ProData.Cpm_Wrt), 10, m_IDecpos, True, "")
                            KtFlex1.TextMatrix(KtFlex1.Row, 21) = TransformN(rnull(ProData.Cpm_Wrt), 10, m_IDecpos, True, "")
                        ElseIf CmbRtyp.SelectedIndex = 2 Then
                            KtFlex1.TextMatrix(KtFlex1.Row, 6) = TransformN(rnull(ProData.Cpm_Crt), 10, m_IDecpos, True, "")
                            KtFlex1.TextMatrix(KtFlex1.Row, 21) = TransformN(rnull(ProData.Cpm_Crt), 10, m_IDecpos, True, "")
                        Else
                            KtFlex1.TextMatrix(KtFlex1.Row, 6) = TransformN(rnull(ProData.CPM_NRT), 10, m_IDecpos, True, "")
                            KtFlex1.TextMatrix(KtFlex1.Row, 21) = TransformN(rnull(ProData.CPM_NRT), 10, m_IDecpos, True, "")
                        End If
                        If CmbBtyp.SelectedIndex = 1 Then
                            KtFlex1.TextMatrix(KtFlex1.Row, 6) = TransformN(rnull(ProData.CPM_NRT), 10, m_IDecpos, True, "")
                            KtFlex1.TextMatrix(KtFlex1.Row, 21) = TransformN(rnull(ProData.CPM_NRT), 10, m_IDecpos, True, "")
                        End If
                    End If
                    ' Column 4 is the pack size used for rates, 24 the product's own unit used to
                    ' scale the cost check, and 16 the cost baseline, seeded here with NRT.
                    KtFlex1.TextMatrix(KtFlex1.Row, 4) = rnull(ProData.CPM_UN)
                    KtFlex1.TextMatrix(KtFlex1.Row, 16) = rnull(ProData.CPM_NRT)
                    KtFlex1.TextMatrix(KtFlex1.Row, 7) = TransformN(rnull(ProData.CPM_MRP), 12, m_IDecpos, True, "")
                    KtFlex1.TextMatrix(KtFlex1.Row, 9) = TransformN(rnull(ProData.Cpm_Tps), 6, 2, True, "")
                    KtFlex1.TextMatrix(KtFlex1.Row, 19) = TransformN(rnull(ProData.Cess), 6, 2, True, "")
                    KtFlex1.TextMatrix(KtFlex1.Row, 20) = TransformN(rnull(ProData.Cess2), 10, 2, True, "")
                    KtFlex1.TextMatrix(KtFlex1.Row, 11) = 0
                    KtFlex1.TextMatrix(KtFlex1.Row, 24) = rnull(ProData.CPM_UN)
                    KtFlex1.TextMatrix(KtFlex1.Row, 26) = RnullS(ProData.CPM_UNP)
                    KtFlex1.Refresh()
                End If
                ' These run on every accepted code, changed or not, recording the validated code,
                ' the store id and the inventory type for the row.
                KtFlex1.TextMatrix(KtFlex1.Row, 18) = Trim(RnullS(TxtPc.Text))
                KtFlex1.TextMatrix(KtFlex1.Row, 11) = Stid
                KtFlex1.TextMatrix(KtFlex1.Row, 12) = ProData.CPm_Inv
                ' A non-negative total quantity passes 1 to Showstock and a negative one passes 0,
                ' so a return-style row is treated differently.
                Qty = rnull(KtFlex1.TextMatrix(KtFlex1.Row, 3)) + rnull(KtFlex1.TextMatrix(KtFlex1.Row, 5))
                Showstock(IIf(Qty >= 0, 1, 0), 0)
                If AvgCost <> 0 Then
                    KtFlex1.TextMatrix(KtFlex1.Row, 16) = AvgCost
                End If
            End If
        ElseIf KtFlex1.Col = 6 Then
            ' The rate is scaled from the row's pack to the product's unit before it is compared
            ' with cost. For example, a rate of 60 for a pack of 6 with a unit of 1 gives 10 per
            ' unit; against a cost of 12 this only warns and returns focus, and the rate is still
            ' kept.
            If (rnull(KtFlex1.TextMatrix(KtFlex1.Row, 6)) / rnull(KtFlex1.TextMatrix(KtFlex1.Row, 4))) * rnull(KtFlex1.TextMatrix(KtFlex1.Row, 24)) < rnull(KtFlex1.TextMatrix(KtFlex1.Row, 16)) Then
                MsgBox("Selling Rate less than Cost")
                KtFlex1.Focus()
            End If
        End If
        ' Totals are recomputed only after editing columns beyond the pack column (free, rate,
        ' discount and so on).
        If KtFlex1.Col > 4 Then
            Calc_Total()
        End If

        ' After a quantity edit, the row's code is copied to TxtPc so Packdisplay works on the
        ' current product.
        If KtFlex1.Col = 3 Then
            TxtPc.Text = RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))
            Packdisplay()
        Else

        End If
    End Sub
#End Region
    ''' <summary>
    ''' Rebuilds the grid as a header row plus one empty row with 29 columns. Hidden columns get
    ''' width 0 but still hold data, and all the index-based reads in validation depend on this
    ''' layout.
    ''' </summary>
    Private Sub ClearFlex()
        KtFlex1.CellFontSize = 9
        KtFlex1.FixedRows = 0
        KtFlex1.BackColorFixed = 32768
        KtFlex1.Rows = 0
        KtFlex1.Clear()
        KtFlex1.Rows = 2
        KtFlex1.FixedRows = 1
        KtFlex1.Cols = 29
        KtFlex1.ColWidth(0) = 500
        KtFlex1.ColWidth(1) = 1500
        KtFlex1.ColWidth(2) = 6000
        KtFlex1.ColWidth(3) = 1200
        KtFlex1.ColWidth(4) = 1200
        KtFlex1.ColWidth(5) = 1200
        ' Settings hide the free and discount columns. Bill type 1 also hides the discount and tax
        ' columns, matching its forced NRT pricing.
        If Not Sysc.FreeinBilling Then
            KtFlex1.ColWidth(5) = 0
        End If
        KtFlex1.ColWidth(6) = 1200
        KtFlex1.ColWidth(7) = 1200
        KtFlex1.ColWidth(8) = 800
        If Not Sysc.Discountinbilling Then
            KtFlex1.ColWidth(8) = 0
        End If
        KtFlex1.ColWidth(9) = 1200
        If CmbBtyp.SelectedIndex = 1 Then
            KtFlex1.ColWidth(8) = 0
            KtFlex1.ColWidth(9) = 0
        End If
        KtFlex1.ColWidth(10) = 1200
        KtFlex1.ColWidth(11) = 0
        KtFlex1.ColWidth(12) = 0
        KtFlex1.ColWidth(13) = 1200
        If Not Sysc.Discountinbilling Then
            KtFlex1.ColWidth(13) = 0
        End If
        KtFlex1.ColWidth(14) = 0
        KtFlex1.ColWidth(15) = 0
        KtFlex1.ColWidth(16) = 0
        KtFlex1.ColWidth(17) = 0
        If Sysc.RemarkinBilling Then
            KtFlex1.ColWidth(17) = 2500
        End If
        KtFlex1.ColWidth(18) = 0
        KtFlex1.ColWidth(19) = 0
        KtFlex1.ColWidth(20) = 0
        KtFlex1.ColWidth(21) = 0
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
        KtFlex1.TextMatrix(0, 4) = "PACK"
        KtFlex1.TextMatrix(0, 5) = "Free"
        KtFlex1.TextMatrix(0, 6) = "Rate"
        KtFlex1.TextMatrix(0, 7) = "M.R.P"
        KtFlex1.TextMatrix(0, 8) = "Disc%"
        KtFlex1.TextMatrix(0, 9) = "Tax%"
        KtFlex1.TextMatrix(0, 10) = "Amount"
        KtFlex1.TextMatrix(0, 11) = "STID"
        KtFlex1.TextMatrix(0, 12) = "INV"
        KtFlex1.TextMatrix(0, 13) = "Dis.Amount"
        KtFlex1.TextMatrix(0, 14) = "Tax Amount"
        KtFlex1.TextMatrix(0, 15) = "Dept"
        KtFlex1.TextMatrix(0, 16) = "NRT"
        KtFlex1.TextMatrix(0, 17) = "Remark"
        KtFlex1.TextMatrix(0, 18) = "Ocod"
        KtFlex1.TextMatrix(0, 19) = "Cess"
        KtFlex1.TextMatrix(0, 20) = "Cess2"
        KtFlex1.TextMatrix(0, 21) = "Art"
        KtFlex1.TextMatrix(0, 22) = "Cessamt"
        KtFlex1.TextMatrix(0, 23) = "PMID"
        KtFlex1.TextMatrix(0, 24) = "PMUN"
        KtFlex1.TextMatrix(0, 25) = "STOCK"
        KtFlex1.TextMatrix(0, 26) = "SPACK"
        KtFlex1.TextMatrix(0, 27) = "OLDQTY"
        KtFlex1.TextMatrix(0, 28) = "SDID"

        ' With tax turned off, MRP, Tax% and tax amount are hidden.
        If Sysc.Tax = 0 Then
            KtFlex1.ColWidth(7) = 0
            KtFlex1.ColWidth(9) = 0
            KtFlex1.ColWidth(14) = 0
        End If

        KtFlex1.ColAlignment(1) = 1
        KtFlex1.ColAlignment(2) = 1
        KtFlex1.ValidChar = Valid_string
        ' Columns the cursor skips: serial, product, pack, MRP, tax and amount. Bill type 1 also
        ' skips the rate, since validation forces it to NRT.
        KtFlex1.SkipCol = "00,02,04,07,09,10"
        If CmbBtyp.SelectedIndex = 1 Then
            KtFlex1.SkipCol = KtFlex1.SkipCol & ",06"
        End If
        KtFlex1.Refresh()
        KtFlex1.ColFormat(1, Flexsg.sgFormat.General, 25, 0)
        KtFlex1.ColFormat(3, Flexsg.sgFormat.Numeric, 12, m_Iqtypos)
        KtFlex1.ColFormat(5, Flexsg.sgFormat.Numeric, 12, m_Iqtypos)
        KtFlex1.ColFormat(6, Flexsg.sgFormat.Numeric, 12, m_IDecpos)
        KtFlex1.ColFormat(8, Flexsg.sgFormat.Numeric, 6, 2)
        KtFlex1.ColFormat(17, Flexsg.sgFormat.General, 100, 0)
        ' Totals are recomputed on the emptied grid so the displayed sums reset. Tag is cleared,
        ' whereas SaveData sets it to "Y" before calling Calc_Total.
        Calc_Total()
        KtFlex1.Row = 1
        KtFlex1.Tag = ""
    End Sub
    ''' <summary>
    ''' Builds a fresh string-typed payment table. Code, name and amount are read-only, so only rate
    ''' and quantity can be edited in the grid.
    ''' </summary>
    Private Sub ClearPayFlex()
        Paydt = New DataTable
        Paydt.Clear()
        Paydt.Columns.Add(New DataColumn("PAY_COD", GetType(System.String)))
        Paydt.Columns.Add(New DataColumn("PAY_NM", GetType(System.String)))
        Paydt.Columns.Add(New DataColumn("PAY_RATE", GetType(System.String)))
        Paydt.Columns.Add(New DataColumn("PAY_QTY", GetType(System.String)))
        Paydt.Columns.Add(New DataColumn("PAY_AMT", GetType(System.String)))
        Paydt.Columns.Add(New DataColumn("PAY_CARDNO", GetType(System.String)))


        DgvPay.DataSource = Paydt
        DgvPay.EnableHeadersVisualStyles = False
        DgvPay.ColumnHeadersDefaultCellStyle.BackColor = Drawing.Color.SteelBlue
        DgvPay.ColumnHeadersDefaultCellStyle.ForeColor = Drawing.Color.White

        With DgvPay.Columns
            .Item("PAY_COD").Width = 70
            .Item("PAY_COD").HeaderText = "Code"
            .Item("PAY_COD").DisplayIndex = 0
            .Item("PAY_COD").ReadOnly = True

            .Item("PAY_NM").Width = 150
            .Item("PAY_NM").HeaderText = "Description"
            .Item("PAY_NM").DisplayIndex = 1
            .Item("PAY_NM").ReadOnly = True

            .Item("PAY_RATE").Width = 75
            .Item("PAY_RATE").HeaderText = "Rate"
            .Item("PAY_RATE").DisplayIndex = 2
            .Item("PAY_RATE").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("PAY_RATE").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' The format is "N" plus the decimal count; for example, m_IDecpos 2 gives "N2", and
            ' LTrim removes the leading space that Str adds to a positive number.
            .Item("PAY_RATE").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))

            .Item("PAY_QTY").Width = 45
            .Item("PAY_QTY").HeaderText = "Nos"
            .Item("PAY_QTY").DisplayIndex = 3
            .Item("PAY_QTY").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("PAY_QTY").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("PAY_QTY").DefaultCellStyle.Format = "N0"

            .Item("PAY_AMT").Width = 90
            .Item("PAY_AMT").HeaderText = "Amount"
            .Item("PAY_AMT").DisplayIndex = 4
            .Item("PAY_AMT").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("PAY_AMT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Item("PAY_AMT").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))
            .Item("PAY_AMT").ReadOnly = True

            ' The card number is kept in the table but not shown.
            .Item("PAY_CARDNO").Visible = False

        End With
    End Sub
    Private Sub ClearItems()
        TxtPc.Text = ""
        LblStock.Text = ""
    End Sub
    ''' <summary>
    ''' Marks the grid with Tag "Y" before the totals run, then calls Setdata. Its result is not
    ''' acted on.
    ''' </summary>
    Private Sub SaveData()
        KtFlex1.Tag = "Y"
        Calc_Total()
        If Setdata() Then
        End If
    End Sub
    ''' <summary>
    ''' Lists the lines of one pending delivery document given its header id. Quantities are shown
    ''' in packs by dividing by SD_BUN; for example, SD_QTY 24 with SD_BUN 6 shows 4.
    ''' </summary>
    Private Sub Get_PendingdcDetail(ByVal Id As Double)
        Dim Pddt As New DataTable
        Pddt = New DataTable
        Pddt.Clear()
        Pddt.Columns.Add(New DataColumn("Code", GetType(System.String)))
        Pddt.Columns.Add(New DataColumn("BarCode", GetType(System.String)))
        Pddt.Columns.Add(New DataColumn("Product", GetType(System.String)))
        Pddt.Columns.Add(New DataColumn("Qty", GetType(System.String)))
        Pddt.Columns.Add(New DataColumn("Pack", GetType(System.String)))
        RctDataFn.GetDcPendingDetailforbilling(Dt, Id)
        For Each ro As DataRow In Dt.Rows
            Pddt.Rows.Add(RnullS(ro("SD_PC")), RnullS(ro("PM_BARCODE")), RnullS(ro("PM_NM")), _
                          TransformN(rnull(ro("SD_QTY")) / rnull(ro("SD_BUN")), 12, m_Iqtypos, True, ""), _
                          rnull(ro("SD_BUN")))

        Next
        DgvDcDet.DataSource = Pddt
        DgvDcDet.EnableHeadersVisualStyles = False
        DgvDcDet.ColumnHeadersDefaultCellStyle.BackColor = Drawing.Color.DarkSeaGreen
        DgvDcDet.ColumnHeadersDefaultCellStyle.ForeColor = Drawing.Color.White

        With DgvDcDet.Columns
            .Item("Product").Width = 300
        End With
    End Sub
    ''' <summary>
    ''' Shows the pending panel and unbinds both pending grids first, so no old detail stays
    ''' visible. It then lists pending documents for the branch and customer code, with the document
    ''' date as dd/MM/yyyy and the LPO date as yyyy-MM-dd.
    ''' </summary>
    Private Sub Get_Pending()
        Dim Dccolumn As DataColumn
        FraPending.Visible = True
        Dim Pddt As New DataTable
        Pddt = New DataTable
        Pddt.Clear()
        DgvPend.DataSource = Nothing
        DgvDcDet.DataSource = Nothing
        DgvPend.Refresh()
        DgvDcDet.Refresh()
        Pddt.Columns.Add(New DataColumn("DCNo", GetType(System.String)))
        Pddt.Columns.Add(New DataColumn("Date", GetType(System.String)))
        Pddt.Columns.Add(New DataColumn("Id", GetType(System.String)))
        Pddt.Columns.Add(New DataColumn("LPO", GetType(System.String)))
        Pddt.Columns.Add(New DataColumn("LPODATE", GetType(System.String)))
        RctDataFn.GetDcPendingforbilling(Dt, Trim(txtBranch.Text), Trim(TxtCrCode.Text))
        For Each ro As DataRow In Dt.Rows
            Pddt.Rows.Add(RnullS(ro("SH_NO")), Format(ro("SH_DT"), "dd/MM/yyyy"), rnull(ro("SH_ID")), RnullS(ro("LPO")), _
                          Format(ro("LPODATE"), "yyyy-MM-dd"))

        Next
        DgvPend.DataSource = Pddt
        ' The Sel column is added after binding, with a default of False, so every row starts
        ' unticked and the checkbox appears as the last grid column.
        Dccolumn = New DataColumn("Sel")
        Dccolumn.DataType = System.Type.GetType("System.Boolean")
        Dccolumn.DefaultValue = False
        Pddt.Columns.Add(Dccolumn)
        DgvPend.EnableHeadersVisualStyles = False
        DgvPend.ColumnHeadersDefaultCellStyle.BackColor = Drawing.Color.DarkSeaGreen
        DgvPend.ColumnHeadersDefaultCellStyle.ForeColor = Drawing.Color.White

        With DgvPend.Columns
            ' The id stays in the table for the detail lookup but is hidden from the user.
            .Item("id").Visible = False
        End With
        DgvPend.Focus()
    End Sub
    ''' <summary>
    ''' Shows earlier sale rates of the current row's product (id from column 23) for the current
    ''' customer's account. Each row gives branch, bill number, date, rate, packing as UOM(BUN) and
    ''' discount percent.
    ''' </summary>
    Private Sub Get_RateDetails()
        GrpCusrate.Visible = True
        Lblcusrate.Visible = True
        Lblcusrate.Text = KtFlex1.TextMatrix(KtFlex1.Row, 2)
        Dim Ratetab As New DataTable
        Ratetab = New DataTable
        Ratetab.Clear()
        Ratetab.Columns.Add(New DataColumn("Branch", GetType(System.String)))
        Ratetab.Columns.Add(New DataColumn("BillNo", GetType(System.String)))
        Ratetab.Columns.Add(New DataColumn("Date", GetType(System.String)))
        Ratetab.Columns.Add(New DataColumn("Rate", GetType(System.String)))
        Ratetab.Columns.Add(New DataColumn("Packing", GetType(System.String)))
        Ratetab.Columns.Add(New DataColumn("Discount%", GetType(System.String)))
        BilldataFn.GetCusrate(Dt, rnull(KtFlex1.TextMatrix(KtFlex1.Row, 23)), Cusdata.Acid)
        For Each ro As DataRow In Dt.Rows
            Ratetab.Rows.Add(RnullS(ro("SD_BRCOD")), RnullS(ro("SD_NO")), Format(Rnulld(ro("SD_DT")), "dd/MM/yyyy"), _
                             TransformN(rnull(ro("SD_SRT")), 12, m_IDecpos, True, ""), RnullS(ro("SD_UOM")) & "(" & Trim(RnullS(ro("SD_BUN"))) & ")", _
                             TransformN(rnull(ro("SD_DISPER")), 6, 2, True, ""))

        Next
        DgvRate.DataSource = Ratetab
        DgvRate.EnableHeadersVisualStyles = False
        DgvRate.ColumnHeadersDefaultCellStyle.BackColor = Drawing.Color.SteelBlue
        DgvRate.ColumnHeadersDefaultCellStyle.ForeColor = Drawing.Color.White

        With DgvPend.Columns

        End With
        DgvPend.Focus()
    End Sub
End Class
End Namespace
