' Handles the point-of-sale form's bill cancellation, duplicate-copy printing, hold and recall,
' on-screen keypad and payment-panel events. A cancel or copy starts when a panel is opened and
' Billdata.BillExists is reset. The bill-number box's Validating handler then loads the bill head
' into the shared Billdata, and only a found bill unlocks cancellation. The cash, card and
' second-cash Print buttons all finish in BtnCashOk_Click, which saves, prints, deletes any hold
' file and resets the panels. Text fields register themselves in Tbxt and cmdA.Tag on focus, so
' that SETKEY knows which box the keypad writes into.
Imports System.ComponentModel
Imports System.IO
Imports System.Xml
Imports CrystalDecisions.CrystalReports.Engine

Namespace allaNia
Partial Public Class POSNEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the cancel panel and clears the user credentials kept in Userdata. BillExists is set
    ''' False so that BtnCancelOk does nothing until TxtLno_Validating finds a bill.
    ''' </summary>
    Private Sub BtnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancel.Click

        GrpCancel.Visible = True
        CmbCtype.SelectedIndex = 0
        CmbCtyp.SelectedIndex = 0
        TxtLno.Text = ""
        LblCancelAmt.Text = ""
        LblCancelBdate.Text = ""
        Billdata.BillExists = False
        txtPassword.Text = ""
        txtUserID.Text = ""
        Userdata.UsrName = ""
        Userdata.UsrPwd = ""

        CmbCtype.Focus()
    End Sub

    Private Sub BtnCancelClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancelClose.Click

        GrpCancel.Visible = False
        TxtPc.Focus()
    End Sub

    Private Sub BtnCancelOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancelOk.Click
        Dim Msg As String
        ' Cancelling goes ahead only after a successful TxtLno lookup in this panel session.
        If Not Billdata.BillExists = True Then Return
        If MsgBox("Do you want to Cancel this bill", MsgBoxStyle.YesNo + _
                  MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question) = vbYes Then
            ' Maps the combo position to a bill type starting at 1, so the second entry (index 1)
            ' gives type 2.
            Billdata.Billtype = CmbCtype.SelectedIndex + 1
            ' The returned message is shown whatever the outcome, so the cashier sees CancelBill's
            ' success or failure text.
            Msg = BilldataFn.CancelBill(Billdata, Trim(txtUserID.Text), m_DefaultBranch)
            MsgBox(Msg)
        End If

        ' The panel closes whether the cashier answered Yes or No.
        GrpCancel.Visible = False
        TxtPc.Focus()
    End Sub

    ''' <summary>
    ''' This is the save path shared by the cash, card and second-cash Print buttons. Any positive
    ''' balance blocks the save, while a zero or negative balance (change due) lets it go ahead. For
    ''' example, a balance of "12.50" gives Val 12.5, so the save stops.
    ''' </summary>
    Private Sub BtnCashOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCashOk.Click
        Dim msg As String = ""
        If Val(LblBalancetopay.Text) > 0 Then
            MsgBox("Payment Not Tallying")
            TxtCashPaid.Focus()

        Else
            ' LblCrcode holds the account name set by TxtCrCode_Validating. Only when it is blank
            ' is the cashier asked for a name, and a blank answer is accepted.
            Cunm = LblCrcode.Text
            If Len(Trim(Cunm)) = 0 Then
                Cunm = InputBox("Customer Name", "", "")
            End If
            TxtPc.Enabled = True
            ' When Setdata returns False, nothing is saved or cleared, and the bill stays on
            ' screen.
            If Setdata() Then
                BilldataFn.UpdateOFFERBill(Billdata, msg)
                AltCash.Visible = False
                ' A blank bill number after UpdateOFFERBill means the save failed, and msg holds the
                ' reason. The cash panel is already hidden by then.
                If Len(LTrim(RTrim(Billdata.Billno))) = 0 Then
                    MsgBox(msg)
                    Return
                End If
                ' A bill recalled from hold has its XML file removed once saved, so that it no
                ' longer shows in the hold list. Any error from Kill is discarded and printing
                ' continues.
                If Not Len(Trim(Hfil)) = 0 Then
                    Try
                        Kill(Application.StartupPath & "\hold\" & Hfil)
                    Catch ex As Exception

                    End Try

                End If
                ' Prints the saved bill as type 1 with the "BILL" label and the Hd header text.
                View_Bill(Billdata.Billno, m_DefaultBranch, 1, "BILL", Hd)
                ClearAll()
                ClearFlex()
                ClearItems()
                ' The next bill starts on the entry panel with the pay buttons, as the pay panels' Exit leaves it.
                FraCashPayment.Visible = False
                FraCardpayment.Visible = False
                PnlSub2.Visible = False
                Panelpaybuttons.Enabled = True
                PnlSub.Visible = True
                TxtPc.Focus()


                ' The pole display gets two 20-character lines: each text is padded with 20 spaces
                ' and then cut to 20. For example, "        NEXT" (12 characters) becomes 12
                ' characters plus 8 spaces.
                PoleDisplay(Mid("        NEXT" & StrDup(20, " "), 1, 20) & Mid("  CUSTOMER PLEASE" & StrDup(20, " "), 1, 20), 0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The copy box is pre-filled with the current Billdata.Billno, so the most recent bill can be
    ''' reprinted at once. BillExists is reset for the new lookup.
    ''' </summary>
    Private Sub BtnCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCopy.Click
        ' The copy panel lies in PnlSub2, shown in place of the entry panel as Home Delivery's is.
        PnlSub.Visible = False
        PnlSub2.Visible = True
        GrpCopy.Visible = True
        TxtCno.Text = Billdata.Billno
        CmbCtyp.SelectedIndex = 0
        CmbCtype.SelectedIndex = 0
        LblCopyAmt.Text = ""
        LblCopydate.Text = ""
        Billdata.BillExists = False
        TxtCno.Focus()
    End Sub

    Private Sub BtnCopyExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCopyExit.Click
        GrpCopy.Visible = False
        PnlSub2.Visible = False
        Panelpaybuttons.Enabled = True
        PnlSub.Visible = True
        TxtPc.Focus()
    End Sub

    ''' <summary>
    ''' Prints whatever number is in TxtCno as a duplicate with a blank header. The bill type is the
    ''' CmbCtyp position plus 1.
    ''' </summary>
    Private Sub BtnCopyOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCopyOk.Click
        GrpCopy.Visible = False
        PnlSub2.Visible = False
        Panelpaybuttons.Enabled = True
        View_Bill(Trim(TxtCno.Text), m_DefaultBranch, Me.CmbCtyp.SelectedIndex + 1, "DUPLICATE BILL COPY", "")
        PnlSub.Visible = True
        TxtPc.Focus()
    End Sub

    Private Sub BtnUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnUpdate.Click
        Dim doc As New XmlDocument()
        ' A hold list is offered only on an empty item grid, so a recalled bill is never loaded
        ' over items already entered.
        If DgvItem.Rows.Count > 0 Then
            MsgBox("Product Exist in Grid")
            Exit Sub
        End If
        ListHold.Visible = True
        Get_hold(ListHold)
        ListHold.Focus()
    End Sub

    Private Sub CmdA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdA.Click
        ' Sends the letter A as a keystroke to whichever control has focus.
        SendKeys.Send("{A}")
    End Sub

    Private Sub CmdClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClear.Click

    End Sub

    Private Sub CmdMinus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdMinus.Click
        QtyMinus()
    End Sub

    Private Sub CmdOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdOk.Click

    End Sub

    Private Sub CmdPlus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdPlus.Click
        QtyPlus()
    End Sub

    Private Sub CmdS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdS.Click

    End Sub

    Private Sub CmdSr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSr.Click
        FraSr.Visible = True
        TxtCrno.Focus()
    End Sub

    Private Sub CmdSrpay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSrpay.Click
        PnlSub.Visible = False
        PnlSub2.Visible = True
        FrSrpay.Visible = True
        TxtSrpaycardno.Focus()
    End Sub

    Private Sub CmdSrpayExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSrpayExit.Click
        FrSrpay.Visible = False
        PnlSub2.Visible = False
        Panelpaybuttons.Enabled = True
        PnlSub.Visible = True
        TxtPc.Focus()
    End Sub

    Private Sub DgStock_DoubleClick(sender As Object, e As EventArgs) Handles DgStock.DoubleClick
        ' Takes the stock id from the ST_ID cell of the selected stock row, hides the stock panel
        ' and adds one line through AddtoGrid.
        Stid = Module1.rnull(DgStock.Rows(DgStock.CurrentRow.Index).Cells("ST_ID").Value)
        FraStock.Visible = False
        AddtoGrid(1)
    End Sub

    Private Sub DgStock_KeyDown(sender As Object, e As KeyEventArgs) Handles DgStock.KeyDown
        If e.KeyCode = Keys.F12 Then
            ' F12 does the same as a double-click but first checks that a row is selected.
            If DgStock.CurrentRow Is Nothing Then Exit Sub
            Stid = Module1.rnull(DgStock.Rows(DgStock.CurrentRow.Index).Cells("ST_ID").Value)
            FraStock.Visible = False
            AddtoGrid(1)
        End If
    End Sub

    Private Sub DgvItem_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvItem.CellContentClick
        Try

            Call Enablefields()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub DgvItem_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DgvItem.CellEndEdit
        Try

            ' Only edits from column index 3 onward change the totals; columns 0 to 2 are ignored.
            If e.ColumnIndex > 2 Then
                Calc_Total()
            End If


        Catch ex As Exception

        End Try
    End Sub

    Private Sub DgvItem_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvItem.LostFocus
    End Sub

    Private Sub DgvPay_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvPay.GotFocus
        ' Clears the "Y" flag in TxtSod.Tag, which TxtSod_LostFocus checks before jumping to the
        ' cash-paid box.
        TxtSod.Tag = ""

    End Sub

    Private Sub DgvPay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvPay.KeyDown
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{Tab}")

    End Sub

    Private Sub Lbldis_TextChanged(sender As Object, e As EventArgs) Handles Lbldis.TextChanged
        ' Net is the total minus the discount, formatted to m_IDecpos decimals. For example, a
        ' total of 100 with a discount of 5 gives 95.
        LblNet.Text = TransformN((Val(LblTot.Text) - Val(LblDis.Text)), 12, m_IDecpos, True, "")
    End Sub

    Private Sub TxtCno_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCno.GotFocus

        ' The field registers itself as the keypad target only when it really holds focus.
        If Not Me.TxtCno.Focused Then Exit Sub
        Tbxt = Me.TxtCno
        cmdA.Tag = "CNO"
    End Sub

    Private Sub TxtCno_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCno.Validating
        ' Leaving for the type combo, the exit button or a keypad key, or with the panel hidden,
        ' skips the lookup. This lets the cashier type through the keypad or back out without
        ' being held in the box.
        If ActiveControl Is Me.CmbCtyp Then Exit Sub
        If Me.ActiveControl?.Name = "BtnCopyExit" Or GrpCopy.Visible = False Then Exit Sub
        If ActiveControl Is Me.CmdOk Or ActiveControl Is Me.CmdPoint Or ActiveControl Is Me.Cmd0 Or ActiveControl Is Me.Cmd00 Or ActiveControl Is Me.cmd1 Or ActiveControl Is Me.Cmd2 Or ActiveControl Is Me.Cmd3 Or ActiveControl Is Me.cmd4 Or ActiveControl Is Me.Cmd5 Or ActiveControl Is Me.Cmd6 Or ActiveControl Is Me.Cmd7 Or ActiveControl Is Me.cmd8 Or ActiveControl Is Me.cmd9 Or ActiveControl Is Me.CmdClear Then Exit Sub
        Billdata.Billno = Trim(Me.TxtCno.Text)
        ' Str puts a leading space before positive numbers, which Trim removes, so index 0 gives
        ' "1".
        Billdata.Billtype = Trim(Str(Me.CmbCtyp.SelectedIndex + 1))
        BilldataFn.GetBillHeadPOS(Billdata)
        If Billdata.BillExists Then
            LblCopyAmt.Text = TransformN(Billdata.Netamt, 12, m_IDecpos, True, "")
            LblCopydate.Text = Format(Billdata.BillDate, "dd/MM/yyyy")
        Else
            ' Keeps focus in the box until a number that matches an existing bill is entered.
            e.Cancel = True
        End If

    End Sub

    Private Sub TxtCrCode_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtCrCode.Validating
        ' Moving to the cancel, copy, recall or pay-exit buttons skips the account check.
        If ActiveControl Is BtnCancel Or ActiveControl Is BtnCopy Or ActiveControl Is BtnUpdate Then Exit Sub
        If ActiveControl?.Name = "BtnPayexit" Then Exit Sub
        CusdataFn.GetAcmas(TxtCrCode.Text, Cusdata, Srv)
        If Cusdata.AcExists = True Then
            ' Only accounts with Actyp "1" and an AcUntyp of CA, BA or SD are accepted. Any other
            ' account, or an unknown code, keeps focus in the box.
            If Cusdata.Actyp <> "1" Then 'Action not allowed for selected account i.e account type must b Sundry debtors
                e.Cancel = True
                Exit Sub
            End If
            If Cusdata.AcUntyp <> "CA" And Cusdata.AcUntyp <> "BA" And Cusdata.AcUntyp <> "SD" Then 'Action not allowed for selected account i.e account type must b Sundry debtors
                e.Cancel = True
                Exit Sub
            End If
            ' The account name shown here is what BtnCashOk_Click later takes as the customer
            ' name.
            LblCrcode.Text = Cusdata.Acnm
            TxtMob.Text = Cusdata.AdPh
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub TxtCrno_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCrno.GotFocus
        If Not Me.TxtCrno.Focused Then Exit Sub
        Tbxt = Me.TxtCrno
        cmdA.Tag = "CRNO"
    End Sub

    Private Sub TxtCrno_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCrno.Validating
        Dim tempst As String
        ' Takes up to 10 characters starting at position 5, so "ABCD1234567890XY" gives
        ' "1234567890".
        tempst = Mid(TxtCrno.Text, 5, 10)
        LblRtn.Text = TransformN(BilldataFn.GET_SALESRETURNFORADJUST(Trim(tempst), m_DefaultBranch, 1), 10, m_IDecpos, True, "")
        ' With m_Counter "NO", cash paid is filled in as the bill amount minus the redeemed,
        ' return and discount-voucher amounts, and focus moves to Print. For example, 500 − (0 +
        ' 120 + 30) = 350.
        If m_Counter = "NO" Then
            TxtCashPaid.Text = Val(LblBillamt.Text) - (Val(Lblredeemed.Text) + Val(LblRtn.Text) + Val(LblDisvouamt.Text))
            Calc_PayTotal()
            BtnCashOk.Focus()
        Else
            Calc_PayTotal()
        End If
    End Sub

    Private Sub TxtLno_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtLno.Validating
        ' Closing the panel, or validating while it is hidden, skips the lookup.
        If Me.ActiveControl?.Name = "BtnCancelClose" Or GrpCancel.Visible = False Then Return
        Try
            Billdata.Billno = Trim(TxtLno.Text)
            Billdata.Billtype = Trim(Str(CmbCtype.SelectedIndex + 1))
            ' Looks up the bill head for this branch. If it is found, the amount and date are
            ' shown and focus may leave. If it is not found, e.Cancel holds focus in the box. An
            ' exception leaves both labels and the focus rule untouched.
            BilldataFn.GetBillHead(Billdata, m_DefaultBranch)
            If Billdata.BillExists Then

                LblCancelAmt.Text = TransformN(Billdata.Netamt, 12, m_IDecpos, True, "")
                LblCancelBdate.Text = Format(Billdata.BillDate, "dd/MM/yyyy")
                Exit Sub
            End If
            e.Cancel = True
        Catch ex As Exception

        End Try

    End Sub

    Private Sub TxtQty_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtQty.Validating
        ' A blank, zero or non-numeric entry gives Val 0 and changes nothing.
        If Val(TxtQty.Text) = 0 Then
            Exit Sub
        End If
        ' Quantities above 100 need confirming. No is the default button, and answering No keeps
        ' focus in the box.
        If Val(TxtQty.Text) > 100 Then
            If MsgBox("Check Qty", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        ' QtyEdit adds the line with the current grid row count as its row argument.
        If QtyEdit(Stid, Val(TxtQty.Text), ProData.CPm_Inv, Me.DgvItem.Rows.Count) = False Then
        Else
        End If
    End Sub

    Private Sub TxtSod_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSod.GotFocus
        Tbxt = Me.TxtSod
        cmdA.Tag = "SOD"
    End Sub

    Private Sub TxtSod_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSod.KeyDown
        If e.KeyCode = Keys.Up Then
            ' Sets the "Y" flag checked by TxtSod_LostFocus before moving to the payment grid.
            TxtSod.Tag = "Y"
            Me.DgvPay.Focus()
        End If
    End Sub

    Private Sub TxtSod_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSod.LostFocus
        ' A blank code with no flag sends the cashier straight to the cash-paid box, which skips
        ' the rest of the payment line.
        If Len(Trim(TxtSod.Text)) = 0 And TxtSod.Tag <> "Y" Then
            Me.TxtCashPaid.Focus()
        End If
    End Sub

    Private Sub TxtSod_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtSod.Validating
        ' Moving to a payment button, the payment grid or the cash box skips the account lookup.
        If ActiveControl Is Me.TxtCashPaid Or ActiveControl Is Me.BtnCash Or ActiveControl Is Me.BtnHome Or ActiveControl Is Me.BtnCard Or ActiveControl Is Me.BtnPinelab Or ActiveControl Is Me.DgvPay Or ActiveControl Is Me.BtnDis Or ActiveControl Is Me.BtnCashOk Or ActiveControl Is Me.BtnRedeem Or ActiveControl Is Me.CmdSr Or ActiveControl Is Me.BtnCashExit Then
            Exit Sub
        End If
        CusdataFn.GetAcmas(Trim(TxtSod.Text), Cusdata, Srv)
        If Not Cusdata.AcExists Then
            ' An unknown code keeps focus and sets the flag. If something was typed, the account
            ' search opens with it, and a Tab moves on afterwards.
            e.Cancel = True
            TxtSod.Tag = "Y"
            If Len(Trim(TxtSod.Text)) <> 0 Then
                m_SrchAcmas(TxtSod, "")
                SendKeys.Send("{tab}")
            End If
        Else
            ' For a known account, the name is shown and the quantity defaults to 1. Code "C"
            ' (either case) also asks for a card number.
            LblSod.Text = Cusdata.Cunm
            ICardno = ""
            If UCase(Trim(TxtSod.Text)) = "C" Then
                ' The prompt repeats until a non-blank card number is entered, because a cancelled
                ' InputBox returns blank. The number is trimmed and cut to 20 characters.
                Do While True
                    ICardno = InputBox("Card No.")
                    If Len(Trim(ICardno)) <> 0 Then Exit Do
                Loop
                ICardno = Trim(Mid(ICardno, 1, 20))
            End If
            TxtSodqty.Text = 1
        End If
    End Sub

    Private Sub TxtSodqty_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSodqty.GotFocus
        Tbxt = Me.TxtSodqty
        cmdA.Tag = "SODQTY"
        ' The quantity box sends focus back to the code box while no code is entered.
        If Len(Trim(TxtSod.Text)) = 0 Then Me.TxtSod.Focus()
    End Sub

    Private Sub TxtSodqty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSodqty.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.DgvPay.Focus()
        End If
    End Sub

    Private Sub TxtSodqty_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtSodqty.Validating
        ' A focused keypad key means the cashier is still typing the quantity through the
        ' on-screen keypad, so the line is added only when focus goes elsewhere.
        If KeypadKeyFocused() Then Exit Sub
        ' Amount is rate times quantity, so 50 × 3 gives 150, before the line goes to
        ' AddtoPayGrid.
        LblSodamt.Text = TransformN(Val(TxtSodrate.Text) * Val(TxtSodqty.Text), 10, m_IDecpos, True, "")
        AddtoPayGrid()
    End Sub

    Private Sub TxtSodrate_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSodrate.GotFocus
        Tbxt = Me.TxtSodrate
        cmdA.Tag = "SODRATE"
        If Len(Trim(TxtSod.Text)) = 0 Then Me.TxtSod.Focus()
    End Sub

    Private Sub TxtSodrate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSodrate.KeyDown
        If e.KeyCode = Keys.Up Then
            TxtSod.Tag = "Y"
            Me.DgvPay.Focus()
        End If
    End Sub

    Private Sub TxtSodrate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtSodrate.Validating
        ' Changing the rate only recalculates the amount; the line is added when the quantity box
        ' is validated.
        LblSodamt.Text = TransformN(Val(TxtSodrate.Text) * Val(TxtSodqty.Text), 10, m_IDecpos, True, "")
    End Sub

    Private Sub TxtSrpaycardno_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSrpaycardno.GotFocus
        Tbxt = Me.TxtSrpaycardno
        cmdA.Tag = "SRPAYCARDNO"
    End Sub

    Private Sub TxtSrpaycardno_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtSrpaycardno.Validating
        Dim tempst As String
        ' Takes the same 10-character slice from position 5 as TxtCrno_Validating.
        tempst = Mid(TxtSrpaycardno.Text, 5, 10)
        TxtSrpaycardno.Tag = TransformN(BilldataFn.GET_SALESRETURNFORADJUST(Trim(tempst), m_DefaultBranch, 1), 10, m_IDecpos, True, "")
        ' A zero return amount closes the return-payment panel and goes back to item entry. A
        ' non-zero amount stays in the card box's Tag, and the panel remains open.
        If Val(TxtSrpaycardno.Tag) = 0 Then
            FrSrpay.Visible = False
            PnlSub2.Visible = False
            Panelpaybuttons.Enabled = True
            PnlSub.Visible = True
            TxtPc.Focus()
            Exit Sub
        Else
        End If
    End Sub

    Private Sub txtPassword_GotFocus(sender As Object, e As EventArgs) Handles txtPassword.GotFocus
        Tbxt = txtPassword
        cmdA.Tag = "PASSWORD"
    End Sub

    Private Sub txtPassword_Validating(sender As Object, e As CancelEventArgs) Handles txtPassword.Validating
        ' A blank password, or one that differs from Userdata.UsrPwd after trimming, keeps focus
        ' in the box.
        If Len(Trim(txtPassword.Text)) = 0 Then
            e.Cancel = True
        Else
            If Trim(txtPassword.Text) <> Userdata.UsrPwd Then
                e.Cancel = True
            Else
            End If
        End If
    End Sub

    Private Sub txtUserID_GotFocus(sender As Object, e As EventArgs) Handles txtUserID.GotFocus
        Tbxt = txtUserID
        cmdA.Tag = "USERID"
        ' The cancel OK button is enabled as soon as the user ID box gets focus.
        BtnCancelOk.Enabled = True
    End Sub

    Private Sub txtUserID_Validating(sender As Object, e As CancelEventArgs) Handles txtUserID.Validating

    End Sub

    ''' <summary>
    ''' Applies one on-screen keypad key to Tbxt, the box that last registered itself on focus. BACK
    ''' drops the last character after trimming, so "123 " becomes "12". ENTER goes to the hold list
    ''' when that list is visible, and otherwise to Tbxt. Any other key is appended.
    ''' </summary>
    Private Sub SETKEY(ByVal S As String)
        If S = "BACK" Then
            If Len(Trim(Tbxt.Text)) <> 0 Then
                Tbxt.Text = Mid(Trim(Tbxt.Text), 1, Len(Trim(Tbxt.Text)) - 1)
            End If
        ElseIf S = "ENTER" Then
            If ListHold.Visible = True Then
                SendKeys.Send("{ENTER}")
            Else
                Tbxt.Focus()
                SendKeys.Send("{ENTER}")
            End If
        Else
            Tbxt.Text = Tbxt.Text & S
        End If
    End Sub

    ''' <summary>
    ''' Stores the id and quantity in the shared Stid and Qty fields that AddtoGrid reads. When Inv
    ''' is 0, the stock panel is shown first. The function always returns True.
    ''' </summary>
    Private Function QtyEdit(ByVal Id As Double, ByVal Iqty As Double, ByVal Inv As Integer, ByVal R As Integer) As Boolean
        Dim DT As New DataTable
        Stid = Id
        QtyEdit = True
        If Inv = 0 Then
            Showstock(1, Id)
        End If
        Qty = Iqty
        AddtoGrid(R)
    End Function

    Private Sub View_srpay(ByVal Billno As String, ByVal Amt As Double, ByVal Crno As String, ByVal Dt As String)

        Dim v As Rpt_Viewer = New Rpt_Viewer
        Dim cryRpt As New ReportDocument
        ' Prints the return-payment slip from srpayment.rpt using four text parameters.
        cryRpt.Load(Application.StartupPath + "\Reports\srpayment.rpt")
        cryRpt.SetParameterValue("No", Trim(Billno))
        cryRpt.SetParameterValue("Amt", Trim(TransformN(Amt, 12, m_IDecpos, True, "")))
        cryRpt.SetParameterValue("Crno", Trim(Crno))
        cryRpt.SetParameterValue("Date", Trim(Dt))
        ' Prints one copy, uncollated, of pages 1 to 999.
        cryRpt.PrintToPrinter(1, False, 1, 999)

    End Sub

    ''' <summary>
    ''' Prints the HDRCT.rpt receipt. The bill rows feed the main report, the payment rows feed its
    ''' first subreport, and Opt fills the copy label.
    ''' </summary>
    Private Sub View_HD(ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal Opt As String)
        Dim frmrep As New Rpt_Viewer
        Dim dt, dt1 As DataTable
        Dim cReportDocument As New ReportDocument
        dt = New DataTable
        dt1 = New DataTable
        dt = BilldataFn.RPT_BILL(Billno, Brcod, Typ)
        dt1 = BilldataFn.RPT_BILLPAY(Billno, Brcod, Typ)

        cReportDocument.Load(Application.StartupPath & "\Reports\HDRCT.rpt")
        cReportDocument.SetDataSource(dt)
        cReportDocument.Subreports(0).SetDataSource(dt1)
        cReportDocument.SetParameterValue("cpy", Trim(Opt))
        cReportDocument.PrintToPrinter(1, False, 1, 999)
    End Sub

    ''' <summary>
    ''' Opens Search_Frm over products joined to their companies, with the chosen value going back
    ''' into Pctrl through RtnControl. search_arr names the six result columns in a seven-slot
    ''' array.
    ''' </summary>
    Sub m_srchpromasBILL(ByVal Pctrl As Control)
        Dim cmd_txt As String
        Dim Search_Head As String
        Dim search_arr(6) As String
        search_arr(0) = "pm_nm"
        search_arr(1) = "cm_nm"
        search_arr(2) = "pm_srt"
        search_arr(3) = "pm_mrp"
        search_arr(4) = "pm_mbcod"
        search_arr(5) = "pm_cod"
        ' In SQL Server, str(x,9,2) turns each price into 9-character text with 2 decimals, and
        ' nolock reads without taking shared locks.
        cmd_txt = "SELECT max(pm_nm) pm_nm ,max(cm_nm) cm_nm,max(str(pm_srt,9,2)) pm_srt,max(str(pm_mrp,9,2)) pm_mrp,max(pm_barcode) pm_mbcod, max(pm_cod) pm_cod FROM promas with (nolock) LEFT JOIN commas ON (PM_CC=CM_COD) "
        Search_Head = "Name                                 " & _
          "|Company                             " & _
          "|Se.Rate   " & _
          "|M.R.P     " & _
          "|M.Barcode       " & _
          "|Code        "

        Dim ObjFr1 As Search_Frm
        ObjFr1 = New Search_Frm
        ObjFr1.RtnControl = Pctrl
        ObjFr1.SearchData(cmd_txt, "pm_nm", "pm_nm", Pctrl.Text, 5, Search_Head, search_arr, "D", "pm_cod", -1)
        ObjFr1.ShowDialog()
    End Sub

    Private Sub View_Bill(ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal Opt As String, ByVal Hd As String)
        ' On Error Resume Next makes any failing step, such as a missing report file or a printer
        ' error, move on silently to the next line.
        On Error Resume Next
        Dim dt, dt1 As DataTable
        Dim cReportDocument As New ReportDocument
        dt = BilldataFn.RPT_BILL(Billno, Brcod, Typ)
        dt1 = BilldataFn.RPT_BILLPAY(Billno, Brcod, Typ)
        ' BILL1.RPT gets the bill rows in the main report and the payment rows in subreport 0. Opt
        ' and Hd fill the copy label and header.
        cReportDocument.Load(Application.StartupPath & "\Reports\BILL1.RPT")
        cReportDocument.SetDataSource(dt)
        cReportDocument.Subreports(0).SetDataSource(dt1)
        cReportDocument.SetParameterValue("cpy", Trim(Opt))
        cReportDocument.SetParameterValue("HD", Trim(Hd))
        ' Sysc.TopMargin sets how many times the bill is printed, with 0 counting as 1.
        For I = 1 To IIf(Sysc.TopMargin = 0, 1, Sysc.TopMargin)
            cReportDocument.PrintToPrinter(1, False, 1, 999)
        Next
    End Sub

    ''' <summary>
    ''' Lists the names of the XML files in the hold folder with the folder prefix removed. With a
    ''' start-up path of "C:\App", the prefix "C:\App\hold\" is 12 characters long, so
    ''' "C:\App\hold\B1.xml" becomes "B1.xml". The folder must already exist, and BtnSave_Click
    ''' creates it.
    ''' </summary>
    Private Sub Get_hold(ByRef Ctl As ListBox)

        Dim a As String()
        a = Directory.GetFiles(Application.StartupPath + "\hold", "*.xml")
        Ctl.Items.Clear()
        For Each s As String In a ' Get files from folder one by one in loop
            If File.Exists(s) Then
                Dim Strt As Integer
                Dim Reclen As Integer
                Reclen = Len(s)
                Strt = Len(Application.StartupPath + "\hold\")
                Ctl.Items.Add(Mid(s, Strt + 1, Reclen - Strt))
            End If
        Next

    End Sub

    Private Sub QtyPlus()
    End Sub

    Private Sub QtyMinus()
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' Holds the bill: the item table goes into an XML file in the hold folder, which
        ' Recallselected reads back, and the screen is cleared for the next bill.
        If DgvItem.Rows.Count = 0 Then Exit Sub
        ' Works on a copy of the grid's DataTable and renames it "Table", so every hold file uses
        ' the same element name whatever the grid's table is called.
        Dim Hdt As DataTable = CType(DgvItem.DataSource, DataTable).Copy()
        Hdt.TableName = "Table"
        ' CreateDirectory does nothing if the folder already exists.
        Directory.CreateDirectory(Application.StartupPath & "\hold")
        ' A bill recalled from the hold list is written back under its own file name.
        If Len(Trim(Hfil)) = 0 Then Hfil = Trim(m_DefaultBranch) & Format(Now, "ddMMyyHHmmss") & ".xml"
        Hdt.WriteXml(Application.StartupPath & "\hold\" & Hfil)
        ClearAll()
        ClearFlex()
        ClearItems()
        TxtPc.Focus()
    End Sub

    Private Sub BtnCardOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCardOk.Click
        ' The card panel's Print records the bill's amount as one card line (code "C", as the held
        ' bill's card), then saves the bill through the same path as the cash panel.
        LblBillamt.Text = LblBillamtCard.Text
        ' Adds to the payment grid's own table a card line with code "C", name "CARD", the bill
        ' amount as rate and amount, quantity 1 and a blank last column.
        Paydt = DgvPay.DataSource
        Paydt.Rows.Add("C", "CARD", TransformN(Val(LblBillamtCard.Text), 10, m_IDecpos, True), TransformN(1, 5, 0, True), TransformN(Val(LblBillamtCard.Text), 10, m_IDecpos, True), "")
        Calc_PayTotal()
        ' Calling BtnCashOk_Click directly means the balance check and the rest of the save path
        ' still apply.
        BtnCashOk_Click(Me, e)
    End Sub

    Private Sub BtnCashOk2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCashOk2.Click
        ' The second cash panel's Print saves the bill through the same path as the cash panel.
        Calc_PayTotal()
        BtnCashOk_Click(Me, e)
    End Sub

    Private Sub DgvPack_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvPack.CellEndEdit

    End Sub

    Private Sub TxtLno_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtLno.GotFocus
        ' Registers the box as the keypad target only when it really holds focus.
        If Not Me.TxtLno.Focused Then Exit Sub
        Tbxt = Me.TxtLno
        cmdA.Tag = "LNO"
    End Sub

    Private Sub TxtQty_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQty.GotFocus
        ' The quantity box registers itself as the keypad target in the same way.
        If Not Me.TxtQty.Focused Then Exit Sub
        Tbxt = Me.TxtQty
        cmdA.Tag = "QTY"
    End Sub

End Class
End Namespace
