' Runs the on-screen keypad and the payment screens of a point-of-sale form: cash, card, credit,
' redemption and discount vouchers, and home-delivery settlement. It also recalls held bills from
' XML files. Each entry box's GotFocus handler stores that box in the shared Tbxt field, and most
' also set CmdA.Tag to a label, while every keypad button passes one key string to SETKEY. A
' payment starts in BtnPayCard_Click or BtnPayOther_Click, which reset the payment labels and then
' either call BtnCashOk_Click directly when m_Counter is "NO" or swap PnlSub for PnlSub2 and a
' payment frame. The close and exit handlers shown put PnlSub back, re-enable Panelpaybuttons and
' return focus to TxtPc; amounts move between controls as text read with Val and formatted with
' TransformN.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Editors
Imports System.IO
Imports System.Drawing.Printing
Imports System.Xml
Imports System.Windows.Forms.DataVisualization.Charting

Namespace allaNia
Partial Public Class POSOLD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tbxt and CmdA.Tag are form-wide state that records which entry box was focused last; each
    ''' GotFocus handler below overwrites them.
    ''' </summary>
    Private Sub TxtCashPaidHd_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Tbxt = TxtCashPaidHd
        CmdA.Tag = "CASHHD"

    End Sub

    ''' <summary>
    ''' Recalculating on both LostFocus and TextChanged keeps the HD totals current while typing and
    ''' again when the box is left.
    ''' </summary>
    Private Sub TxtCashPaidHd_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Calc_PayTotalHd()
    End Sub
    Private Sub TxtCashPaidHd_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Calc_PayTotalHd()
    End Sub
    Private Sub TxtCashPaidHd_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs)
        If Me.ActiveControl?.Name = "CmbCurrency" Then Exit Sub
    End Sub

    ''' <summary>
    ''' Settles a home-delivery bill. It rebuilds the HD grid from the card and credit amounts,
    ''' writes the grid's table as XML into Billdata.Paydet and sends Billdata to
    ''' BilldataFn.UpdateHD. Only the exact reply "OK" counts as success; any other reply is shown
    ''' to the user and the form is not cleared.
    ''' </summary>
    Private Sub CmdPrintHd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim dtbl As New DataTable
        Dim XMLString As New StringWriter
        Dim sdata As String = ""
        ' Val turns empty text into 0 and keeps negative values, so only a positive balance
        ' blocks. For example, "12.50" stops the save, while "" or "-5.00" (overpaid) lets it
        ' continue.
        If Val(LblBalancetopayHd.Text) > 0 Then
            MsgBox("Payment Not Tallying", MsgBoxStyle.OkOnly)
            TxtCashPaidHd.Focus()
            Exit Sub
        End If
        ' The HD frame closes before the save, so it is already hidden when UpdateHD reports an
        ' error.
        FraHd.Visible = False
        PnlSub2.Visible = False
        Panelpaybuttons.Enabled = True
        PnlSub.Visible = True
        TxtPc.Enabled = True

        ' ClearHDFlex runs first so the grid holds only the rows added here. A card row gets code
        ' "C" and quantity 1, and the card box is blanked after its amount is copied so the amount
        ' is not carried into the next entry.
        ClearHDFlex()
        If Val(TxtCardPaidHd.Text) <> 0 Then
            TxtSodHd.Text = "C"
            LblSodHd.Text = "CARD"
            TxtSodRateHd.Text = TxtCardPaidHd.Text
            TxtSodQtyHd.Text = "1"
            TxtCardPaidHd.Text = ""
            AddtoHDGrid()
        End If
        ' A credit row takes the credit account's code and name as its code and label, with the
        ' credit amount as its rate.
        If Val(TxtCreditAmtHd.Text) <> 0 Then
            TxtSodHd.Text = TxtCreditCodeHd.Text
            LblSodHd.Text = LblCreditcodeHd.Text
            TxtSodRateHd.Text = TxtCreditAmtHd.Text
            TxtSodQtyHd.Text = "1"
            TxtCreditAmtHd.Text = ""
            AddtoHDGrid()
        End If
        ' DgvHd.DataSource is cast to a DataTable and named "Table" before WriteXml. A table
        ' outside a DataSet is written as DocumentElement/Table elements, which is the same shape
        ' Recallselected reads from held-bill files.
        dtbl = DgvHd.DataSource
        dtbl.TableName = "Table"

        dtbl.WriteXml(XMLString)
        Billdata.Paydet = XMLString.ToString
        ' These values are read after the grid is rebuilt, and the bill number is trimmed before
        ' it is sent.
        Billdata.Balancetopay = Val(LblBalancetopayHd.Text)
        Billdata.CashPaid = Val(TxtCashPaidHd.Text)
        Billdata.Netamt = Val(LblHdAmount.Text)
        Billdata.Billno = Trim(TxtHdBillno.Text)
        sdata = BilldataFn.UpdateHD(Billdata)
        Panelpaybuttons.Enabled = True
        If sdata <> "OK" Then
            MsgBox(sdata, MsgBoxStyle.OkOnly)
            TxtPc.Focus()
            Exit Sub

        End If
        ' LTrim removes the leading space that Str puts before non-negative numbers. After the
        ' receipt view, the three Clear calls reset the form for the next sale.
        View_HD(LTrim(Str(Billdata.Billno)), m_DefaultBranch, 1, "HOME DELIVERY PAYMENT")
        ClearAll()
        ClearFlex()
        ClearItems()
        TxtPc.Focus()
        ' The pole display receives two 20-character halves. Each text is padded with 20 spaces
        ' and then cut to 20 by Mid: "        NEXT" is 12 characters plus 8 spaces, and "
        ' CUSTOMER PLEASE" is 17 characters plus 3 spaces, giving 40 characters in total.
        PoleDisplay(Mid("        NEXT" & StrDup(20, " "), 1, 20) & Mid("  CUSTOMER PLEASE" & StrDup(20, " "), 1, 20), 0)
    End Sub

    ''' <summary>
    ''' Leaves home-delivery settlement without saving; whatever was typed in the HD boxes stays
    ''' there.
    ''' </summary>
    Private Sub CmdCloseHd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FraHd.Visible = False
        PnlSub2.Visible = False
        Panelpaybuttons.Enabled = True
        PnlSub.Visible = True
        TxtPc.Enabled = True
        TxtPc.Focus()
    End Sub
    Private Sub BtnRedeem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        FraRedeem.Visible = True
        TxtRedeem.Focus()
    End Sub
    Private Sub TxtRedeem_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Tbxt = TxtRedeem
        CmdA.Tag = "REDEEM"
    End Sub
    ''' <summary>
    ''' Only characters 5 to 14 of the entered code are used. For example, "ABCD1234567890XY" gives
    ''' "1234567890", and text shorter than 5 characters gives an empty code. The third argument is
    ''' 1 here and 2 in the discount-voucher handler.
    ''' </summary>
    Private Sub TxtRedeem_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim sRedeem As String
        sRedeem = Mid(TxtRedeem.Text, 5, 10)

        Lblredeemed.Text = TransformN(BilldataFn.GET_REDEEMEDFORADJUST(Trim(sRedeem), m_DefaultBranch, 1), 10, m_IDecpos, True)
        ' DoEvents lets the redeemed label repaint before the totals are recomputed.
        Application.DoEvents()
        ' When m_Counter is "NO", cash is filled with bill − (redeemed + return + voucher) and
        ' focus moves to BtnCashOk. For example, 500 − (50 + 0 + 20) gives 430. Otherwise the
        ' cashier types the cash amount.
        If m_Counter = "NO" Then
            TxtCashPaid.Text = Val(LblBillamt.Text) - (Val(Lblredeemed.Text) + Val(LblRtn.Text) + Val(LblDisvouamt.Text))
            Calc_PayTotal()
            BtnCashOk.Focus()
        Else
            Calc_PayTotal()
            TxtCashPaid.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Costs the bill after the user answers Yes (No is the default button). Every item row with a
    ''' nonzero TRD_NRT has TRD_SRT overwritten with that value, formatted; rows whose TRD_NRT is 0
    ''' keep their price. Calc_Total then refreshes the totals.
    ''' </summary>
    Private Sub BtnCost_Click(sender As Object, e As EventArgs) Handles BtnCost.Click
        Dim row As DataGridViewRow
        If MsgBox("Cost Bill", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) <> vbYes Then
            Exit Sub
        End If
        For Each row In DgvItem.Rows
            If rnull(row.Cells("TRD_NRT").Value) <> 0 Then
                row.Cells("TRD_SRT").Value = TransformN(rnull(row.Cells("TRD_NRT").Value), 10, m_IDecpos, True)
            End If
        Next
        Calc_Total()
    End Sub
    ''' <summary>
    ''' When this handler is attached, handling the event stops DataGridView from showing its
    ''' default data-error dialog.
    ''' </summary>
    Private Sub DgvItem_DataError(sender As System.Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs)
        Try
            'DO NOTHING
        Catch ex As System.Exception
        End Try
    End Sub

    Private Sub TxtMob_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Tbxt = TxtMob
        CmdA.Tag = "MOB"
    End Sub
    ''' <summary>
    ''' Copies the number into TxtMobile on leaving; TxtMobile_Validating copies it back the other
    ''' way, so the two boxes stay equal.
    ''' </summary>
    Private Sub TxtMob_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        TxtMobile.Text = TxtMob.Text
    End Sub
    ''' <summary>
    ''' Looks the number up as a mobile number through GetAcmasMOBILE. The name is shown only when
    ''' AcExists is set, and validation is never cancelled.
    ''' </summary>
    Private Sub TxtMob_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs)

        CusdataFn.GetAcmasMOBILE(TxtMob.Text, Cusdata, Srv)

        If Cusdata.AcExists Then
            LblCrcode.Text = Cusdata.Acnm
            TxtCuname.Text = Cusdata.Acnm
        End If
    End Sub
    Private Sub TxtDisvouno_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Tbxt = TxtDisvouno
        CmdA.Tag = "DISVOUNO"
    End Sub
    ''' <summary>
    ''' Follows the same scheme as TxtRedeem_Validating, using characters 5 to 14 and mode 2, and
    ''' fills LblDisvouamt instead of Lblredeemed.
    ''' </summary>
    Private Sub TxtDisvouno_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim sRedeem As String
        sRedeem = Mid(TxtDisvouno.Text, 5, 10)
        LblDisvouamt.Text = TransformN(BilldataFn.GET_REDEEMEDFORADJUST(Trim(sRedeem), m_DefaultBranch, 2), 10, m_IDecpos, True)
        Application.DoEvents()
        If m_Counter = "NO" Then
            TxtCashPaid.Text = Val(LblBillamt.Text) - (Val(Lblredeemed.Text) + Val(LblRtn.Text) + Val(LblDisvouamt.Text))
            Calc_PayTotal()
            BtnCashOk.Focus()
        Else
            Calc_PayTotal()
            TxtCashPaid.Focus()
        End If

    End Sub
    Private Sub BtnDis_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        FraDisc.Visible = True
        TxtDisvouno.Focus()
    End Sub

    ''' <summary>
    ''' Each letter, digit, ".", "*" and "00" button makes one SETKEY call with its own string.
    ''' </summary>
    Private Sub CmdB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SETKEY("B")
    End Sub
    Private Sub CmdC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdC.Click
        SETKEY("C")
    End Sub
    Private Sub CmdD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdD.Click
        SETKEY("D")
    End Sub
    Private Sub CmdE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdE.Click
        SETKEY("E")
    End Sub

    Private Sub CmdF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SETKEY("F")
    End Sub

    Private Sub CmdG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SETKEY("G")
    End Sub

    Private Sub CmdH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdH.Click
        SETKEY("H")
    End Sub

    Private Sub CmdI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdI.Click
        SETKEY("I")
    End Sub
    Private Sub CmdJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdJ.Click
        SETKEY("J")
    End Sub

    Private Sub CmdK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SETKEY("K")
    End Sub

    Private Sub CmdL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SETKEY("L")
    End Sub

    Private Sub cmdM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SETKEY("M")
    End Sub

    Private Sub CmdN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SETKEY("N")
    End Sub

    Private Sub CmdO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SETKEY("O")
    End Sub

    Private Sub CmdP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SETKEY("P")
    End Sub
    Private Sub Cmdpoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdPoint.Click
        SETKEY(".")
    End Sub
    Private Sub CmdQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SETKEY("Q")
    End Sub

    Private Sub CmdR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SETKEY("R")
    End Sub

    Private Sub CmdStar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SETKEY("*")
    End Sub

    Private Sub CmdT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SETKEY("T")
    End Sub

    Private Sub CmdU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SETKEY("U")
    End Sub

    Private Sub CmdV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SETKEY("V")
    End Sub

    Private Sub CmdW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SETKEY("W")
    End Sub
    Private Sub CmdX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SETKEY("X")
    End Sub
    Private Sub CmdY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SETKEY("Y")
    End Sub
    Private Sub CmdZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SETKEY("Z")
    End Sub
    Private Sub Cmd0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd0.Click
        SETKEY("0")
    End Sub

    Private Sub Cmd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd1.Click
        SETKEY("1")
    End Sub

    Private Sub Cmd2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd2.Click
        SETKEY("2")
    End Sub

    Private Sub Cmd3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd3.Click
        SETKEY("3")
    End Sub

    Private Sub Cmd4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd4.Click
        SETKEY("4")
    End Sub

    Private Sub Cmd5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd5.Click
        SETKEY("5")
    End Sub

    Private Sub Cmd6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd6.Click
        SETKEY("6")
    End Sub
    Private Sub Cmd7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd7.Click
        SETKEY("7")
    End Sub
    Private Sub Cmd8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd8.Click
        SETKEY("8")
    End Sub
    Private Sub Cmd9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd9.Click
        SETKEY("9")
    End Sub

    ''' <summary>
    ''' Does nothing when the balance is zero or empty. Otherwise it adds a payment row with code
    ''' "H", quantity 1 and the whole remaining balance as its rate, and LblHome keeps that amount.
    ''' </summary>
    Private Sub BtnHome_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Val(LblBalancetopay.Text) = 0 Then
            Exit Sub
        End If
        TxtSod.Text = "H"
        LblSod.Text = "HOME DELIVERY"
        TxtSodrate.Text = LblBalancetopay.Text
        TxtSodqty.Text = "1"
        LblHome.Text = LblBalancetopay.Text
        AddtoPayGrid()
    End Sub
    Private Sub BtnCash_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        TxtCashPaid.Focus()
    End Sub
    ''' <summary>
    ''' Presets a card payment of the whole balance with code "C". No row is added here; the amount
    ''' only goes into TxtCardpay, which is then focused for editing.
    ''' </summary>
    Private Sub BtnCard_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        TxtSod.Text = "C"
        LblSod.Text = "CARD"
        TxtSodrate.Text = LblBalancetopay.Text
        TxtSodqty.Text = "1"
        TxtCardpay.Text = LblBalancetopay.Text
        TxtCardpay.Focus()
    End Sub
    Private Sub CmdB_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Discards the alternative payment by clearing the credit code and mobile boxes before the
    ''' panels are restored.
    ''' </summary>
    Private Sub BtnPayexit_Click_1(sender As Object, e As EventArgs) Handles BtnPayexit.Click
        TxtCrCode.Text = ""
        TxtMob.Text = ""
        AltPayment.Visible = False
        PnlSub2.Visible = False
        Panelpaybuttons.Enabled = True
        PnlSub.Visible = True
        TxtPc.Focus()
    End Sub
    ''' <summary>
    ''' Closes the alternative-payment panel the same way as the exit button, except that TxtCrCode
    ''' and TxtMob keep their contents.
    ''' </summary>
    Private Sub BtnPaymentOk_Click_1(sender As Object, e As EventArgs) Handles BtnPaymentOk.Click
        Dim sMobile As String = ""
        AltPayment.Visible = False
        PnlSub2.Visible = False
        Panelpaybuttons.Enabled = True
        PnlSub.Visible = True
        TxtPc.Focus()
    End Sub

    Private Sub Cmd00_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd00.Click
        SETKEY("00")
    End Sub
    ''' <summary>
    ''' Updates the customer display only when m_Wsport is "F". Balance is net − collected, so net
    ''' 250 with 200 collected shows 50; the offer shown is the offer amount plus the discount.
    ''' </summary>
    Private Sub LblBalancetopay_TextChanged(sender As Object, e As EventArgs)

        If m_Wsport = "F" Then
            Display.LblNet.Text = Lblnet.Text
            Display.LblBalance.Text = TransformN(Val(Lblnet.Text) - Val(LblColtot.Text), 10, m_IDecpos, True)
            Display.Lblpaid.Text = TransformN(Val(LblColtot.Text), 10, m_IDecpos, True)
            Display.LblOffer.Text = TransformN(Val(LblOfferAmt.Text) + Val(Lbldis.Text), 10, m_IDecpos, True)
            Display.Show()
        End If
    End Sub
    Private Sub TxtMobile_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMobile.GotFocus
        Tbxt = TxtMobile
    End Sub
    Private Sub TxtCuname_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Tbxt = TxtCuname
    End Sub
    Private Sub CmdCust_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCust.Click

    End Sub
    ''' <summary>
    ''' Looks up the text through GetAcmas and checks Cuexists, a different flag from the AcExists
    ''' used by the mobile lookup. TxtMob always receives the text, whether or not the lookup finds
    ''' a customer.
    ''' </summary>
    Private Sub TxtMobile_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtMobile.Validating

        CusdataFn.GetAcmas(TxtMobile.Text, Cusdata, Srv)

        If Cusdata.Cuexists Then
            TxtCuname.Text = Cusdata.Acnm
            TxtCrCode.Text = Cusdata.Accod
            LblCrcode.Text = Cusdata.Acnm
        End If
        TxtMob.Text = TxtMobile.Text
    End Sub
    ''' <summary>
    ''' Recomputes offers and totals, then always pushes net, balance, paid and offer to Display,
    ''' without the m_Wsport check used in LblBalancetopay_TextChanged. BtnCheckOffer_Click_1 also
    ''' handles this click and has an empty body.
    ''' </summary>
    Private Sub BtnCheckOffer_Click(sender As Object, e As EventArgs) Handles BtnCheckOffer.Click
        CheckOffer()
        Calc_Total()
        Display.LblNet.Text = Lblnet.Text
        Display.LblBalance.Text = TransformN(Val(Lblnet.Text) - Val(LblColtot.Text), 10, m_IDecpos, True)
        Display.Lblpaid.Text = TransformN(Val(LblColtot.Text), 10, m_IDecpos, True)
        Display.LblOffer.Text = TransformN(Val(LblOfferAmt.Text) + Val(Lbldis.Text), 10, m_IDecpos, True)
        TxtPc.Focus()
    End Sub
    Private Sub txtName_GotFocus1(sender As Object, e As EventArgs)
        Tbxt = txtName
        CmdA.Tag = "NAME"
    End Sub
    ''' <summary>
    ''' A blank or all-space name cancels validation, so focus stays in the box; any other name
    ''' enables btnCapture.
    ''' </summary>
    Private Sub txtName_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs)
        If Len(Trim(txtName.Text)) = 0 Then e.Cancel = True : Exit Sub
        btnCapture.Enabled = True

    End Sub
    Private Sub BtnCheckOffer_Click_1(sender As Object, e As EventArgs) Handles BtnCheckOffer.Click

    End Sub

    Private Sub AltCash_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    ''' <summary>
    ''' The Focused check skips the handler when GotFocus fires without the box actually holding
    ''' focus.
    ''' </summary>
    Private Sub TxtCashPaid2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        If TxtCashPaid2.Focused = False Then Exit Sub
        Tbxt = TxtCashPaid2
        CmdA.Tag = "CASH2"
    End Sub

    ''' <summary>
    ''' Balance2 is bill2 − cash2, formatted to width 12. For example, 300 − 350 shows −50, and a
    ''' blank cash box counts as 0.
    ''' </summary>
    Private Sub TxtCashPaid2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

        LblBalancetopay2.Text = TransformN(Val(LblBillamt2.Text) - Val(TxtCashPaid2.Text), 12, m_IDecpos, True)
    End Sub
    Private Sub TxtCashPaid2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        LblBalancetopay2.Text = TransformN(Val(LblBillamt2.Text) - Val(TxtCashPaid2.Text), 12, m_IDecpos, True)
    End Sub
    Private Sub BtnCardExit_Click(sender As Object, e As EventArgs)
        FraCardpayment.Visible = False
        PnlSub2.Visible = False
        Panelpaybuttons.Enabled = True
        PnlSub.Visible = True
        TxtPc.Focus()
    End Sub
    ''' <summary>
    ''' A click or the Enter key recalls the selected held bill; Escape hides the list without
    ''' recalling anything.
    ''' </summary>
    Private Sub ListHold_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListHold.Click

        Recallselected()
    End Sub
    Private Sub ListHold_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListHold.KeyDown
        If e.KeyCode = Keys.Escape Then
            ListHold.Visible = False
            TxtPc.Focus()
            Exit Sub
        ElseIf e.KeyCode = Keys.Enter Then
            Application.DoEvents()
            Recallselected()
        End If
    End Sub

    ''' <summary>
    ''' Recalls a held bill. The file name is taken from ListHold.Text and the file is loaded from
    ''' the hold folder under the startup path. Each Table element is re-added as an item through
    ''' QtyEdit, and Searchshown is True while the rows load.
    ''' </summary>
    Private Sub Recallselected()

        Dim doc As New XmlDocument
        Dim xnList As XmlNodeList
        Dim xn As XmlNode
        Dim sItem As Boolean
        Searchshown = True
        Hfil = ListHold.Text
        ListHold.Visible = False

        Try
            If Len(Trim(Hfil)) = 0 Then
                Exit Sub
            End If
            doc.Load(Application.StartupPath & "\hold\" & Hfil)

            xnList = doc.DocumentElement.SelectNodes("/DocumentElement/Table")
            ' For each row, TxtPc, LblPc, Qty, Stid and ChangedRate are set as shared form state
            ' before QtyEdit is called. Rows whose product code is not found by GetProMas are
            ' skipped without a message. The unit is taken from the file rather than from the
            ' product master.
            For Each xn In xnList

                TxtPc.Text = Trim(RnullS(xn.SelectSingleNode("TRD_PC").InnerText))
                LblPc.Text = Trim(RnullS(xn.SelectSingleNode("PM_NM").InnerText))
                Qty = rnull(xn.SelectSingleNode("TRD_QTY").InnerText)
                Stid = rnull(xn.SelectSingleNode("TRD_STID").InnerText)
                ChangedRate = rnull(xn.SelectSingleNode("TRD_SRT").InnerText)
                ProDataFn.GetProMas(TxtPc.Text, ProData)
                If ProData.CPM_EXIST = True Then
                    Barcodedata.Barcodeexists = False
                    ProData.CPM_UN = rnull(xn.SelectSingleNode("TRD_UN").InnerText)
                    sItem = QtyEdit(Stid, Qty, ProData.CPm_Inv, DgvItem.Rows.Count)
                End If

            Next
        Catch ex As Exception
            ' A missing element makes SelectSingleNode return Nothing, so reading InnerText
            ' throws. Rows added before the failure stay in the grid, and this message is shown.
            MsgBox("Held bill not fully recalled, check items: " & ex.Message, MsgBoxStyle.OkOnly)
        End Try
        Searchshown = False
        TxtPc.Focus()
    End Sub
    ''' <summary>
    ''' Starts a card payment and ignores a zero net. Offers and totals are recomputed first so
    ''' Lblnet is current, and Panelpaybuttons stays disabled until an exit handler turns it back
    ''' on. TxtCashPaid2 is set to a single space, which Val reads as 0.
    ''' </summary>
    Private Sub BtnPayCard_Click(sender As System.Object, e As System.EventArgs) Handles BtnPayCard.Click
        If Val(Lblnet.Text) = 0 Then
            Exit Sub
        End If
        Panelpaybuttons.Enabled = False
        CheckOffer()
        Calc_Total()
        BtnPinelab.Visible = True
        PayTot = 0
        ClearPayFlex()
        LblColtot.Text = ""
        LblBalancetopay.Text = ""
        LblBillamt.Text = ""
        TxtCashPaid2.Text = " "
        TxtCashPaid.Text = ""
        LblBalancetopay2.Text = ""
        LblBillamt2.Text = ""
        TxtCreditAmt.Text = ""
        TxtCreditCode.Text = ""
        LblCreditcode.Text = ""
        LblBillamtCard.Text = Lblnet.Text
        ' When m_Counter is "NO", the whole net is treated as collected and BtnCashOk_Click is
        ' called directly, with no payment screen.
        If m_Counter = "NO" Then
            TxtCashPaid.Text = Lblnet.Text
            LblColtot.Text = Lblnet.Text
            LblBalancetopay.Text = ""
            Me.BtnCashOk_Click(Me, e)
        Else
            PnlSub.Visible = False
            PnlSub2.Visible = True
            FraCardpayment.Visible = True
            BtnCardOk.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Works like BtnPayCard_Click but hides BtnPinelab, starts the balance at the full net, clears
    ''' the return, card and home-delivery amounts, and opens AltCash instead of the card frame.
    ''' </summary>
    Private Sub BtnPayOther_Click(sender As System.Object, e As System.EventArgs) Handles BtnPayOther.Click
        If Val(Lblnet.Text) = 0 Then
            Exit Sub
        End If
        Panelpaybuttons.Enabled = False
        CheckOffer()
        Calc_Total()
        BtnPinelab.Visible = False
        PayTot = 0
        ClearPayFlex()
        LblColtot.Text = ""
        LblRtn.Text = ""
        TxtCrno.Text = ""
        TxtCardpay.Text = ""
        LblBalancetopay.Text = Lblnet.Text
        LblBillamt.Text = ""
        TxtCashPaid2.Text = " "
        TxtCashPaid.Text = ""
        TxtCreditAmt.Text = ""
        TxtCreditCode.Text = ""
        LblCreditcode.Text = ""
        LblBalancetopay2.Text = ""
        LblHome.Text = ""
        LblBillamt2.Text = ""
        LblBillamt.Text = Lblnet.Text
        If m_Counter = "NO" Then
            TxtCashPaid.Text = Lblnet.Text
            LblColtot.Text = Lblnet.Text
            LblBalancetopay.Text = ""
            Me.BtnCashOk_Click(Me, e)
        Else
            PnlSub.Visible = False
            PnlSub2.Visible = True
            AltCash.Visible = True
            TxtCashPaid.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Cancels cash entry by clearing every amount typed or looked up in this panel: cash,
    ''' redeemed, voucher and return.
    ''' </summary>
    Private Sub BtnCashExit_Click(sender As Object, e As EventArgs)
        TxtCashPaid.Text = ""
        TxtCashPaid2.Text = ""
        Lblredeemed.Text = ""
        LblDisvouamt.Text = ""
        LblRtn.Text = ""
        TxtPc.Enabled = True
        GrpCredit.Visible = False
        AltCash.Visible = False
        PnlSub2.Visible = False
        Panelpaybuttons.Enabled = True
        PnlSub.Visible = True
        TxtPc.Focus()
    End Sub
    Private Sub TxtCashPaid_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Calc_PayTotal()
    End Sub

    ''' <summary>
    ''' Each real focus refills the card box with the current balance, replacing any amount typed
    ''' earlier.
    ''' </summary>
    Private Sub TxtCardpay_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        If TxtCardpay.Focused = False Then Exit Sub
        TxtCardpay.Text = LblBalancetopay.Text
        Tbxt = TxtCardpay
        CmdA.Tag = "CARD"
    End Sub

    Private Sub TxtCardpay_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Calc_PayTotal()
    End Sub

    Private Sub DgvPack_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvPack.KeyDown
        If e.KeyCode = Keys.Enter Then
            TxtPc.Text = RnullS(DgvPack.Rows(DgvPack.CurrentRow.Index).Cells("barcode").Value)
            DgvPack.Visible = False
            Kiti = True
            txtUserID.Tag = "Y"
            TxtPc.Focus()
            SendKeys.Send("{Tab}")
        ElseIf e.KeyCode = Keys.Escape Then
            DgvPack.Visible = False
            Kiti = True
            txtUserID.Tag = "Y"
            TxtPc.Focus()
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub BtnCussrch_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        TxtCreditCode.Text = ""
        m_SrchAcmas(TxtCreditCode, "")
        TxtCreditCode.Focus()
    End Sub

    Private Sub TxtCreditCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Tbxt = TxtCreditCode
        CmdA.Tag = "CREDITCODE"
    End Sub
    ''' <summary>
    ''' Validation is skipped when focus is moving to the search or exit button, so the user can
    ''' leave the box. The text is tried first as a mobile number, and on a match it is replaced by
    ''' the account code. Otherwise it is tried as an account code. If neither lookup finds a match,
    ''' validation is cancelled.
    ''' </summary>
    Private Sub TxtCreditCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If ActiveControl Is BtnCussrch Or ActiveControl Is BtnCreditExit Then Exit Sub
        CusdataFn.GetAcmasMOBILE(TxtCreditCode.Text, Cusdata, Srv)
        If Cusdata.AcExists = True Then
            TxtCreditCode.Text = Cusdata.Accod
            LblCreditcode.Text = Cusdata.Acnm
        Else
            CusdataFn.GetAcmas(Trim(TxtCreditCode.Text), Cusdata, Srv)
            If Cusdata.AcExists = True Then
                LblCreditcode.Text = Cusdata.Cunm
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each focus refills the credit amount with the current balance.
    ''' </summary>
    Private Sub TxtCreditAmt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        TxtCreditAmt.Text = LblBalancetopay.Text
        Tbxt = TxtCreditAmt
        CmdA.Tag = "CREDITAMT"
    End Sub
    ''' <summary>
    ''' The test is true only when the balance is negative after Calc_PayTotal. For example, a
    ''' credit of 100 with a balance of −20 gives 100 &gt; 80, so the amount is rejected.
    ''' </summary>
    Private Sub TxtCreditAmt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Calc_PayTotal()
        If Val(TxtCreditAmt.Text) > Val(LblBalancetopay.Text) + Val(TxtCreditAmt.Text) Then
            MsgBox("Invalid Amount", MsgBoxStyle.OkOnly)
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' A nonzero credit amount needs a credit code; a zero amount with no code passes. The same
    ''' amount check as in TxtCreditAmt_Validating runs before the credit group closes.
    ''' </summary>
    Private Sub BtnCreditOk_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Val(TxtCreditAmt.Text) <> 0 And Len(Trim(TxtCreditCode.Text)) = 0 Then
            MsgBox("Credit Code not entered", MsgBoxStyle.OkOnly)
            TxtCreditCode.Focus()
            Exit Sub
        End If
        Calc_PayTotal()
        If Val(TxtCreditAmt.Text) > Val(LblBalancetopay.Text) + Val(TxtCreditAmt.Text) Then
            MsgBox("Invalid Amount", MsgBoxStyle.OkOnly)
            TxtCreditAmt.Focus()
            Exit Sub
        End If

        GrpCredit.Visible = False
        BtnCashOk.Focus()
    End Sub

    ''' <summary>
    ''' Closes the credit group without clearing the credit code or amount already entered.
    ''' </summary>
    Private Sub BtnCreditExit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        GrpCredit.Visible = False
        BtnCashOk.Focus()
    End Sub
End Class
End Namespace
