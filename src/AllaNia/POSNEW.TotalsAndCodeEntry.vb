' Works out the totals for a point-of-sale form and turns a typed or scanned product code into a
' bill line. Calc_Total prices each row of DgvItem, stores gross, discount, VAT and cess back in
' the row, and writes the bill labels from the running sums and the shared Ofamt. Calc_PayTotalHd
' does the same for the payment rows of DgvHd and the balance against LblHdAmount.
' TxtPc_Validating decodes the code, sets the shared Qty, ChangedRate and Fbflg, and looks up the
' product. It then either hands off to a search or barcode choice, or goes on to QtyEdit or the
' TxtQty prompt.
Imports System.Data.SqlClient

Namespace allaNia
Partial Public Class POSNEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sums each filled DgvHd row into PayTot and writes the multiplier and line total back into
    ''' the row. Rows coded "C" are capped by LblHdAmount. For example, with an amount of 100, "C"
    ''' rows of 60 and 50 keep the 60 and zero the 50.
    ''' </summary>
    Private Sub Calc_PayTotalHd()
        Dim savenet, calnet, roff, rf As Double
        Dim i As Integer
        savenet = 0
        calnet = 0
        PayTot = 0
        For i = 0 To DgvHd.Rows.Count - 1
            If Len(Trim(RnullS(DgvHd(0, i).Value))) <> 0 Then
                ' The loop runs again after a row is zeroed. With column 2 now 0, calnet is 0 and
                ' savenet is back under the limit, so the second pass exits.
                Do
                    ' A zero or empty multiplier in column 3 counts as 1, and that 1 is written
                    ' back to the cell.
                    rf = IIf(rnull(DgvHd(3, i).Value) = 0, 1, rnull(DgvHd(3, i).Value))
                    calnet = rf * rnull(DgvHd(2, i).Value)
                    PayTot = PayTot + calnet
                    DgvHd(3, i).Value = TransformN(rf, 4, 0, True)
                    DgvHd(4, i).Value = TransformN(calnet, 10, m_IDecpos, True)
                    If UCase(Trim(RnullS(DgvHd(0, i).Value))) = "C" Then savenet = savenet + calnet
                    ' The running "C" total is checked against LblHdAmount, and PayTot from any
                    ' row type is not. Undoing the row keeps savenet at or below the amount.
                    If savenet > Val(LblHdAmount.Text) Then
                        savenet = savenet - calnet
                        PayTot = PayTot - calnet
                        DgvHd(2, i).Value = 0
                        DgvHd(4, i).Value = 0
                        LblBalancetopayHd.Text = TransformN(Val(LblHdAmount.Text) - (PayTot + Val(TxtCashPaidHd.Text)), 12, m_IDecpos, True)
                    Else
                        Exit Do
                    End If
                Loop
                LblBalancetopayHd.Text = TransformN(Val(LblHdAmount.Text) - (PayTot + Val(TxtCashPaidHd.Text)), 12, m_IDecpos, True)
            End If
        Next
        LblColtotHd.Text = TransformN(PayTot + Val(TxtCashPaidHd.Text), 12, m_IDecpos, True)
        ' The collected total counts only PayTot and cash. The balance also takes off the credit
        ' and card amounts.
        LblBalancetopayHd.Text = TransformN(Val(LblHdAmount.Text) - (PayTot + Val(TxtCashPaidHd.Text) + Val(TxtCreditAmtHd.Text) + Val(TxtCardPaidHd.Text)), 12, m_IDecpos, True)
    End Sub

    ''' <summary>
    ''' Prices every DgvItem row that has a code in column 1 and writes the figures back into the
    ''' row. The sums become the label totals. Net is gross minus item discount, minus the shared
    ''' Ofamt, plus VAT, percentage cess and per-quantity cess.
    ''' </summary>
    Private Sub Calc_Total()
        Dim vat, totTax, cess, qcess, qcesstot, cessamt, net, basic, disc, cdisc, sum As Double
        Dim roundoff, tot, ct, gross, Dnet, discrt, sg, vamt As Double
        Dim i As Integer
        disc = 0
        discrt = 0
        sum = 0
        roundoff = 0
        tot = 0
        gross = 0
        ct = 0
        Dnet = 0
        tot = 0
        cdisc = 0
        cessamt = 0
        ' On an "F" workstation port the display window's grid and bottom panel are shown before
        ' totalling.
        If m_Wsport = "F" Then
            Display.DgvDisp.Visible = True
            Display.PanelBot.Visible = True
            Display.PicNext.Visible = False
        End If

        For i = 0 To DgvItem.Rows.Count - 1
            With DgvItem.Rows(i)
                .Height = 40
            End With
            If Len(Trim(RnullS(DgvItem(1, i).Value))) <> 0 Then
                ' A quantity over 550 only gives a warning. The row is still totalled.
                If rnull(DgvItem(3, i).Value) > 550 Then MsgBox("Please check the qty")
                DgvItem(3, i).Value = rnull(DgvItem(3, i).Value)
                DgvItem(4, i).Value = rnull(DgvItem(4, i).Value)
                DgvItem(6, i).Value = rnull(DgvItem(6, i).Value)

                basic = rnull(DgvItem(4, i).Value)
                ' With inclusive pricing, the rate has VAT (column 7) and the column 16 rate taken
                ' out. For example, 118 with 18 and 0 gives 118 / 118 * 100 = 100.
                If m_Incl = 1 Then
                    basic = Math.Round(basic / (100 + rnull(DgvItem(7, i).Value) + rnull(DgvItem(16, i).Value)) * 100, m_IDecpos)
                End If

                ' Column 9 divides quantity times rate; a divisor of 0 is treated as 1. For example,
                ' quantity 2 at a basic rate of 100 with a divisor of 1 gives a gross of 200.
                gross = Math.Round(rnull(DgvItem(3, i).Value) * basic / IIf(rnull(DgvItem(9, i).Value) = 0, 1, rnull(DgvItem(9, i).Value)), m_IDecpos)
                disc = Math.Round(gross * rnull(DgvItem(6, i).Value) / 100, m_IDecpos)
                ' This cess is a fixed amount per unit (TRD_QTY times TRD_CESS2), not a
                ' percentage.
                qcess = Math.Round(rnull(DgvItem.Rows(i).Cells("TRD_QTY").Value) * rnull(DgvItem.Rows(i).Cells("TRD_CESS2").Value), m_IDecpos)
                sg = gross - disc
                cessamt = Math.Round((gross - disc) * rnull(DgvItem.Rows(i).Cells("TRD_CESS").Value) / 100, m_IDecpos)
                vat = Math.Round(sg * rnull(DgvItem(7, i).Value) / 100, m_IDecpos)

                ' Under tax mode 2 the VAT is rounded as two equal halves and added back. With
                ' m_IDecpos 0, a VAT of 13 halves to 6.5, rounds to even 6, and becomes 12.
                If Sysc.Tax = 2 Then
                    vat = Math.Round(vat / 2, m_IDecpos)
                    vat = vat + vat
                End If
                totTax = totTax + vat
                cdisc = cdisc + disc
                discrt = discrt + gross
                cess = cess + cessamt
                qcesstot = qcesstot + qcess
                DgvItem(0, i).Value = i + 1
                DgvItem(8, i).Value = TransformN(gross, 10, m_IDecpos, True)
                DgvItem(12, i).Value = TransformN(disc, 10, m_IDecpos, True)
                DgvItem(13, i).Value = TransformN(vat, 10, m_IDecpos, True)

                DgvItem.Rows(i).Cells("TRD_CESSAMT").Value = cessamt
                DgvItem.Rows(i).Cells("TRD_CESSAMT2").Value = qcess

            End If
        Next
        LblTot.Text = TransformN(discrt, 12, m_IDecpos, True)
        Lbldis.Text = TransformN(cdisc, 12, m_IDecpos, True)
        LblOfferAmt.Text = TransformN(Ofamt, 12, m_IDecpos, True)
        LblTax.Text = TransformN(totTax + cess + qcesstot, 12, m_IDecpos, True)
        ' LblTot holds gross before discount. The net is rounded once here from the same sums that
        ' fill the other labels.
        Lblnet.Text = TransformN(Math.Round(discrt - cdisc - Ofamt + totTax + cess + qcesstot, m_IDecpos), 12, m_IDecpos, True)
        LblDnet.Text = Trim(TransformN(Math.Round(discrt - cdisc - Ofamt + totTax + cess + qcesstot, m_IDecpos), 12, m_IDecpos, True))
        ' With round-off on, the net labels pass 0 to TransformN in place of m_IDecpos.
        If Sysc.Syrouoff <> 0 Then
            Lblnet.Text = TransformN(Math.Round(discrt - cdisc - Ofamt + totTax + cess + qcesstot, m_IDecpos), 12, 0, True)
            LblDnet.Text = Trim(TransformN(Math.Round(discrt - cdisc - Ofamt + totTax + cess + qcesstot, m_IDecpos), 12, 0, True))
        End If
        DgvItem.Tag = ""
    End Sub
    Private Sub DgvItem_EditingControlShowing(sender As Object, e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DgvItem.EditingControlShowing

    End Sub

    Private Sub SkipSlno(sender As Object, e As System.EventArgs)
        ' Moves the current cell to column 7 of the row below the current one.
        DgvItem.CurrentCell = DgvItem.Rows(DgvItem.CurrentRow.Index + 1).Cells(7)
    End Sub
    Private Sub DgvItem_RowsAdded(sender As Object, e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DgvItem.RowsAdded
        Try
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' CmdA.Tag and Tbxt are set so that shared input is aimed at TxtPc. Focus then resets
    ''' whichever mode is open: the copy-bill group, the held-bill frame, or normal item entry.
    ''' </summary>
    Private Sub TxtPc_GotFocus(sender As Object, e As System.EventArgs) Handles TxtPc.GotFocus
        CmdA.Tag = "PC"
        Tbxt = TxtPc
        Disablefields()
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
            ChangedRate = 0
            ' A "Y" tag means focus came back from a search or lookup. The tag is cleared once,
            ' and the items are not cleared.
            If TxtPc.Tag <> "Y" Then ClearItems() Else TxtPc.Tag = ""
            FraStock.Visible = False
        End If

    End Sub
    Private Sub TxtPc_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtPc.KeyDown
        If e.Alt = True AndAlso e.KeyCode = Keys.Y Then
            BtnCopy_Click(Me, e)
        ElseIf e.KeyCode = Keys.F3 Then
            ' F3 opens the product search with the tag set so the coming focus return keeps the
            ' items. Tab then moves focus on and validation runs.
            If True Then
                TxtPc.Tag = "Y"
                m_srchpromasBILL(TxtPc)
                SendKeys.Send("{tab}")
            End If

        ElseIf e.KeyCode = Keys.F8 Then
            ' F8 does the same as F8Pressed. Quantity is shown as column 3 divided by the column 9
            ' divisor. The rate can be edited only with edit rights or when the rate is zero.
            If DgvItem.Rows.Count > 0 Then
                TxtEdQty.Text = rnull(DgvItem(3, DgvItem.CurrentRow.Index).Value) / rnull(DgvItem(9, DgvItem.CurrentRow.Index).Value)
                TxtEdRate.Text = rnull(DgvItem(4, DgvItem.CurrentRow.Index).Value)
                LblEpmnm.Text = RnullS(DgvItem(2, DgvItem.CurrentRow.Index).Value)
                If m_Editrights Or Val(TxtEdRate.Text) = 0 Then TxtEdRate.ReadOnly = False Else TxtEdRate.ReadOnly = True
                Currow = DgvItem.CurrentRow.Index
                PanelEDIT.Visible = True
                PnlSub.Enabled = False
                TxtEdQty.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the current DgvItem row into PanelEDIT and disables PnlSub until the edit panel is
    ''' done. Currow records which row is being edited.
    ''' </summary>
    Private Sub F8Pressed()
        If DgvItem.Rows.Count > 0 Then
            TxtEdQty.Text = rnull(DgvItem(3, DgvItem.CurrentRow.Index).Value) / rnull(DgvItem(9, DgvItem.CurrentRow.Index).Value)
            TxtEdRate.Text = rnull(DgvItem(4, DgvItem.CurrentRow.Index).Value)
            LblEpmnm.Text = RnullS(DgvItem(2, DgvItem.CurrentRow.Index).Value)
            If m_Editrights Or Val(TxtEdRate.Text) = 0 Then TxtEdRate.ReadOnly = False Else TxtEdRate.ReadOnly = True
            Currow = DgvItem.CurrentRow.Index
            PanelEDIT.Visible = True
            PnlSub.Enabled = False
            TxtEdQty.Focus()
        End If
    End Sub
    Private Sub TxtPc_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPc.KeyPress
        ' Apostrophes are not let into the product code.
        If e.KeyChar = "'" Then e.KeyChar = ""

    End Sub
    Private Sub TxtPc_LostFocus(sender As Object, e As System.EventArgs) Handles TxtPc.LostFocus

    End Sub
    Private Sub TxtPc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtPc.Validating


        ' Validation is skipped when focus moves to a button, keypad key or open panel. This lets
        ' those controls be used without a lookup or a cancelled focus change. Mono validates before
        ' the control the mouse chose has the focus, so that control is known as the ActiveControl
        ' being set; the grid, where Tab goes next, is let through only once it holds the focus.
        If PanelEDIT.Visible = True Or ActiveControl Is BtnCashdraw Then Exit Sub
        If ActiveControl Is TxtRc Then Exit Sub
        If ActiveControl Is BtnFav1 Or ActiveControl Is BtnFav2 Or ActiveControl Is Btnfav3 Or ActiveControl Is Btnfav4 Or ActiveControl Is BtnFav5 Or ActiveControl Is BtnRight Then Exit Sub
        If PnlSub2.Visible = True Then Exit Sub

        If ActiveControl Is BtnCashDisc Or ActiveControl Is BtnClose Or ActiveControl Is BtnCheckOffer Or ActiveControl Is TxtMobile Or ActiveControl Is BtnLeft Then Exit Sub
        If KeypadKeyFocused() Then Exit Sub

        Dim cPmProperty, cPmManDt, nQty As String
        Dim dt As New DataTable

        ' No lookup runs while a payment, save, cancel, copy or held-bill control is taking focus,
        ' or while the grid or a cancel or alternate-cash panel is in use.
        If AltCash.Visible = True Or ActiveControl Is BtnHd Or ActiveControl Is TxtSrpaycardno Or ActiveControl Is CmdSrpay Or ActiveControl Is CmdSrpay Or ActiveControl Is TxtCrCode Or ActiveControl Is CmdCust Or ActiveControl Is BtnUpdate Or ActiveControl Is BtnSave Or ActiveControl Is BtnCancel Or ActiveControl Is BtnCopy Or ActiveControl Is DgvItem Or ActiveControl Is BtnPayCash Or ActiveControl Is BtnPayCard Or ActiveControl Is BtnPayOther Or GrpCancel.Visible = True Then Exit Sub


        ' An empty code cancels the focus change, so the cursor stays in TxtPc.
        If Len(Trim(TxtPc.Text)) = 0 Then
            e.Cancel = True
        Else

            ' 13-digit codes starting "13" or "14" carry a quantity in digits 8 to 12, and the
            ' product code is digits 3 to 7. "13" divides by 1000, so "1300123012500" gives code
            ' "00123" and quantity 1.25.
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
                    ' Prefixes "11" and "12" carry a price instead, divided by 100. Digits "01250"
                    ' set ChangedRate to 12.5 with quantity 1.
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
            ' A "#" code looks up an exchange entry by the number after it. That entry gives the
            ' product code and a rate. If the lookup fails or finds nothing, ChangedRate stays 0
            ' and the text is unchanged.
            If Mid(TxtPc.Text, 1, 1) = "#" Then
                Try
                    ChangedRate = 0
                    BilldataFn.Getexchrate(Val(Mid(TxtPc.Text, 2, 10)), dt)
                    If dt.Rows.Count > 0 Then
                        ChangedRate = rnull(dt.Rows(0).Item("EX_RATE"))
                        TxtPc.Text = Trim(RnullS(dt.Rows(0).Item("EX_PMCOD")))
                    End If
                Catch ex As Exception

                End Try
            End If
            ' An alternate barcode is mapped to its product code first. GetBarcode then resolves
            ' the code for this store, branch and Copt.
            BarcodedataFn.GetBarcodeDet(TxtPc.Text, Barcodedata)
            If Barcodedata.Barcodeexists Then TxtPc.Text = Barcodedata.CB_pmcode
            TxtPc.Text = ProDataFn.GetBarcode(Trim(TxtPc.Text), Stid, m_DefaultBranch, Copt)

            ProDataFn.GetProMas(TxtPc.Text, ProData)
            If Not ProData.CPM_EXIST Then
                ' For an unknown code, the tag keeps the bill when focus returns, the search opens
                ' for non-blank text, and the focus change is cancelled.
                TxtPc.Tag = "Y"
                If Not Len(Trim(TxtPc.Text)) = 0 Then
                    m_srchpromasBILL(TxtPc)
                    SendKeys.Send("{tab}")
                End If
                e.Cancel = True
            Else
                ScatterItemdetails()

                ' A product found by its own code (not through a barcode), outside kits and
                ' searches, shows its barcode list if it has one. Validation stops there without
                ' setting Codevalidate.
                If 1 <> 0 And Not Barcodedata.Barcodeexists And Not Kiti And Not Searchshown Then
                    ProDataFn.GetBarcodesall(TxtPc.Text, Bardt)
                    If Bardt.Rows.Count > 0 Then
                        ScatterBarcodes()
                        Exit Sub
                    End If
                End If

                Codevalidate = True
                If ProData.Cpm_qtyprompt = 1 Then
                    TxtQty.Visible = True
                    ' DoEvents lets the quantity box be drawn before validation finishes.
                    Application.DoEvents()
                Else
                    TxtQty.Visible = False
                End If

                If Not TxtQty.Visible Then
                    ' Without a quantity prompt, the line is added at once with the decoded Qty.
                    ' The result of QtyEdit is ignored.
                    If QtyEdit(Stid, Qty, ProData.CPm_Inv, DgvItem.Rows.Count) = False Then
                    End If
                Else
                    TxtQty.Focus()

                End If
            End If

        End If
    End Sub


End Class
End Namespace
