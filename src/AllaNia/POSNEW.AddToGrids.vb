' Adds entries to the grids of a point-of-sale form. AddtoGrid reads the product code in TxtPc and
' then does one of two things: in edit mode it updates the quantity of an existing row, and
' otherwise it loads stock rows through BilldataFn.GetWritegrid and appends a row to the DataTable
' bound to DgvItem. The row's rate comes from stock, product, barcode, changed and special rates.
' After a successful add it recalculates totals, writes the pole display and resets the entry
' fields. AddtoGridOLD follows the same path, but it spreads the quantity over several stock rows
' and asks for a rate when none is stored. The remaining methods toggle the editable columns of
' DgvItem and append rows to the grids bound to DgvPay and DgvHd. The methods share form-level
' state such as Dt, Qty, Stid, ProData, Barcodedata, Proediting, Multirate and ChangedRate.
Imports System.Data.SqlClient
Namespace allaNia
Partial Public Class POSNEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Slno is 1-based: in edit mode row Slno-1 of Dt is changed. Qty, Stid, ProData and
    ''' Barcodedata must already be filled for the code in TxtPc before the call.
    ''' </summary>
    Private Sub AddtoGrid(ByVal Slno As Integer)
        Dim Amt As Double
        Dim Dt1 As New DataTable
        Kiti = False
        Dim addres As Double
        ' A blank code adds nothing. Past this check, the test on the next non-blank line is
        ' therefore always true.
        If Len(Trim(TxtPc.Text)) = 0 Then
            Exit Sub
        End If
       
        If Len(Trim(TxtPc.Text)) <> 0 Then
            ' Dt is the table bound to DgvItem, so rows added to Dt appear in the grid.
            Dt = DgvItem.DataSource
            ' Edit mode only rewrites TRD_QTY. AcceptChanges then marks the row unchanged, and no
            ' rate or amount is recomputed here.
            If Proediting = True Then
                Dt.Rows(Slno - 1).Item("TRD_QTY") = Qty
                Dt.AcceptChanges()
            Else
                ' With several rates and no stock row chosen (Stid 0) and no barcode, the stock
                ' frame is shown and the method returns without adding a row.
                If Multirate = True And Stid = 0 And Not Barcodedata.Barcodeexists Then
                    FraStock.BringToFront()
                    FraStock.Visible = True
                    DgStock.Focus()
                    Exit Sub
                End If
                ' Fills Dt1 with the stock rows for this code and Stid, which the loop below
                ' reads.
                BilldataFn.GetWritegrid(TxtPc.Text, Stid, Dt1)
                Slno = Slno - 1
                ' Items with CPm_Inv zero take their rate from a stock row; the block at the
                ' CPm_Inv check further down uses product master values instead.
                If ProData.CPm_Inv = 0 Then
                    ' A barcode with a pack size scales the quantity, e.g. Qty 2 with CB_Pack 6
                    ' becomes 12, and CPM_UN becomes the pack size.
                    If BtnUpdate.Tag = "Y" Then
                        ProData.CPM_SRT = Val(LblColtot.Tag)
                    ElseIf Barcodedata.Barcodeexists And CDbl(Barcodedata.CB_Rate) <> 0 Then
                        ProData.CPM_SRT = CDbl(Barcodedata.CB_Rate)
                        ProData.CPM_UN = Barcodedata.CB_Pack
                        Qty = Barcodedata.CB_Pack * (Qty)
                    End If
                    ' The first row with stock above zero takes the whole quantity, or the first
                    ' row of any kind when Stid is set, and Qty drops to 0, so at most one row is
                    ' added. If no row qualifies, Qty stays nonzero and the product-data block
                    ' below adds the row instead.
                    For Each rw As DataRow In Dt1.Rows
                        If Qty = 0 Then
                            Exit For
                        End If
                        If rnull(rw("ST_QTY")) <= 0 And Stid = 0 Then
                        Else
                            Amt = Qty
                            Qty = 0
                            If Amt = 0 Then
                                GoTo sdf
                            End If
                            ' Later checks override earlier ones: stock rate, then ChangedRate,
                            ' then barcode rate, then special rate. For example, st_srt 50 with
                            ' ChangedRate 45 and no barcode or special rate gives 45.
                            Dim rate As Double = 0
                            If rnull(rw("st_srt")) = 0 Then
                            Else
                                rate = rnull(rw("st_srt"))
                            End If
                            If ChangedRate <> 0 Then
                                rate = ChangedRate
                            End If
                            If Barcodedata.Barcodeexists And CDbl(Barcodedata.CB_Rate) <> 0 Then
                                rate = CDbl(Barcodedata.CB_Rate)
                            End If
                            ' A special rate is per unit. When a barcode rate applies it is
                            ' multiplied by CPM_UN, e.g. 20 × 6 = 120 for the pack.
                            If ProData.CPM_SPLRATE <> 0 Then
                                rate = ProData.CPM_SPLRATE
                                If Barcodedata.Barcodeexists And CDbl(Barcodedata.CB_Rate) <> 0 Then
                                    rate = rate * ProData.CPM_UN
                                End If
                            End If
                            ' The line amount is rate × quantity / CPM_UN, with a CPM_UN of zero
                            ' treated as 1. For example, rate 120, Amt 12 and CPM_UN 6 give 240.
                            ' ST_ID records which stock row was used.
                            Dt.Rows.Add(Dt.Rows.Count, Trim(TxtPc.Text), Trim(Replace(LblPc.Text, "'", "`")), TransformN(Amt, 10, m_IDecpos), TransformN(rate, 10, m_IDecpos), TransformN(rnull(rw("ST_MRP")), 10, m_IDecpos), TransformN(0, 10, m_IDecpos), TransformN(rnull(ProData.Cpm_Tps), 6, 2), TransformN((rate * (Amt)) / IIf(ProData.CPM_UN = 0, 1, ProData.CPM_UN), 10, m_IDecpos), ProData.CPM_UN, rnull(rw("ST_ID")), ProData.CPm_Inv, _
                                      0, 0, ProData.Cpm_Dept, ProData.CPM_INCL)
                            addres = (rate * (Amt)) / IIf(ProData.CPM_UN = 0, 1, ProData.CPM_UN)
                            ' A zero rate still leaves the row in the grid. The edit panel opens
                            ' on that last row (Currow), and the method returns before Calc_Total,
                            ' the pole display and ClearItems run.
                            If rate = 0 Then
                                MsgBox("Rate Zero")
                                PanelEDIT.Visible = True
                                PnlSub.Enabled = False
                                LblEpmnm.Text = LblPc.Text
                                TxtEdQty.Text = Amt
                                TxtEdRate.Text = rate
                                Currow = Dt.Rows.Count - 1
                                If m_Editrights Or Val(TxtEdRate.Text) = 0 Then
                                    TxtEdRate.ReadOnly = False
                                Else
                                    TxtEdRate.ReadOnly = True
                                End If
                                TxtEdRate.Focus()
                                TxtPc.Text = ""

                                Exit Sub
                            End If
                        End If
sdf:
                    Next
                End If
                ' Runs for items with CPm_Inv nonzero, or when the stock loop found no usable row
                ' and left Qty unassigned.
                If ProData.CPm_Inv <> 0 Or Qty <> 0 Then
                    Dim rate As Double = 0
                    If BtnUpdate.Tag = "Y" Then
                        ProData.CPM_SRT = Val(LblColtot.Tag)
                    ElseIf Barcodedata.Barcodeexists And CDbl(Barcodedata.CB_Rate) <> 0 Then
                        ProData.CPM_SRT = CDbl(Barcodedata.CB_Rate)
                        ProData.CPM_UN = Barcodedata.CB_Pack
                        ' Pack scaling is applied only when CPm_Inv is nonzero, because on the
                        ' stock path Qty was already multiplied above.
                        If ProData.CPm_Inv <> 0 Then Qty = Barcodedata.CB_Pack * (Qty)
                    End If
                    If rnull(ProData.CPM_SRT) = 0 Then
                        rate = 0
                    Else
                        rate = rnull(ProData.CPM_SRT)
                    End If
                    If ChangedRate <> 0 Then
                        rate = ChangedRate
                    End If
                    If Barcodedata.Barcodeexists And CDbl(Barcodedata.CB_Rate) <> 0 Then
                        rate = CDbl(Barcodedata.CB_Rate)
                    End If
                    If ProData.CPM_SPLRATE <> 0 Then
                        rate = ProData.CPM_SPLRATE
                        If Barcodedata.Barcodeexists And CDbl(Barcodedata.CB_Rate) <> 0 Then
                            rate = rate * ProData.CPM_UN
                        End If
                    End If
                    ' Same column layout as the stock row, but the stock id is 0, the quantity
                    ' uses m_Iqtypos decimals and the MRP comes from ProData.
                    Dt.Rows.Add(Dt.Rows.Count, Trim(TxtPc.Text), Trim(Replace(LblPc.Text, "'", "`")), TransformN(Qty, 10, m_Iqtypos), TransformN(rate, 10, m_IDecpos), TransformN(rnull(ProData.CPM_MRP), 10, m_IDecpos), TransformN(0, 10, m_IDecpos), TransformN(rnull(ProData.Cpm_Tps), 6, 2), TransformN(((rnull(rate) * Qty) / IIf(ProData.CPM_UN = 0, 1, ProData.CPM_UN)), 10, m_IDecpos), ProData.CPM_UN, 0, ProData.CPm_Inv, _
                                 0, 0, ProData.Cpm_Dept, ProData.CPM_INCL)
                    addres = (rate * Qty) / IIf(ProData.CPM_UN = 0, 1, ProData.CPM_UN)
                    If rate = 0 Then
                        MsgBox("Rate Zero")
                        PanelEDIT.Visible = True
                        PnlSub.Enabled = False
                        LblEpmnm.Text = LblPc.Text
                        TxtEdQty.Text = Qty
                        TxtEdRate.Text = rate
                        Currow = Dt.Rows.Count - 1
                        If m_Editrights Or Val(TxtEdRate.Text) = 0 Then
                            TxtEdRate.ReadOnly = False
                        Else
                            TxtEdRate.ReadOnly = True
                        End If
                        TxtEdRate.Focus()
                        TxtPc.Text = ""

                        Exit Sub
                    End If
                End If
            End If
            DgvItem.Refresh()
        End If
        ' Reached after an edit or a successful add. Multirate is cleared so the next item starts
        ' without the stock-choice step.
        Calc_Total()
        Multirate = False
        ' The name is padded with dots and cut to 11 characters ("Tea" becomes "Tea........"),
        ' then followed by the line amount and the net total. In edit mode addres is never set, so
        ' the amount shown is 0.
        PoleDisplay(Mid(LblPc.Text + StrDup(11, "."), 1, 11) + " " + TransformN(addres, 8, m_IDecpos, True) _
                     + "Total....." + TransformN(Val(Lblnet.Text), 10, m_IDecpos, True), 0)
        Proediting = False
        Editing = True
        TxtPc.Text = ""
        ' Key presses are queued before the grid takes focus. DoEvents lets pending messages run
        ' before ClearItems resets the entry fields.
        SendKeys.Send("{PGDN}")
        SendKeys.Send("{UP}")
        SendKeys.Send("{PGDN}")
        DgvItem.Focus()
        Application.DoEvents()
        ClearItems()
        TxtPc.Focus()
    End Sub
    ''' <summary>
    ''' Same flow as AddtoGrid, with these differences: quantity is split across stock rows, a zero
    ''' stored rate triggers a rate prompt, and barcode rates pass through CShort, which rounds to a
    ''' 16-bit integer. The last column carries ST_NRT or CPM_NRT, and the line is also sent to
    ''' Display when m_Wsport is "F".
    ''' </summary>
    Private Sub AddtoGridOLD(ByVal Slno As Integer)
        Dim Amt As Double
        Dim addres As Double
        Dim Dt1 As New DataTable
        If Len(Trim(TxtPc.Text)) = 0 Then
            Exit Sub
        End If

        If Len(Trim(TxtPc.Text)) <> 0 Then
            Dt = DgvItem.DataSource
            If Proediting = True Then
                Dt.Rows(Slno - 1).Item("TRD_QTY") = Qty
                Dt.AcceptChanges()
            Else
                If Multirate = True And Stid = 0 And Not Barcodedata.Barcodeexists Then
                    FraStock.BringToFront()
                    FraStock.Visible = True
                    DgStock.Focus()
                    Exit Sub
                End If
                BilldataFn.GetWritegrid(TxtPc.Text, Stid, Dt1)
                Slno = Slno - 1
                If ProData.CPm_Inv = 0 Then
                    If BtnUpdate.Tag = "Y" Then
                        ProData.CPM_SRT = Val(LblColtot.Tag)
                    ElseIf Barcodedata.Barcodeexists And CShort(Barcodedata.CB_Rate) <> 0 Then
                        ProData.CPM_SRT = CShort(Barcodedata.CB_Rate)
                        ProData.CPM_UN = Barcodedata.CB_Pack
                    End If
                    For Each rw As DataRow In Dt1.Rows
                        If Qty = 0 Then
                            Exit For
                        End If
                        ' Rows without stock are always skipped here, whatever Stid is.
                        If rnull(rw("ST_QTY")) <= 0 Then
                        Else
                            ' The quantity is spread over stock rows in order. With Qty 10 and
                            ' rows holding 6 and 8, the first row gets 6 and Qty becomes 4, the
                            ' second gets 4, and then the loop exits.
                            If Qty > rnull(rw("ST_Qty")) Then
                                Qty = Qty - rnull(rw("st_Qty"))
                                Amt = rnull(rw("st_Qty"))

                            Else
                                Amt = Qty
                                Qty = 0
                            End If
                            If Amt = 0 Then
                                GoTo sdf
                            End If
                            Dim rate As Double = 0
                            If rnull(rw("st_srt")) = 0 Then
                                ' Asks until a nonzero rate is entered. A cancelled or non-numeric
                                ' entry gives Val 0, so the prompt repeats.
                                Do While True
                                    rate = Val(InputBox("Rate "))
                                    If Not rate = 0 Then
                                        Exit Do
                                    End If
                                Loop
                            Else
                                rate = rnull(rw("st_srt"))
                            End If
                            If ChangedRate <> 0 Then
                                rate = ChangedRate
                            End If
                            If Barcodedata.Barcodeexists And CShort(Barcodedata.CB_Rate) <> 0 Then
                                rate = CShort(Barcodedata.CB_Rate)
                            End If
                            Dt.Rows.Add(Dt.Rows.Count, Trim(TxtPc.Text), Trim(Replace(LblPc.Text, "'", "`")), TransformN(Amt, 10, m_IDecpos, True), TransformN(rate, 10, m_IDecpos, True), TransformN(rnull(rw("ST_MRP")), 10, m_IDecpos, True), TransformN(0, 10, m_IDecpos, True), TransformN(rnull(ProData.Cpm_Tps), 6, 2, True), TransformN((rate * (Amt)), 10, m_IDecpos, True), ProData.CPM_UN, rnull(rw("ST_ID")), ProData.CPm_Inv, _
                                      0, 0, ProData.Cpm_Dept, rnull(rw("ST_NRT")))
                            addres = (rate * (Amt))

sdf:
                        End If
                    Next
                Else
                    Dim rate As Double = 0
                    If BtnUpdate.Tag = "Y" Then
                        ProData.CPM_SRT = Val(LblColtot.Tag)
                    ElseIf Barcodedata.Barcodeexists And CShort(Barcodedata.CB_Rate) <> 0 Then
                        ProData.CPM_SRT = CShort(Barcodedata.CB_Rate)
                        ProData.CPM_UN = Barcodedata.CB_Pack
                        Qty = Barcodedata.CB_Pack * (Qty)
                    End If
                    ' The labels form the same ask-until-nonzero loop: nrt jumps to ok, ok
                    ' prompts, and a nonzero rate jumps to exitLoop.
                    If rnull(ProData.CPM_SRT) = 0 Then
                        GoTo nrt
ok:
                        rate = Val(InputBox("Rate "))
                        If Not rate = 0 Then
                            GoTo exitLoop
                        End If
nrt:
                        GoTo ok
exitLoop:
                    Else
                        rate = rnull(ProData.CPM_SRT)
                    End If
                    If ChangedRate <> 0 Then
                        rate = ChangedRate
                    End If
                    If Barcodedata.Barcodeexists And CShort(Barcodedata.CB_Rate) <> 0 Then
                        rate = CShort(Barcodedata.CB_Rate)
                    End If
                    Dt.Rows.Add(Dt.Rows.Count, Trim(TxtPc.Text), Trim(Replace(LblPc.Text, "'", "`")), TransformN(Qty, 10, m_Iqtypos, True), TransformN(rate, 10, m_IDecpos, True), TransformN(rnull(ProData.CPM_MRP), 10, m_IDecpos), TransformN(0, 10, m_IDecpos, True), TransformN(rnull(ProData.Cpm_Tps), 6, 2, True), TransformN(((rnull(rate) * Qty) / ProData.CPM_UN), 10, m_IDecpos, True), ProData.CPM_UN, 0, ProData.CPm_Inv, _
                                 0, 0, ProData.Cpm_Dept, ProData.CPM_NRT)
                    ' No zero guard on CPM_UN here, unlike AddtoGrid.
                    addres = rate * Qty / ProData.CPM_UN
                End If
                ' Marks the added rows unchanged in the table.
                Dt.AcceptChanges()
            End If
            DgvItem.Refresh()
        End If
        Calc_Total()
        Multirate = False
        If m_Wsport = "F" Then
            ' After a full allocation Qty is 0, so the quantity sent is the last row's Amt; addres
            ' likewise holds only the last row's amount.
            Display.Addtogrid((Dt.Rows.Count), LblPc.Text, "", IIf(Qty = 0, Amt, Qty), (addres), "")
        End If
        PoleDisplay(Mid(LblPc.Text + StrDup(11, "."), 1, 11) + " " + TransformN(addres, 8, m_IDecpos, True) _
                     + "Total....." + TransformN(Val(Lblnet.Text), 10, m_IDecpos, True), 0)
        Proediting = False
        Editing = True
        TxtPc.Text = ""
        SendKeys.Send("{PGDN}")
        SendKeys.Send("{UP}")
        SendKeys.Send("{PGDN}")
        DgvItem.Focus()
        Application.DoEvents()
        ClearItems()
        TxtPc.Focus()
    End Sub
    ''' <summary>
    ''' TRD_QTY becomes editable only when m_Qtyedit is False. Rate and MRP become editable only
    ''' with m_Editrights, and errors such as a missing column are ignored.
    ''' </summary>
    Private Sub Enablefields()
        Try
            With DgvItem.Columns
                If Not m_Qtyedit Then .Item("TRD_QTY").ReadOnly = False
                If m_Editrights Then .Item("TRD_SRT").ReadOnly = False
                If m_Editrights Then .Item("TRD_MRP").ReadOnly = False
            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Makes all three columns read-only and ignores any error.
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
    ''' The amount is rate × quantity, e.g. 25 × 4 = 100, and is written to LblSodamt before the row
    ''' is added. The row also carries ICardno.
    ''' </summary>
    Private Sub AddtoPayGrid()
        If Len(Trim(TxtSod.Text)) = 0 Then
            Exit Sub
        End If
        LblSodamt.Text = Val(TxtSodrate.Text) * Val(TxtSodqty.Text)
        If Len(Trim(TxtSod.Text)) <> 0 Then
            Paydt = DgvPay.DataSource
            ' Apostrophes in the description are stored as backticks, as in the item grid.
            Paydt.Rows.Add(Trim(TxtSod.Text), Trim(Replace(LblSod.Text, "'", "`")), TransformN(Val(TxtSodrate.Text), 10, m_IDecpos, True), TransformN(Val(TxtSodqty.Text), 5, 0, True), TransformN(Val(LblSodamt.Text), 10, m_IDecpos, True), ICardno)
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
    ''' Unlike AddtoPayGrid, the amount is taken from LblSodAmtHd as already shown, not recomputed.
    ''' The last column is empty, and focus is not moved afterwards.
    ''' </summary>
    Private Sub AddtoHDGrid()
        If Len(Trim(TxtSodHd.Text)) = 0 Then
            Exit Sub
        End If
        If Len(Trim(TxtSodHd.Text)) <> 0 Then
            Paydt = DgvHd.DataSource
            ' Paydt is repointed to DgvHd's table, so after this call it no longer refers to the
            ' DgvPay table.
            Paydt.Rows.Add(Trim(TxtSodHd.Text), Trim(Replace(LblSodHd.Text, "'", "`")), TransformN(Val(TxtSodRateHd.Text), 10, m_IDecpos, True), TransformN(Val(TxtSodQtyHd.Text), 5, 0, True), TransformN(Val(LblSodAmtHd.Text), 10, m_IDecpos, True), "")
        End If
        Calc_PayTotalHd()
        TxtSodHd.Text = ""
        TxtSodHd.Text = ""
        TxtSodQtyHd.Text = ""
        TxtSodRateHd.Text = ""
        LblSodHd.Text = ""
        LblSodAmtHd.Text = ""
    End Sub
End Class
End Namespace
