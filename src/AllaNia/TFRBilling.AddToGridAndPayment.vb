' Item and payment entry for a billing form. AddtoGrid turns the product code, the shared Qty and
' a rate into rows of the item grid's DataTable, or changes only the quantity of an existing row
' while Proediting is set. Showstock fills the batch picker and sets Multirate, which makes
' AddtoGrid stop until Stid is nonzero. AddtoPayGrid and AddtoHDGrid add rows to two payment grids
' through the shared Paydt field. The print handler opens the cash panel, puts the whole net
' amount into Paydt under the customer code and passes control to BtnCashOk_Click.
Namespace allaNia
Partial Public Class TFRBilling
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Slno is the 1-based grid row; it is used only when Proediting is set. Every path that gets
    ''' past the checks recalculates totals, updates the pole display and resets the entry fields.
    ''' </summary>
    Private Sub AddtoGrid(Slno As Integer)

        Dim dtStock As New DataTable
        Dim Rat As Double
        ' An empty product code leaves the grid, totals and fields untouched, so the test on the
        ' next line always holds.
        If Len(Trim(TxtPc.Text)) = 0 Then Exit Sub
        If Len(Trim(TxtPc.Text)) <> 0 Then
            Dt = DgvItem.DataSource
            ' Editing changes only TRD_QTY of the existing row at 0-based index Slno - 1, then
            ' commits it with AcceptChanges.
            If Proediting = True Then
                Dt.Rows(Slno - 1).Item("TRD_QTY") = Qty
                Dt.AcceptChanges()
            Else
                ' When Showstock found batches with different rates and no batch is chosen, the
                ' batch frame is shown and the method leaves before the reset, so the typed code
                ' stays for the user's choice.
                If Multirate = True And Stid = 0 Then
                    FraStock.Visible = True
                    DgStock.Focus()
                    Exit Sub
                End If
                BilldataFn.GetWritegrid(TxtPc.Text, Stid, dtStock)
                Slno = Slno - 1
                ' When CPm_Inv is zero, the quantity is billed against the stock rows from
                ' GetWritegrid. The first row takes the whole Qty and Qty is set to 0, so the loop
                ' ends at the second row. Example: Qty 5 with two batches gives one line of 5 from
                ' the first batch.
                If ProData.CPm_Inv = 0 Then
                    For Each drStock As DataRow In dtStock.Rows
                        If Qty = 0 Then Exit For
                        Dim QTys As Double = Qty
                        Qty = 0
                        If QTys = 0 Then Continue For
                        Dim srt As Double = 0
                        ' A batch with no sale rate asks for one until a nonzero number is typed.
                        ' Val gives 0 for text or for a cancelled box, so the prompt comes back.
                        If rnull(drStock.Item("st_srt")) = 0 Then
                            Do While srt = 0
                                srt = Val(InputBox("Rate ", "", "", -1, -1))
                                If srt <> 0 Then Exit Do
                            Loop
                        Else
                            srt = rnull(drStock.Item("st_srt"))
                        End If
                        ' A nonzero ChangedRate replaces both the batch rate and the typed rate.
                        If ChangedRate <> 0 Then
                            srt = ChangedRate
                        End If
                        ' The serial number is the row count before the add, so it is 0-based.
                        ' Apostrophes in the name become backticks and "&" in the description
                        ' becomes " AND ". The amount column is rate times quantity, and the
                        ' seventh column is always 0.
                        Dt.Rows.Add(Dt.Rows.Count, Trim(TxtPc.Text), Trim(Replace(lblpc.Text, "'", "`")), TransformN(QTys, 10, m_Iqtypos, True, ""), TransformN(srt, 10, m_IDecpos, True, ""), TransformN(rnull(drStock.Item("ST_MRP")), 10, m_IDecpos, True, ""), TransformN(0, 10, m_IDecpos, True, ""), TransformN(rnull(ProData.Cpm_Tps), 6, 2, True, ""), TransformN(srt * QTys, 10, m_IDecpos, True, ""), ProData.CPM_UN, rnull(drStock.Item("ST_ID")), ProData.CPm_Inv, 0, 0, ProData.Cpm_Dept, rnull(drStock.Item("ST_NRT")), Trim(Replace(TxtDes.Text, "&", " AND ")))
                        ' Rat holds the last line amount for the pole display.
                        Rat = srt * QTys
                    Next
                End If
                ' This path runs for CPm_Inv nonzero. It also runs when CPm_Inv is zero but
                ' GetWritegrid returned no rows, so Qty was never taken. Example: Qty 3 with no
                ' stock rows gives a master-rate line with stock id 0.
                If ProData.CPm_Inv <> 0 Or Qty <> 0 Then
                    ' When the rate box is hidden, the master rate CPM_SRT is used, with the same
                    ' prompt if it is zero. When the box is visible, the typed rate is used and
                    ' ChangedRate is ignored.
                    If TxtRate.Visible = False Then
                        Dim srt As Double = 0
                        If rnull(ProData.CPM_SRT) = 0 Then
                            Do While srt = 0
                                srt = Val(InputBox("Rate ", "", "", -1, -1))
                                If srt <> 0 Then Exit Do
                            Loop
                        Else
                            srt = rnull(ProData.CPM_SRT)
                        End If
                        If ChangedRate <> 0 Then
                            srt = ChangedRate
                        End If
                        Dt.Rows.Add(Dt.Rows.Count, Trim(TxtPc.Text), Trim(Replace(lblpc.Text, "'", "`")), TransformN(Qty, 10, m_Iqtypos, True, ""), TransformN(srt, 10, m_IDecpos, True, ""), TransformN(rnull(ProData.CPM_MRP), 10, m_IDecpos, True, ""), TransformN(0, 10, m_IDecpos, True, ""), TransformN(rnull(ProData.Cpm_Tps), 6, 2, True, ""), TransformN(rnull(srt) * Qty, 10, m_IDecpos, True, ""), ProData.CPM_UN, 0, ProData.CPm_Inv, 0, 0, ProData.Cpm_Dept, ProData.CPM_NRT, Trim(Replace(TxtDes.Text, "&", " AND ")))
                        Rat = srt * Qty
                    Else
                        Dt.Rows.Add(Dt.Rows.Count, Trim(TxtPc.Text), Trim(Replace(lblpc.Text, "'", "`")), TransformN(Qty, 10, m_Iqtypos, True, ""), TransformN(rnull(TxtRate.Text), 10, m_IDecpos, True, ""), TransformN(rnull(ProData.CPM_MRP), 10, m_IDecpos, True, ""), TransformN(0, 10, m_IDecpos, True, ""), TransformN(rnull(ProData.Cpm_Tps), 6, 2, True, ""), TransformN(rnull(TxtRate.Text) * Qty, 10, m_IDecpos, True, ""), ProData.CPM_UN, 0, ProData.CPm_Inv, 0, 0, ProData.Cpm_Dept, ProData.CPM_NRT, Trim(Replace(TxtDes.Text, "&", " AND ")))
                        Rat = rnull(TxtRate.Text) * Qty
                    End If
                End If
            End If
        End If
        ' Totals are recalculated after every path, including a quantity-only edit.
        Calc_Total()
        Multirate = False
        ' The item name is padded with dots and cut to 11 characters. Example: "MILK" becomes
        ' "MILK......." and is followed by the 8-wide line amount, "Total....." and the 10-wide
        ' net.
        PoleDisplay(Mid(lblpc.Text + StrDup(11, "."), 1, 11) + " " + TransformN(Rat, 8, m_IDecpos, True, "") + "Total....." + TransformN(Val(LblNet.Text), 10, m_IDecpos, True, ""), 0)

        ' Proediting is cleared so the next call adds rows again.
        Proediting = False
        Editing = True
        TxtPc.Text = ""
        ' The queued keystrokes are handled when DoEvents pumps messages, and by then DgvItem has
        ' focus. The grid gets page down, up, page down before the fields are cleared.
        SendKeys.Send("{PGDN}")
        SendKeys.Send("{UP}")
        SendKeys.Send("{PGDN}")
        DgvItem.Focus()
        Application.DoEvents()
        ClearItems()
        TxtPc.Focus()
    End Sub
    ''' <summary>
    ''' Quantity can always be edited. Rate and MRP can be edited only when m_Editrights is True.
    ''' </summary>
    Private Sub Enablefields()
        With DgvItem.Columns
            .Item("TRD_QTY").ReadOnly = False
            If m_Editrights = True Then
                .Item("TRD_SRT").ReadOnly = False
            End If
            If m_Editrights = True Then
                .Item("TRD_MRP").ReadOnly = False
            End If
        End With
    End Sub
    ''' <summary>
    ''' Locks all three editable item columns, whatever the rights.
    ''' </summary>
    Private Sub Disablefields()
        With DgvItem.Columns
            .Item("TRD_QTY").ReadOnly = True
            .Item("TRD_SRT").ReadOnly = True
            .Item("TRD_MRP").ReadOnly = True
        End With
    End Sub
    ''' <summary>
    ''' Adds a payment row of code, name, rate, whole-number quantity, amount and ICardno. After the
    ''' add, quantity resets to "1".
    ''' </summary>
    Private Sub AddtoPayGrid()
        If Len(Trim(TxtSod.Text)) = 0 Then Exit Sub
        If Len(Trim(TxtSod.Text)) <> 0 Then
            ' Paydt is shared with AddtoHDGrid and the print handler, so it points at whichever
            ' grid's table was assigned last.
            Paydt = DgvPay.DataSource
            Paydt.Rows.Add(Trim(TxtSod.Text), Trim(Replace(LblSod.Text, "'", "`")), TransformN(Val(TxtSodrate.Text), 10, m_IDecpos, True, ""), TransformN(Val(TxtSodqty.Text), 5, 0, True, ""), TransformN(Val(LblSodamt.Text), 10, m_IDecpos, True, ""), ICardno)
        End If
        Calc_PayTotal()
        TxtSod.Text = ""
        SendKeys.Send("{PGDN}")
        SendKeys.Send("{UP}")
        SendKeys.Send("{PGDN}")
        DgvPay.Focus()
        Application.DoEvents()
        TxtSod.Text = ""
        TxtSodqty.Text = "1"
        TxtSodrate.Text = ""
        LblSod.Text = ""
        LblSodamt.Text = ""
        TxtSod.Focus()
    End Sub
    ''' <summary>
    ''' Same as AddtoPayGrid, for DgvHd. Here the card column is empty, the totals come from
    ''' Calc_PayTotalHd and quantity resets to an empty string.
    ''' </summary>
    Private Sub AddtoHDGrid()
        If Len(Trim(TxtSodHd.Text)) = 0 Then Exit Sub
        If Len(Trim(TxtSodHd.Text)) <> 0 Then
            Paydt = DgvHd.DataSource
            Paydt.Rows.Add(Trim(TxtSodHd.Text), Trim(Replace(LblSodHd.Text, "'", "`")), TransformN(Val(TxtSodRateHd.Text), 10, m_IDecpos, True, ""), TransformN(Val(TxtSodQtyHd.Text), 5, 0, True, ""), TransformN(Val(LblSodamtHd.Text), 10, m_IDecpos, True, ""), "")
        End If
        Calc_PayTotalHd()
        TxtSodHd.Text = ""

        SendKeys.Send("{PGDN}")
        SendKeys.Send("{UP}")
        SendKeys.Send("{PGDN}")
        DgvHd.Focus()
        Application.DoEvents()
        TxtSodHd.Text = ""
        TxtSodQtyHd.Text = ""
        TxtSodRateHd.Text = ""
        LblSodHd.Text = ""
        LblSodamtHd.Text = ""
        TxtSodHd.Focus()
    End Sub

    ''' <summary>
    ''' Opt and Id are passed unchanged to GetStockshow with the branch code. The result is copied
    ''' into a string-column table that is bound to DgStock.
    ''' </summary>
    Private Sub Showstock(ByVal Opt, ByVal Id)
        Dim DtstockAll As New DataTable
        Dim dtStock As New DataTable
        Dim Nrate As Double
        DgStock.Refresh()
        dtStock = New DataTable
        ' The stock totals and Multirate are reset on each call, so they describe only the batches
        ' listed by this call.
        Tstock = 0
        TUstock = 0
        Multirate = False
        BilldataFn.GetStockshow(TxtPc.Text, Opt, DtstockAll, Id, Trim(txtBranch.Text))
        dtStock.Columns.Add(New DataColumn("ST_BN", GetType(String)))
        dtStock.Columns.Add(New DataColumn("ST_EXP", GetType(String)))
        dtStock.Columns.Add(New DataColumn("ST_QTY", GetType(String)))
        dtStock.Columns.Add(New DataColumn("ST_SRT", GetType(String)))
        dtStock.Columns.Add(New DataColumn("ST_MRP", GetType(String)))
        dtStock.Columns.Add(New DataColumn("ST_ID", GetType(String)))
        dtStock.Columns.Add(New DataColumn("ST_BARCODE", GetType(String)))
        dtStock.Columns.Add(New DataColumn("ST_DT", GetType(String)))
        DgStock.DataSource = dtStock
        Nrate = 0
        For Each drStock As DataRow In DtstockAll.Rows
            ' Expiry dates of 1900-01-01 or 1899-12-31 mean no expiry. Other batches are skipped
            ' when their expiry is on or before m_Date. The yyyy-MM-dd strings sort in date order,
            ' so the text comparison works.
            If Format(Rnulld(drStock.Item("ST_EXP")), "yyyy-MM-dd") <> "1900-01-01" And Format(Rnulld(drStock.Item("ST_EXP")), "yyyy-MM-dd") <> "1899-12-31" Then
                If Format(drStock.Item("ST_EXP"), "yyyy-MM-dd") <= Format(m_Date, "yyyy-MM-dd") Then
                    Continue For
                End If
            End If
            ' Each kept batch's rate is compared with the one before it. Rates 10, 10, 12 set
            ' Multirate at the third batch. A zero rate never sets it, because a zero Nrate takes
            ' the current rate first.
            If Nrate = 0 Then Nrate = rnull(drStock.Item("ST_SRT"))
            If Nrate <> rnull(drStock.Item("st_srt")) Then
                Multirate = True
            End If
            Nrate = rnull(drStock.Item("ST_SRT"))
            ' Tstock and TUstock both add up the kept quantities. The label shows the total with
            ' no decimals, while Tag keeps the unrounded sum.
            Tstock = Tstock + rnull(drStock.Item("ST_QTY"))
            TUstock = TUstock + rnull(drStock.Item("ST_QTY"))
            ' Quantity shows three decimals, rates use m_IDecpos and the stock date shows as
            ' dd/MM/yyyy.
            dtStock.Rows.Add(RnullS(drStock.Item("ST_BN")), RnullS(drStock.Item("ST_EXP")), TransformN(rnull(drStock.Item("ST_QTY")), 10, 3, True, ""), TransformN(rnull(drStock.Item("ST_SRT")), 10, m_IDecpos, True, ""), TransformN(rnull(drStock.Item("ST_mrp")), 10, m_IDecpos, True, ""), rnull(drStock.Item("ST_ID")), RnullS(drStock.Item("ST_BARCODE")), Format(Rnulld(drStock.Item("ST_DT")), "dd/MM/yyyy"))
        Next
        LblStock.Text = TransformN(Tstock, 8, 0, True, "")
        LblStock.Tag = TUstock
        DgStock.EnableHeadersVisualStyles = False ' Remove Default color of column header to use defined color
        DgStock.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgStock.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With DgStock.Columns
            .Item("ST_BN").Width = 70
            .Item("ST_BN").HeaderText = "Batch"
            .Item("ST_BN").DisplayIndex = 0
            .Item("ST_BN").ReadOnly = True
            .Item("ST_EXP").Width = 60
            .Item("ST_EXP").HeaderText = "Ex.Dt"
            .Item("ST_EXP").DisplayIndex = 1
            .Item("ST_EXP").ReadOnly = True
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
            .Item("ST_SRT").DefaultCellStyle.Format = "N" + Trim(Str(m_IDecpos))
            .Item("ST_MRP").Width = 100
            .Item("ST_MRP").HeaderText = "M.R.P"
            .Item("ST_MRP").DisplayIndex = 4
            .Item("ST_MRP").ReadOnly = True
            .Item("ST_MRP").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_MRP").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_MRP").DefaultCellStyle.Format = "N" + Trim(Str(m_IDecpos))
            .Item("ST_ID").Width = 100
            .Item("ST_ID").HeaderText = "Pack"
            .Item("ST_ID").DisplayIndex = 5
            .Item("ST_ID").ReadOnly = True
            .Item("ST_ID").Visible = False
            .Item("ST_BARCODE").Width = 70
            .Item("ST_BARCODE").HeaderText = "Batch"
            .Item("ST_BARCODE").DisplayIndex = 0
            .Item("ST_BARCODE").Visible = False
            .Item("ST_DT").HeaderText = "Date"
        End With
    End Sub
    ''' <summary>
    ''' Closes the cash panel, clears its fields and enables again the panels that the print handler
    ''' disabled.
    ''' </summary>
    Private Sub BtnCashExit_Click(sender As Object, e As EventArgs) Handles BtnCashExit.Click
        TxtCashPaid.Text = ""
        Lblredeemed.Text = ""
        LblRtn.Text = ""
        TxtPc.Enabled = True
        AltCash.Visible = False
        AltTop.Enabled = True
        Altbot.Enabled = True
        AltGrid.Enabled = True
        TxtPc.Focus()
    End Sub
    ''' <summary>
    ''' Does nothing for a zero net. Totals are recalculated before the customer check, and a
    ''' missing customer code stops the handler with focus on that code.
    ''' </summary>
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs)
        If Val(LblNet.Text) = 0 Then Exit Sub
        Calc_Total()
        If Len(Trim(TxtCrCode.Text)) = 0 Then
            MsgBox("Customer Code Not Entered")
            TxtCrCode.Focus()
            Exit Sub
        End If
        AltTop.Enabled = False
        AltGrid.Enabled = False
        Altbot.Enabled = False
        AltCash.Visible = True
        ClearPayFlex()
        ' One payment row carries the whole net, with quantity 1, under the customer code.
        Paydt.Rows.Add(Trim(TxtCrCode.Text), "", Val(LblNet.Text), 1, Val(LblNet.Text), "")
        DgvPay.DataSource = Paydt
        LblColtot.Text = ""
        LblBalancetopay.Text = LblNet.Text
        LblBIllamt.Text = LblNet.Text
        ' Setting this field raises TextChanged, which runs Calc_PayTotal. The collected total
        ' ends as the net and the balance ends empty.
        TxtCashPaid.Text = 0
        LblColtot.Text = LblNet.Text
        LblBalancetopay.Text = ""
        BtnCashOk_Click(Me, e)
    End Sub

    ''' <summary>
    ''' The payment totals are recalculated both on each edit and when the field loses focus.
    ''' </summary>
    Private Sub TxtCashPaid_LostFocus(sender As Object, e As EventArgs) Handles TxtCashPaid.LostFocus
        Calc_PayTotal()
    End Sub
    Private Sub TxtCashPaid_TextChanged(sender As Object, e As EventArgs) Handles TxtCashPaid.TextChanged
        Calc_PayTotal()
    End Sub
    Private Sub TxtCashPaid_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtCashPaid.Validating
        If ActiveControl?.Name = "CmbCurrency" Then Exit Sub
    End Sub
    Private Sub TxtCrCode_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCrCode.KeyDown
        ' F3 opens the account search, limited to units CA, BA and SD.
        If e.KeyCode = Keys.F3 Then
            Call m_SrchAcmas(TxtCrCode, "(ac_untyp='CA' or ac_untyp='BA' or ac_untyp='SD')")
        End If
    End Sub
    Private Sub TxtCrCode_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtCrCode.Validating
        ' No check is made when focus is moving to cancel, exit, copy, update or payment exit, so
        ' the user can leave with a bad code.
        If ActiveControl Is BtnCancel Or ActiveControl Is btnexit Or ActiveControl Is BtnCopy Or ActiveControl Is BtnUpdate Then Exit Sub
        If ActiveControl?.Name = "BtnPayexit" Then Exit Sub
        CusdataFn.GetAcmas(TxtCrCode.Text, Cusdata, DbService1)
        ' An existing account must have type "1" and unit CA, BA or SD. Otherwise Cancel keeps
        ' focus here. On success the name and mobile are filled and the first rate type is
        ' selected.
        If Cusdata.AcExists = True Then
            If Cusdata.Actyp <> "1" Then 'Action not allowed for selected account i.e account type must b Sundry debtors
                e.Cancel = True
                Exit Sub
            End If
            If Cusdata.AcUntyp <> "CA" And Cusdata.AcUntyp <> "BA" And Cusdata.AcUntyp <> "SD" Then 'Action not allowed for selected account i.e account type must b Sundry debtors
                e.Cancel = True
                Exit Sub
            End If
            LblCrcode.Text = Cusdata.Acnm
            TxtMob.Text = Cusdata.AdPh
            CmbRtyp.SelectedIndex = 0
        Else
            ' An unknown code is accepted only when the branch's Brcashier is 1.
            If BRdata.Brcashier = 1 Then Exit Sub
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Clears the customer and mobile, hides the payment panel and returns focus to the print
    ''' button.
    ''' </summary>
    Private Sub BtnPayexit_Click(sender As Object, e As EventArgs) Handles BtnPayexit.Click
        TxtCrCode.Text = ""
        TxtMob.Text = ""
        AltPayment.Visible = False
        BtnPrint.Focus()
    End Sub
    Private Sub LblDis_TextChanged(sender As Object, e As EventArgs)
        ' Net is the total less the discount. Example: total 150 less discount 12.5 gives 137.5,
        ' formatted 12 wide.
        LblNet.Text = TransformN((Val(LblTot.Text) - Val(LblDis.Text)), 12, m_IDecpos, True, "")
    End Sub
    Private Sub TxtCoCashPer_TextChanged(sender As Object, e As EventArgs)
        ' The part-payment amount is the net times the percentage, rounded to m_IDecpos. Example:
        ' net 200 at 15 gives 30.
        TxtCashPartpay.Text = TransformN(Math.Round((Val(LblNet.Text) * Val(TxtCoCashPer.Text) / 100), m_IDecpos), 12, m_IDecpos, True, "")
    End Sub
    Private Sub btnexit_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Hides the payment panel and returns focus to the print button.
    ''' </summary>
    Private Sub BtnPaymentOk_Click(sender As Object, e As EventArgs) Handles BtnPaymentOk.Click


        Dim ls_err = ""
        AltPayment.Visible = False
        BtnPrint.Focus()
    End Sub

End Class
End Namespace
