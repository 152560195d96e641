' Fills the point-of-sale form's item, payment and stock grids from what the user types.
' AddtoGridOLD reads the product code in TxtPc and the shared Qty. It either changes the quantity
' of an existing row, or adds one row per stock batch used, or one row for the whole product, then
' updates totals and the customer display and clears the entry. Showstock loads the product's
' batches into DgStock and sets the shared Multirate flag, which AddtoGridOLD checks to decide
' whether to open the batch panel instead of adding. ClearPayFlex builds and binds the payment
' table that AddtoPayGrid adds to, while AddtoHDGrid points the shared Paydt at DgvHd's table
' instead.
Namespace allaNia
Partial Public Class POSOLD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Slno is a 1-based row number and is used only on the editing path. The method also reads the
    ''' shared fields Qty, Stid, ChangedRate, Multirate, Barcodedata and ProData. An empty product
    ''' code returns at once, with no totals and no reset.
    ''' </summary>
    Private Sub AddtoGridOLD(ByVal Slno As Integer)
        Dim tmprate As Double
        Dim Dta As New DataTable
        Dim BilAmt, Usestock, UsedQty As Double

        If Len(Trim(TxtPc.Text)) = 0 Then Exit Sub
        If Len(Trim(TxtPc.Text)) <> 0 Then

            ' Dt is the table bound to DgvItem, so rows added to it show up directly in the item
            ' grid.
            Dt = CType(DgvItem.DataSource, DataTable)
            If Proediting = True Then
                ' On the editing path only the quantity of the existing row is replaced; this
                ' method does not recompute that row's rate or amount columns before Calc_Total
                ' runs.
                Dt.Rows(Slno - 1)("TRD_QTY") = Qty
                Dt.AcceptChanges()
            Else
                ' Batches with different rates, no chosen batch (Stid 0) and no barcode make the
                ' user pick from DgStock first; exiting here also skips the totals and the field
                ' reset, so the entry stays as typed.
                If Multirate = True And Stid = 0 And Barcodedata.Barcodeexists = False Then
                    FraStock.BringToFront()
                    FraStock.Visible = True
                    DgStock.Focus()
                    Exit Sub
                End If
                ' Dta receives the stock rows for this code and Stid; the batch loop reads ST_QTY,
                ' st_srt, ST_MRP, ST_ID and ST_NRT from it.
                BilldataFn.GetWritegrid(TxtPc.Text, Stid, Dta)

                '************Changes to handle selling inventory***********
                Slno = Slno - 1
                ' With CPm_Inv zero the quantity is split across the stock batches in Dta's row
                ' order; otherwise a single row is written from the product data.
                If (ProData.CPm_Inv = 0) Then
                    ' Rate precedence: a "Y" tag on BtnUpdate takes LblColtot.Tag, otherwise a
                    ' barcode with a nonzero rate supplies both rate and pack. In this branch the
                    ' loop never reads CPM_SRT, but it writes CPM_UN into each row.
                    If BtnUpdate.Tag = "Y" Then
                        ProData.CPM_SRT = Val(LblColtot.Tag)
                    ElseIf Barcodedata.Barcodeexists = True And Barcodedata.CB_Rate <> 0 Then
                        ProData.CPM_SRT = Barcodedata.CB_Rate
                        ProData.CPM_UN = Barcodedata.CB_Pack
                    End If

                    For Each Record As DataRow In Dta.Rows
                        If Qty = 0 Then Exit For
                        If rnull(Record("ST_QTY")) <= 0 Then
                            Continue For
                        End If
                        ' Example: Qty 5 with batches of 3 and 4. The first batch uses 3 and
                        ' leaves Qty at 2; the second uses 2 and sets Qty to 0, which ends the
                        ' loop on the next pass. If all batches together hold less than Qty, the
                        ' rest stays in Qty and gets no row.
                        If Qty > rnull(Record("ST_Qty")) Then
                            Qty = Qty - rnull(Record("st_Qty"))
                            Usestock = rnull(Record("st_Qty"))
                        Else
                            Usestock = Qty
                            Qty = 0
                        End If
                        If Usestock = 0 Then Continue For

                        tmprate = 0
                        ' A batch with no selling rate brings up a prompt that repeats until a
                        ' nonzero number is entered; Cancel, or text that Val reads as 0, asks
                        ' again.
                        If rnull(Record("st_srt")) = 0 Then
MRT:
                            tmprate = Val(InputBox("Rate "))
                            If tmprate = 0 Then GoTo MRT
                        Else
                            tmprate = rnull(Record("st_srt"))
                        End If
                        ' Each override replaces the rate before it, so the order is batch rate or
                        ' prompt, then a nonzero ChangedRate, then a nonzero barcode rate.
                        If ChangedRate <> 0 Then tmprate = ChangedRate
                        If Barcodedata.Barcodeexists = True And Barcodedata.CB_Rate <> 0 Then tmprate = Barcodedata.CB_Rate
                        ' The first value is the row count before the add, so serials run 0, 1, 2
                        ' and so on. ST_ID ties the row to its batch. The amount is rate times
                        ' used quantity, with no division by the pack size, unlike the other
                        ' branch.
                        Dt.Rows.Add(Dt.Rows.Count, Trim(TxtPc.Text), Trim(Replace(LblPc.Text, "'", "`")), TransformN(Usestock, 10, m_IDecpos, True, ""),
                        TransformN(tmprate, 10, m_IDecpos, True, ""), TransformN(rnull(Record("ST_MRP")), 10, m_IDecpos, True, ""),
                        TransformN(0, 10, m_IDecpos, True, ""), TransformN(rnull(ProData.Cpm_Tps), 6, 2, True, ""),
                        TransformN(tmprate * Usestock, 10, m_IDecpos, True, ""), ProData.CPM_UN, rnull(Record("ST_ID")), ProData.CPm_Inv, 0, 0, ProData.Cpm_Dept, rnull(Record("ST_NRT")))
                        ' The amounts and quantities of all batches used are summed for the pole
                        ' display.
                        BilAmt = BilAmt + tmprate * Usestock
                        UsedQty = UsedQty + Usestock

                    Next
                Else
                    ' Non-batch path: one row carries the whole quantity, and its rate comes from
                    ' the product rather than from a batch.
                    tmprate = 0
                    If BtnUpdate.Tag = "Y" Then
                        ProData.CPM_SRT = Val(LblColtot.Tag)
                    ElseIf Barcodedata.Barcodeexists = True And Barcodedata.CB_Rate <> 0 Then
                        ProData.CPM_SRT = Barcodedata.CB_Rate
                        ProData.CPM_UN = Barcodedata.CB_Pack
                        ' A barcode pack multiplies the entered quantity: pack 6 and Qty 2 give
                        ' 12.
                        Qty = Barcodedata.CB_Pack * Qty
                    End If
                    If rnull(ProData.CPM_SRT) = 0 Then
Wrt:
                        tmprate = Val(InputBox("Rate "))
                        If tmprate = 0 Then GoTo Wrt
                    Else
                        tmprate = rnull(ProData.CPM_SRT)
                    End If
                    If ChangedRate <> 0 Then tmprate = ChangedRate
                    If Barcodedata.Barcodeexists = True And Barcodedata.CB_Rate <> 0 Then tmprate = Barcodedata.CB_Rate
                    Dt.Rows.Add(Dt.Rows.Count, Trim(TxtPc.Text), Trim(Replace(LblPc.Text, "'", "`")), TransformN(Qty, 10, m_Iqtypos, True, ""),
                    TransformN(tmprate, 10, m_IDecpos, True, ""), TransformN(rnull(ProData.CPM_MRP), 10, m_IDecpos, False, ""),
                    TransformN(0, 10, m_IDecpos, True, ""), TransformN(rnull(ProData.Cpm_Tps), 6, 2, True, ""),
                    TransformN(rnull(tmprate) * Qty / ProData.CPM_UN, 10, m_IDecpos, True, ""), ProData.CPM_UN, 0, ProData.CPm_Inv, 0, 0, ProData.Cpm_Dept, ProData.CPM_NRT)
                    ' Example: rate 60, Qty 12 and CPM_UN 12 give 60. BilAmt is set rather than
                    ' summed because only one row was added.
                    BilAmt = tmprate * Qty / ProData.CPM_UN
                End If
                Dt.AcceptChanges()
            End If
            DgvItem.Refresh()
        End If
        ' Calc_Total runs after both the edit path and the add path.
        Calc_Total()
        ' Clearing Multirate means the batch panel opens again only after a fresh Showstock.
        Multirate = False
        ' After the batch loop has used all the stock, Qty is 0, so the total quantity of all
        ' batches used is sent.
        If m_Wsport = "F" Then Display.Addtogrid(Dt.Rows.Count, LblPc.Text, "", IIf(Qty = 0, UsedQty, Qty), BilAmt, "")
        ' The name is padded with dots and cut to 11 characters, so "Soap" becomes "Soap.......";
        ' this entry's amount follows, then the value read from Lblnet.
        PoleDisplay(Mid(LblPc.Text & StrDup(11, "."), 1, 11) & " " & TransformN(BilAmt, 8, m_IDecpos, True, "") & "Total....." & TransformN(Val(Lblnet.Text), 10, m_IDecpos, True, ""), 0)
        ' Proediting is cleared so the next call adds a row instead of editing one.
        Proediting = False
        Editing = True
        TxtPc.Text = ""
        ' The keys are sent before DgvItem takes focus, and DoEvents lets pending messages run
        ' before ClearItems and the return to TxtPc.
        SendKeys.Send("{PGDN}")
        SendKeys.Send("{UP}")
        SendKeys.Send("{PGDN}")
        DgvItem.Focus()
        Application.DoEvents()
        ClearItems()
        TxtPc.Focus()
    End Sub
    ''' <summary>
    ''' A false m_Qtyedit unlocks the quantity column, and m_Editrights unlocks rate and MRP. Any
    ''' exception, such as a missing column name, is swallowed, so changes made before it remain.
    ''' </summary>
    Private Sub Enablefields()
        Try
            With DgvItem.Columns
                If m_Qtyedit = False Then .Item("TRD_QTY").ReadOnly = False
                If m_Editrights = True Then .Item("TRD_SRT").ReadOnly = False
                If m_Editrights = True Then .Item("TRD_MRP").ReadOnly = False
            End With
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Locks all three columns whatever the rights settings are; a failure is swallowed the same
    ''' way.
    ''' </summary>
    Private Sub Disablefields()
        Try
            With DgvItem.Columns
                .Item("TRD_QTY").ReadOnly = True
                .Item("TRD_SRT").ReadOnly = True
                .Item("TRD_MRP").ReadOnly = True
            End With
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The amount is rate times quantity (25 × 3 gives 75). It is written to LblSodamt, then read
    ''' back with Val for the row. The row values follow the six columns of ClearPayFlex, with
    ''' ICardno last.
    ''' </summary>
    Private Sub AddtoPayGrid()
        If Len(Trim(TxtSod.Text)) = 0 Then Exit Sub
        LblSodamt.Text = Val(TxtSodrate.Text) * Val(TxtSodqty.Text)
        If Len(Trim(TxtSod.Text)) <> 0 Then
            ' Paydt is pointed at DgvPay's table again here, because AddtoHDGrid may have left it
            ' on DgvHd's.
            Paydt = CType(DgvPay.DataSource, DataTable)
            Paydt.Rows.Add(Trim((TxtSod.Text)), Trim(Replace(LblSod.Text, "'", "`")), TransformN(Val(TxtSodrate.Text), 10, m_IDecpos, True, ""), TransformN(Val(TxtSodqty.Text), 5, 0, True, ""), TransformN(Val(LblSodamt.Text), 10, m_IDecpos, True, ""), ICardno)
        End If
        Calc_PayTotal()
        TxtSod.Text = ""
        SendKeys.Send("{PGDN}")
        SendKeys.Send("{UP}")
        SendKeys.Send("{PGDN}")
        DgvPay.Focus()
        Application.DoEvents()
        TxtSod.Text = ""
        TxtSodqty.Text = ""
        TxtSodrate.Text = ""
        LblSod.Text = ""
        LblSodamt.Text = ""
        TxtSod.Focus()
    End Sub
    ''' <summary>
    ''' No amount is computed here; the row takes whatever LblSodAmtHd already holds. The card
    ''' column is left blank, and unlike AddtoPayGrid no keys are sent and focus does not move.
    ''' </summary>
    Private Sub AddtoHDGrid()
        If Len(Trim(TxtSodHd.Text)) = 0 Then Exit Sub
        If Len(Trim(TxtSodHd.Text)) <> 0 Then
            Paydt = CType(DgvHd.DataSource, DataTable)
            Paydt.Rows.Add(Trim((TxtSodHd.Text)), Trim(Replace(LblSodHd.Text, "'", "`")), TransformN(Val(TxtSodRateHd.Text), 10, m_IDecpos, True, ""), TransformN(Val(TxtSodQtyHd.Text), 5, 0, True, ""), TransformN(Val(LblSodAmtHd.Text), 10, m_IDecpos, True, ""), "")
        End If
        Calc_PayTotalHd()
        TxtSodHd.Text = ""
        TxtSodHd.Text = ""
        TxtSodQtyHd.Text = ""
        TxtSodRateHd.Text = ""
        LblSodHd.Text = ""
        LblSodAmtHd.Text = ""
    End Sub
    ''' <summary>
    ''' Opt and Id are untyped and passed straight to GetStockshow with the default branch. Tstock,
    ''' TUstock and Multirate are reset first. Any exception is swallowed, which can leave DgStock
    ''' only partly filled or styled.
    ''' </summary>
    Private Sub Showstock(ByVal Opt, ByVal Id)
        Dim DtStock, DtOutstock As DataTable
        Dim curRate As Double
        Try
            DtStock = New DataTable
            DtOutstock = New DataTable
            DgStock.Refresh()
            DtOutstock = New DataTable
            Tstock = 0
            TUstock = 0
            Multirate = False
            BilldataFn.GetStockshow(TxtPc.Text, Opt, DtStock, Id, m_DefaultBranch)
            ' Every display column holds text, so quantities and rates are stored already
            ' formatted and the date as dd/MM/yyyy.
            DtOutstock.Columns.Add(New DataColumn("ST_BN", GetType(String)))
            DtOutstock.Columns.Add(New DataColumn("ST_EXP", GetType(String)))
            DtOutstock.Columns.Add(New DataColumn("ST_QTY", GetType(String)))
            DtOutstock.Columns.Add(New DataColumn("ST_SRT", GetType(String)))
            DtOutstock.Columns.Add(New DataColumn("ST_MRP", GetType(String)))
            DtOutstock.Columns.Add(New DataColumn("ST_ID", GetType(String)))
            DtOutstock.Columns.Add(New DataColumn("ST_BARCODE", GetType(String)))
            DtOutstock.Columns.Add(New DataColumn("ST_DT", GetType(String)))

            DgStock.DataSource = DtOutstock
            curRate = 0
            ' Each batch rate is compared with the one before it, and a zero previous rate is
            ' replaced without a comparison. Rates 10, 10, 12 set Multirate at the third row; 10,
            ' 10, 10 leave it False.
            For Each Record As DataRow In DtStock.Rows
                If curRate = 0 Then curRate = rnull(Record("ST_SRT"))
                If curRate <> rnull(Record("st_srt")) Then
                    Multirate = True
                End If
                curRate = rnull(Record("ST_SRT"))
                ' TUstock adds up the raw quantities of all batches; LblStock shows the total with
                ' no decimals, and the Tag keeps it unrounded.
                TUstock = TUstock + rnull(Record("ST_QTY"))
                DtOutstock.Rows.Add(RnullS(Record("ST_BN")), RnullS(Record("ST_EXP")), TransformN(rnull(Record("ST_QTY")), 10, 3, True, ""), TransformN(rnull(Record("ST_SRT")), 10, m_IDecpos, True, ""), TransformN(rnull(Record("ST_mrp")), 10, m_IDecpos, True, ""), rnull(Record("ST_ID")), RnullS(Record("ST_BARCODE")), Format(Rnulld(Record("ST_DT")), "dd/MM/yyyy"))
            Next
            LblStock.Text = TransformN(TUstock, 8, 0, True, "")
            LblStock.Tag = TUstock
            With DgStock
                .EnableHeadersVisualStyles = False
                .ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
                .ColumnHeadersDefaultCellStyle.ForeColor = Color.White
                With .Columns
                    .Item("ST_BN").Width = 70
                    .Item("ST_BN").HeaderText = "Batch"
                    .Item("ST_BN").DisplayIndex = 0
                    .Item("ST_BN").ReadOnly = True
                    .Item("ST_EXP").Width = 60
                    .Item("ST_EXP").HeaderText = "Ex.Dt"
                    .Item("ST_EXP").DisplayIndex = 1
                    .Item("ST_EXP").ReadOnly = True
                    ' The expiry, ST_ID, barcode and date columns are hidden in the grid but stay
                    ' in the bound table.
                    .Item("ST_exp").Visible = False
                    .Item("st_qty").Width = 100
                    .Item("st_qty").HeaderText = ".Qty"
                    .Item("st_qty").DisplayIndex = 2
                    .Item("st_qty").ReadOnly = True
                    .Item("st_qty").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("st_qty").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("st_qty").DefaultCellStyle.Format = "N3"
                    .Item("ST_SRT").Width = 100
                    .Item("ST_SRT").HeaderText = "Se.Rate"
                    .Item("ST_SRT").DisplayIndex = 3
                    .Item("ST_SRT").ReadOnly = True
                    .Item("ST_SRT").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("ST_SRT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("ST_SRT").DefaultCellStyle.Format = "N" & Trim(Str(m_IDecpos))
                    .Item("ST_MRP").Width = 100
                    .Item("ST_MRP").HeaderText = "M.R.P"
                    .Item("ST_MRP").DisplayIndex = 4
                    .Item("ST_MRP").ReadOnly = True
                    .Item("ST_MRP").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("ST_MRP").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    .Item("ST_MRP").DefaultCellStyle.Format = "N" & Trim(Str(m_IDecpos))
                    .Item("ST_ID").Width = 100
                    .Item("ST_ID").HeaderText = "Pack"
                    .Item("ST_ID").DisplayIndex = 5
                    .Item("ST_ID").ReadOnly = True
                    .Item("ST_ID").Visible = False
                    .Item("ST_BARCODE").Width = 100
                    .Item("ST_BARCODE").HeaderText = "Batch"
                    .Item("ST_BARCODE").DisplayIndex = 0
                    .Item("ST_BARCODE").Visible = False
                    .Item("ST_DT").HeaderText = "Date"
                    .Item("st_dt").Visible = False

                End With
            End With
            ' Row heights can be set only here, after binding, since DgStock has no rows before
            ' its DataSource is set.
            For Each gr As DataGridViewRow In DgStock.Rows
                gr.Height = 40
            Next
            For Each gr As DataGridViewRow In DgStock.Rows
                gr.Height = 40
            Next

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' No is the default button. Saying No hides AltCash and returns focus to the product entry.
    ''' </summary>
    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        If MsgBox("Do You Want to Exit", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = vbYes Then
            Me.Close()
        Else
            AltCash.Visible = False
            TxtPc.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Fixes the form and panel layout for a 1280-pixel width; as a Function with no return
    ''' statement, it returns Nothing.
    ''' </summary>
    Public Function screen1280()
        Me.Size = New System.Drawing.Size(1280, 900)
        LblHeading.Location = New System.Drawing.Point(100, 70)
        PnlMain.Width = 1280
        PnlSub.Location = New System.Drawing.Point(100, 100)
    End Function
    ''' <summary>
    ''' Makes a new table, so any earlier payment rows are dropped. The column order here sets the
    ''' positional order that AddtoPayGrid's Rows.Add must follow.
    ''' </summary>
    Private Sub ClearPayFlex()
        Paydt = New DataTable
        Paydt.Clear()
        Paydt.Columns.Add(New DataColumn("PAY_COD", GetType(String)))
        Paydt.Columns.Add(New DataColumn("PAY_NM", GetType(String)))
        Paydt.Columns.Add(New DataColumn("PAY_RATE", GetType(String)))
        Paydt.Columns.Add(New DataColumn("PAY_QTY", GetType(String)))
        Paydt.Columns.Add(New DataColumn("PAY_AMT", GetType(String)))
        Paydt.Columns.Add(New DataColumn("PAY_CARDNO", GetType(String)))
        DgvPay.DataSource = Paydt
        DgvPay.EnableHeadersVisualStyles = False
        DgvPay.ColumnHeadersDefaultCellStyle.BackColor = Color.DarkSlateGray
        DgvPay.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With DgvPay.Columns
            .Item("PAY_COD").Width = 70
            .Item("PAY_COD").HeaderText = "Code"
            .Item("PAY_COD").DisplayIndex = 0
            .Item("PAY_cod").ReadOnly = True
            .Item("PAY_NM").Width = 150
            .Item("PAY_NM").HeaderText = "Description"
            .Item("PAY_NM").DisplayIndex = 1
            .Item("PAY_NM").ReadOnly = True
            .Item("PAY_RATE").Width = 75
            .Item("PAY_RATE").HeaderText = "Rate"
            .Item("PAY_RATE").DisplayIndex = 2
            .Item("PAY_RATE").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("PAY_RATE").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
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
            ' The card number is kept in the table for each payment row but not shown in the grid.
            .Item("PAY_CARDNO").Visible = False

        End With


    End Sub
End Class
End Namespace
