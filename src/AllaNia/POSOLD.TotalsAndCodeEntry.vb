' Handles product entry on a point-of-sale form. A code typed or scanned into TxtPc is decoded
' from quantity- or price-embedded barcodes, '#' exchange entries and alternate barcodes, then
' looked up and added as a line to the grid's bound DataTable. After each line is added, the line
' amounts and bill totals are recalculated. TxtPc_Validating works out the product and Qty, then
' calls QtyEdit or shows a quantity box. AddtoGrid picks a stock row and a rate and adds the line,
' and Calc_Total works out gross, discount, cess and tax for each line and fills the total labels.
' Form fields such as Qty, ChangedRate, ProData, Barcodedata and TxtPc.Tag carry state between
' these steps, and ChangedRate and the items are reset the next time TxtPc gets focus unless
' TxtPc.Tag is "Y".
Imports System.Drawing.Printing
Imports Excel = Microsoft.Office.Interop.Excel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Security.Cryptography
Imports Newtonsoft

Namespace allaNia
Partial Public Class POSOLD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recalculates every grid line and the bill totals from the grid's own cells, so it can be
    ''' called after any add or edit. Rates are treated as tax-inclusive: tax and cess are taken
    ''' back out of the amount left after discount.
    ''' </summary>
    Private Sub Calc_Total()
        Dim total_gross As Double
        Dim Total_tax As Double
        Dim Total_UIO As Double
        Dim total_qty As Double
        Dim Total_Cess As Double
        Dim cessamt As Double
        Dim uioamt As Double
        Dim Totgross As Double
        Dim N_trd_qty As Double
        Dim Nettaxable As Double
        Dim I As Integer
        Dim NetUit As Double
        total_gross = 0
        Total_tax = 0
        Total_UIO = 0
        total_qty = 0
        uioamt = 0
        Totgross = 0
        NetUit = 0
        Total_Cess = 0

        ' When m_Wsport is "F", the grid and bottom panel on the Display form are shown and its
        ' PicNext image is hidden.
        If m_Wsport = "F" Then
            Display.DgvDisp.Visible = True
            Display.PanelBot.Visible = True
            Display.PicNext.Visible = False
        End If
        For i = 0 To DgvItem.Rows.Count - 1
            DgvItem.Rows(i).Height = 40
            ' Rows with a blank code in column 1 are skipped and keep their values; they are not
            ' renumbered and add nothing to the totals.
            If Len(Trim(RnullS(DgvItem.Item(1, i).Value))) <> 0 Then
                ' This is only a warning; a quantity above 550 is still calculated and kept.
                If rnull(DgvItem.Item(3, i).Value) > 550 Then MsgBox("Please check the qty")
                DgvItem.Item(3, i).Value = rnull(DgvItem.Item(3, i).Value)
                DgvItem.Item(4, i).Value = rnull(DgvItem.Item(4, i).Value)
                DgvItem.Item(6, i).Value = rnull(DgvItem.Item(6, i).Value)

                ' Gross is quantity × rate ÷ the column 9 value. For example, qty 2, rate 10 and
                ' column 9 = 1 give 20.
                total_gross = (rnull(DgvItem.Item(3, i).Value) * rnull(DgvItem.Item(4, i).Value)) / rnull(DgvItem.Item(9, i).Value)
                uioamt = total_gross * rnull(DgvItem.Item(6, i).Value) / 100
                N_trd_qty = rnull(DgvItem.Rows(i).Cells("TRD_QTY").Value) * rnull(DgvItem.Rows(i).Cells("TRD_CESS2").Value)
                ' Column 6 is a discount percent. For example, 10% of 20 is 2, and 18 remains
                ' after discount (with no per-quantity cess). With cess 0% and column 7 tax 5%,
                ' Nettaxable = 18 / 105 × 100 ≈ 17.142857.
                Nettaxable = (total_gross - uioamt - N_trd_qty) / (100 + rnull(DgvItem.Rows(i).Cells("TRD_CESS").Value) + rnull(DgvItem.Item(7, i).Value)) * 100
                ' Cess and tax are rounded per line to m_IDecpos places before they are summed. In
                ' the example above, 5% of 17.142857 gives a tax of 0.86 when m_IDecpos is 2.
                cessamt = Math.Round(Nettaxable * rnull(DgvItem.Rows(i).Cells("TRD_CESS").Value) / 100, m_IDecpos)
                NetUit = Math.Round(Nettaxable * rnull(DgvItem.Item(7, i).Value) / 100, m_IDecpos)
                Total_tax += NetUit
                Total_UIO += uioamt
                Totgross += total_gross
                Total_Cess += cessamt
                total_qty += N_trd_qty
                ' Serial numbers are rewritten as 1-based row positions on every pass, so they
                ' stay in order after rows change.
                DgvItem.Item(0, i).Value = (i + 1)
                ' Column 8 is always overwritten here from qty, rate and column 9, whatever amount
                ' AddtoGrid stored when the row was added.
                DgvItem.Item(8, i).Value = TransformN(total_gross, 10, m_IDecpos, True)
                DgvItem.Item(12, i).Value = TransformN(uioamt, 10, m_IDecpos, True)
                DgvItem.Item(13, i).Value = TransformN(NetUit, 10, m_IDecpos, True)
                DgvItem.Rows(i).Cells("TRD_CESSAMT").Value = cessamt
                DgvItem.Rows(i).Cells("TRD_CESSAMT2").Value = (N_trd_qty)
            End If
        Next
        ' LblTot shows gross less all tax-type amounts: rate-based tax, percentage cess and
        ' per-quantity cess. LblTax shows their sum, so the two labels add back to the gross.
        LblTot.Text = TransformN(Totgross - (Total_tax + Total_Cess + total_qty), 12, m_IDecpos, True)
        Lbldis.Text = TransformN(Total_UIO, 12, m_IDecpos, True)
        LblOfferAmt.Text = TransformN(Ofamt, 12, m_IDecpos, True)
        LblTax.Text = TransformN(Total_tax + Total_Cess + total_qty, 12, m_IDecpos, True)
        ' Net is gross minus line discounts minus Ofamt. Ofamt is read from the form field and is
        ' not computed here.
        Lblnet.Text = TransformN(Math.Round(Totgross - Total_UIO - Ofamt, m_IDecpos), 12, m_IDecpos, True)
        LblDnet.Text = "Qr." & Trim(TransformN(Math.Round(Totgross - Total_UIO - Ofamt, m_IDecpos), 12, m_IDecpos, True))
        DgvItem.Tag = ""
    End Sub
    Private Sub DgvItem_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs)
    End Sub

    ''' <summary>
    ''' Moves the current cell to column 7 of the next row.
    ''' </summary>
    Private Sub SkipSlno(sender As Object, e As EventArgs)
        DgvItem.CurrentCell = DgvItem.Rows(DgvItem.CurrentRow.Index + 1).Cells(7)
    End Sub
    Private Sub DgvItem_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs)
        Try
        Catch excep As Exception
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' Runs each time the code box gets focus. It sets TxtPc as the Tbxt target and resets
    ''' whichever mode is active.
    ''' </summary>
    Private Sub TxtPc_GotFocus(sender As System.Object, e As System.EventArgs)
        CmdA.Tag = "PC"
        Tbxt = TxtPc
        Disablefields()
        ' In copy mode, TxtCno is filled with Billdata.Billno, the copy labels are cleared and
        ' BillExists is reset before focus moves to the copy number box.
        If GrpCopy.Visible = True Then
            GrpCopy.Visible = True
            TxtCno.Text = Billdata.Billno
            LblCopyAmt.Text = ""
            LblCopydate.Text = ""
            Billdata.BillExists = False
            TxtCno.Focus()
        ElseIf FraHd.Visible = True Then
            TxtHdBillno.Text = ""
            LblHdAmount.Text = ""
            TxtCashPaidHd.Text = ""
            LblColtotHd.Text = ""
            ClearHDFlex()
            TxtHdBillno.Focus()
        Else
            ' A TxtPc.Tag of "Y" means focus is returning from the product search. In that case
            ' the entered item details are kept and the flag is consumed instead of clearing them.
            ChangedRate = 0
            If TxtPc.Tag <> "Y" Then
                ClearItems()
            Else
                TxtPc.Tag = ""
            End If
            FraStock.Visible = False
        End If
    End Sub
    Private Sub TxtPc_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs)
        ' Alt+Y opens bill copy and skips the remaining key handling.
        If e.Alt = True And e.KeyCode = Keys.Y Then
            BtnCopy_Click(Me, e)
            Exit Sub
        End If
        If e.KeyCode = Keys.F3 Then
            Dim flg As Boolean
            flg = True
            If flg = True Then
                ' Tag "Y" stops the next GotFocus from clearing the item. The Tab that follows
                ' leaves the field, so Validating runs on the code the search returns.
                TxtPc.Tag = "Y"
                Call m_srchpromasBILL(TxtPc)
                System.Windows.Forms.SendKeys.Send("{tab}")
            End If
        ElseIf e.KeyCode = Keys.F8 Then
            ' F8 opens the line editor for the current row. PnlSub is disabled until the edit
            ' panel is closed.
            If DgvItem.Rows.Count > 0 Then
                TxtEdQty.Text = rnull(DgvItem.Item(3, DgvItem.CurrentRow.Index).Value)
                TxtEdRate.Text = rnull(DgvItem.Item(4, DgvItem.CurrentRow.Index).Value)
                LblEpmnm.Text = RnullS(DgvItem.Item(2, DgvItem.CurrentRow.Index).Value)
                ' The rate can be edited only with m_Editrights or when the rate is zero. This
                ' lets a zero-rated line always be priced.
                If m_Editrights = True Or Val(TxtEdRate.Text) = 0 Then
                    TxtEdRate.ReadOnly = False
                Else
                    TxtEdRate.ReadOnly = True
                End If
                ' Currow stores the row being edited, because the grid's current row can move
                ' while the panel is open.
                Currow = DgvItem.CurrentRow.Index
                PanelEDIT.Visible = True
                PnlSub.Enabled = False
                TxtEdQty.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens the same editor as the F8 key, but the quantity shown is column 3 divided by column 9.
    ''' For example, 12 with a column 9 value of 6 shows 2.
    ''' </summary>
    Private Sub F8Pressed()
        If DgvItem.Rows.Count > 0 Then
            TxtEdQty.Text = rnull(DgvItem.Item(3, DgvItem.CurrentRow.Index).Value) / rnull(DgvItem.Item(9, DgvItem.CurrentRow.Index).Value)
            TxtEdRate.Text = rnull(DgvItem.Item(4, DgvItem.CurrentRow.Index).Value)
            LblEpmnm.Text = RnullS(DgvItem.Item(2, DgvItem.CurrentRow.Index).Value)
            If m_Editrights = True Or Val(TxtEdRate.Text) = 0 Then
                TxtEdRate.ReadOnly = False
            Else
                TxtEdRate.ReadOnly = True
            End If
            Currow = DgvItem.CurrentRow.Index
            PanelEDIT.Visible = True
            PnlSub.Enabled = False
            TxtEdQty.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Single quotes are dropped from typed codes. Item names get the same treatment in AddtoGrid,
    ''' where quotes become backticks.
    ''' </summary>
    Private Sub TxtPc_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = "'" Then
            e.KeyChar = ControlChars.NullChar
        End If
    End Sub
    Private Sub TxtPc_LostFocus(sender As System.Object, e As System.EventArgs)
    End Sub


    ''' <summary>
    ''' Resolves the entered code to a product and quantity. Setting e.Cancel keeps focus in TxtPc
    ''' whenever no product is found.
    ''' </summary>
    Private Sub TxtPc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs)
        Dim I As Integer, Dt As DataTable

        ' Validation is skipped while focus moves to the edit panel, keypad, payment, navigation
        ' or other listed controls, so clicking them does not look up the code box.
        If PanelEDIT.Visible Or ActiveControl Is BtnCashdraw Then Exit Sub
        If ActiveControl Is BtnFav1 Or ActiveControl Is BtnFav2 Or ActiveControl Is Btnfav3 Or ActiveControl Is Btnfav4 Or ActiveControl Is BtnFav5 Or ActiveControl Is BtnRight Then Exit Sub
        If PnlSub2.Visible = True Then Exit Sub
        If ActiveControl Is BtnCost Or ActiveControl Is BtnClose Or ActiveControl Is BtnCheckOffer Or ActiveControl Is TxtMobile Then Exit Sub
        If ActiveControl Is BtnLeft Then Exit Sub
        If ActiveControl Is CmdOk Or ActiveControl Is CmdPoint Then Exit Sub
        If ActiveControl Is Cmd0 Or ActiveControl Is Cmd00 Or ActiveControl Is cmd1 Or ActiveControl Is Cmd2 Or ActiveControl Is Cmd3 Then Exit Sub
        If ActiveControl Is cmd4 Or ActiveControl Is Cmd5 Or ActiveControl Is Cmd6 Or ActiveControl Is Cmd7 Then Exit Sub
        If ActiveControl Is cmd8 Or ActiveControl Is cmd9 Or ActiveControl Is CmdClear Then Exit Sub
        Dt = New DataTable
        If AltCash.Visible = True Or ActiveControl Is BtnHd Or ActiveControl Is TxtSrpaycardno Or ActiveControl Is CmdSrpay Then Exit Sub
        If ActiveControl Is CmdSrpay Then Exit Sub
        If ActiveControl Is TxtCrCode Or ActiveControl Is CmdCust Then Exit Sub
        If ActiveControl Is BtnUpdate Or ActiveControl Is BtnSave Or ActiveControl Is BtnCancel Then Exit Sub
        If ActiveControl Is BtnCopy Or ActiveControl Is DgvItem Or ActiveControl Is BtnPayCash Then Exit Sub
        If ActiveControl Is BtnPayCard Or ActiveControl Is BtnPayOther Or GrpCancel.Visible = True Then Exit Sub

        ' An empty code cancels validation, so focus stays in the box.
        If Len(Trim(TxtPc.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        ' In a 13-character code starting with "13" or "14", characters 3–7 are the item code and
        ' characters 8–12 are the quantity; "13" divides that quantity by 1000. For example,
        ' "1312345001500" gives code "12345" and Qty 1.5. The 13th character is ignored.
        If Len(Trim(TxtPc.Text)) = 13 Then
            If Mid(TxtPc.Text, 1, 2) = "13" Or Mid(TxtPc.Text, 1, 2) = "14" Then
                If Mid(TxtPc.Text, 1, 2) = "13" Then
                    Qty = Val(Mid(TxtPc.Text, 8, 5)) / 1000
                Else
                    Qty = Val(Mid(TxtPc.Text, 8, 5))
                End If
                Fbflg = True
                TxtPc.Text = Mid(TxtPc.Text, 3, 5)
            ElseIf Mid(TxtPc.Text, 1, 2) = "11" Or Mid(TxtPc.Text, 1, 2) = "12" Then
                Qty = 1
                ChangedRate = Val(Mid(TxtPc.Text, 8, 5)) / 100
                Fbflg = True
                TxtPc.Text = Mid(TxtPc.Text, 3, 5)
            Else
                Qty = 1
            End If

        Else
            Qty = 1
        End If

        ' A "#" prefix looks up the number after it through Getexchrate. If a row is found,
        ' ChangedRate is taken from EX_RATE and the code from EX_PMCOD.
        If Mid(TxtPc.Text, 1, 1) = "#" Then
            ChangedRate = 0
            BilldataFn.Getexchrate(Val(Mid(TxtPc.Text, 2, 10)), Dt)
            If Dt.Rows.Count > 0 Then
                ChangedRate = rnull(Dt.Rows(0).Item("EX_RATE"))
                TxtPc.Text = Trim(RnullS(Dt.Rows(0).Item("EX_PMCOD")))
            End If
        End If
        ' An alternate barcode is replaced by its product code. Barcodedata stays filled, so
        ' AddtoGrid can later use its rate and pack.
        BarcodedataFn.GetBarcodeDet(TxtPc.Text, Barcodedata)
        If Barcodedata.Barcodeexists Then
            TxtPc.Text = Barcodedata.CB_pmcode
        End If

        ' The code is first mapped through GetBarcode for Stid, the default branch and Copt. Only
        ' then is the product master loaded into ProData.
        TxtPc.Text = ProDataFn.GetBarcode(Trim(TxtPc.Text), Stid, m_DefaultBranch, Copt)
        ProDataFn.GetProMas(TxtPc.Text, ProData)

        ' For an unknown product, the search is opened only when the code is not blank. Either way
        ' validation is cancelled, and Tag "Y" keeps the entry when focus returns.
        If ProData.CPM_EXIST = False Then
            TxtPc.Tag = "Y"
            If Len(Trim(TxtPc.Text)) <> 0 Then
                m_srchpromasBILL(TxtPc)
                System.Windows.Forms.SendKeys.Send("{tab}")
            End If
            e.Cancel = True
            Exit Sub
        End If
        ScatterItemdetails()
        ' A product reached by its plain code that has barcodes on file shows those barcodes for
        ' selection and stops here. Kiti and Searchshown suppress this step.
        If Barcodedata.Barcodeexists = False And Kiti = False And Searchshown = False Then
            ProDataFn.GetBarcodesall(TxtPc.Text, Bardt)
            If Bardt.Rows.Count > 0 Then
                ScatterBarcodes()
                Exit Sub
            End If
        End If
        Codevalidate = True
        ' Products flagged for a quantity prompt get the TxtQty box. Otherwise QtyEdit is called
        ' with the row count, and a False result ends validation.
        If ProData.Cpm_qtyprompt = 1 Then
            TxtQty.Visible = True
            Application.DoEvents()
        Else
            TxtQty.Visible = False
        End If
        If TxtQty.Visible = False Then
            If QtyEdit(Stid, Qty, ProData.CPm_Inv, DgvItem.Rows.Count) = False Then
                Exit Sub
            End If
        Else
            TxtQty.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Adds the product now in TxtPc as a grid line, or updates a line's quantity while Proediting
    ''' is set. It relies on Qty, ProData, Barcodedata, ChangedRate and Stid being set beforehand.
    ''' </summary>
    Private Sub AddtoGrid(ByVal Slno As Integer)
        Dim I As Integer, Qty1 As Double, DtStock As DataTable
        Dim Giftqty As Double, Uitem As Double, dr As DataRow, Temprate As Double

        DtStock = New DataTable
        Kiti = False
        If Len(Trim(TxtPc.Text)) = 0 Then Exit Sub
        If Len(Trim(TxtPc.Text)) <> 0 Then

            ' The grid is bound to Dt, so rows added to or changed in Dt appear in DgvItem.
            Dt = DgvItem.DataSource
            If Proediting = True Then

                ' Slno is 1-based, so row Slno - 1 is changed. AcceptChanges commits the edit to
                ' the table straight away.
                Dt.Rows(Slno - 1)("TRD_QTY") = Qty
                Dt.AcceptChanges()
            Else
                ' For a multi-rate product with no chosen stock id and no barcode, the stock
                ' picker is shown and nothing is added yet.
                If Multirate = True And Stid = 0 And Barcodedata.Barcodeexists = False Then
                    FraStock.BringToFront()
                    FraStock.Visible = True
                    DgStock.Focus()
                    Exit Sub
                Else
                    BilldataFn.GetWritegrid(TxtPc.Text, Stid, DtStock)
                    Slno = Slno - 1
                    ' When CPm_Inv is 0, the sale is booked against stock rows. A barcode that has
                    ' a rate replaces the rate and unit, and multiplies Qty by its pack; for
                    ' example, a pack of 6 and Qty 2 give 12.
                    If ProData.CPm_Inv = 0 Then
                        If BtnUpdate.Tag = "Y" Then
                            ProData.CPM_SRT = Val(LblColtot.Tag)
                        Else
                            If Barcodedata.Barcodeexists = True And (Barcodedata.CB_Rate = 0) = False Then
                                ProData.CPM_SRT = Barcodedata.CB_Rate
                                ProData.CPM_UN = Barcodedata.CB_Pack
                                Qty = Barcodedata.CB_Pack * Qty
                            End If
                        End If

                        For Each dr In DtStock.Rows
                            If Qty = 0 Then Exit For
                            ' Stock rows with zero or negative ST_QTY are passed over.
                            If rnull(dr("ST_QTY")) <= 0 Then
                            Else
                                ' The whole remaining quantity goes to the first row with stock,
                                ' and Qty is set to 0. The quantity is not split across stock
                                ' rows, and the loop ends on the next pass.
                                Qty1 = Qty
                                Qty = 0
                                If Qty1 = 0 Then
                                    Continue For
                                Else
                                    ' Rate order: the stock row's st_srt, then ChangedRate, then
                                    ' the barcode rate, then CPM_SPLRATE. The last one that
                                    ' applies wins.
                                    Temprate = 0
                                    If rnull(dr("st_srt")) = 0 Then
                                    Else
                                        Temprate = rnull(dr("st_srt"))
                                    End If
                                    If ChangedRate <> 0 Then
                                        Temprate = ChangedRate
                                    End If
                                    If Barcodedata.Barcodeexists = True And (Barcodedata.CB_Rate = 0) = False Then
                                        Temprate = Barcodedata.CB_Rate
                                    End If
                                    If ProData.CPM_SPLRATE <> 0 Then
                                        Temprate = ProData.CPM_SPLRATE
                                        ' When a barcode rate applies, the special rate is
                                        ' multiplied by the pack size set from the barcode.
                                        If Barcodedata.Barcodeexists = True And (Barcodedata.CB_Rate = 0) = False Then
                                            Temprate *= ProData.CPM_UN
                                        End If

                                    End If
                                    ' Columns are: serial, code, name with quotes changed to
                                    ' backticks, qty, rate, MRP, discount 0, tax %, amount, unit,
                                    ' stock id, CPm_Inv, two zeros, department and CPM_INCL.
                                    Dt.Rows.Add((Dt.Rows.Count), Trim(TxtPc.Text), Trim(Replace(LblPc.Text, "'", "`")), TransformN((Qty1), 10, m_IDecpos), TransformN(Temprate, 10, m_IDecpos), TransformN(rnull(dr("ST_MRP")), 10, m_IDecpos), TransformN(0, 10, m_IDecpos), TransformN(rnull(ProData.Cpm_Tps), 6, 2), TransformN(Temprate * Qty1, 10, m_IDecpos), ProData.CPM_UN, rnull(dr("ST_ID")), ProData.CPm_Inv, 0, 0, ProData.Cpm_Dept, ProData.CPM_INCL)
                                    ' Uitem is the amount per unit for the pole display. A unit of
                                    ' 0 is treated as 1.
                                    Uitem = (Temprate * Qty1) / IIf(ProData.CPM_UN = 0, 1, ProData.CPM_UN)
                                    ' A zero rate leaves the new row in place and opens the editor
                                    ' on it with the rate box focused. It returns before the
                                    ' totals are recalculated.
                                    If Temprate = 0 Then
                                        MsgBox("Rate Zero")
                                        PanelEDIT.Visible = True
                                        PnlSub.Enabled = False
                                        LblEpmnm.Text = LblPc.Text
                                        TxtEdQty.Text = Qty1
                                        TxtEdRate.Text = Temprate
                                        Currow = Dt.Rows.Count - 1
                                        If m_Editrights = True Or Val(TxtEdRate.Text) = 0 Then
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
                        Next
                    End If
                    ' This path is used when CPm_Inv is not 0, or when no stock row took the
                    ' quantity. The line is then priced from the product master and gets stock id
                    ' 0.
                    If ProData.CPm_Inv <> 0 Or Qty <> 0 Then
                        Temprate = 0
                        If BtnUpdate.Tag = "Y" Then
                            ProData.CPM_SRT = Val(LblColtot.Tag)
                        Else
                            If Barcodedata.Barcodeexists = True And (Barcodedata.CB_Rate = 0) = False Then
                                ProData.CPM_SRT = Barcodedata.CB_Rate
                                ProData.CPM_UN = Barcodedata.CB_Pack
                                ' The pack multiply is applied only when CPm_Inv is not 0. When it
                                ' is 0, Qty was already multiplied above, so repeating it would
                                ' double-count.
                                If ProData.CPm_Inv <> 0 Then Qty = Barcodedata.CB_Pack * Qty
                            End If
                        End If


                        If rnull(ProData.CPM_SRT) = 0 Then
                            Temprate = 0
                        Else
                            Temprate = rnull(ProData.CPM_SRT)
                        End If
                        If ChangedRate <> 0 Then
                            Temprate = ChangedRate
                        End If
                        If Barcodedata.Barcodeexists = True And (Barcodedata.CB_Rate = 0) = False Then
                            Temprate = Barcodedata.CB_Rate
                        End If
                        If ProData.CPM_SPLRATE <> 0 Then
                            Temprate = ProData.CPM_SPLRATE
                            If Barcodedata.Barcodeexists = True And (Barcodedata.CB_Rate = 0) = False Then
                                Temprate *= ProData.CPM_UN
                            End If

                        End If
                        ' The quantity here is formatted with m_Iqtypos, and the amount is divided
                        ' by CPM_UN. The stock-loop row above does neither.
                        Dt.Rows.Add((Dt.Rows.Count), Trim(TxtPc.Text), Trim(Replace(LblPc.Text, "'", "`")), TransformN((Qty), 10, m_Iqtypos), TransformN(Temprate, 10, m_IDecpos), TransformN(rnull(ProData.CPM_MRP), 10, m_IDecpos), TransformN(0, 10, m_IDecpos), TransformN(rnull(ProData.Cpm_Tps), 6, 2), TransformN(rnull(Temprate) * Qty / ProData.CPM_UN, 10, m_IDecpos), ProData.CPM_UN, 0, ProData.CPm_Inv, 0, 0, ProData.Cpm_Dept, ProData.CPM_INCL)
                        Uitem = (Temprate * Qty) / IIf(ProData.CPM_UN = 0, 1, ProData.CPM_UN)
                        If Temprate = 0 Then
                            MsgBox("Rate Zero")
                            PanelEDIT.Visible = True
                            PnlSub.Enabled = False
                            LblEpmnm.Text = LblPc.Text
                            TxtEdQty.Text = Qty
                            TxtEdRate.Text = Temprate
                            Currow = Dt.Rows.Count - 1
                            If m_Editrights = True Or Val(TxtEdRate.Text) = 0 Then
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

            End If
            DgvItem.Refresh()
        End If
        ' Recalculates all lines, which rewrites the amount in column 8 for the new row.
        Calc_Total()
        Multirate = False

        ' The pole display shows the name padded or cut to 11 characters with dots, then the item
        ' amount and the bill net. For example, "MILK" becomes "MILK.......".
        PoleDisplay(Mid(LblPc.Text & Strings.StrDup(11, "."), 1, 11) & " " & TransformN(Uitem, 8, m_IDecpos, True) & "Total....." & TransformN(Val(Lblnet.Text), 10, m_IDecpos, True), 0)
        Proediting = False
        Editing = True
        TxtPc.Text = ""
        ' These keystrokes are queued to the active window, then DgvItem is focused and DoEvents
        ' lets pending messages run.
        System.Windows.Forms.SendKeys.Send("{PGDN}")
        System.Windows.Forms.SendKeys.Send("{UP}")
        System.Windows.Forms.SendKeys.Send("{PGDN}")
        DgvItem.Focus()
        Application.DoEvents()
        ' Item fields are cleared before focus returns to TxtPc for the next code.
        ClearItems()

        TxtPc.Focus()
    End Sub

End Class
End Namespace
