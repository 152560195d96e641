' Handles the point-of-sale form's secondary payment screens: settling pending home-delivery
' bills, printing a payment against a card number, redeem and discount vouchers, a cash discount
' spread over the item grid, customer lookup by mobile number, and the on-screen keyboard. Each
' text box records itself in Tbxt, and a field key in CmdA.Tag, when it gets focus; the keypad
' buttons then send their characters through SETKEY. The home-delivery flow runs in order:
' BtnHd_Click resets the panel, TxtHdBillno loads the balance, and payment lines gather in the
' DgvHd grid. CmdPrintHd_Click then saves the payment lines as XML, posts them with UpdateHD and
' prints. Most panels close by hiding PnlSub2, re-enabling Panelpaybuttons and returning focus to
' TxtPc.
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base
Imports System.IO
Imports System.Math
Namespace allaNia
Partial Public Class POSNEW
  Inherits System.Windows.Forms.Form

  Private Sub CmdSrpayPrint_Click(sender As System.Object, e As System.EventArgs) Handles CmdSrpayPrint.Click
    Dim srpayno As String
    ' Skips the first four characters of the scanned card text and keeps up to ten after them, so
    ' a 12-character entry yields its characters 5 to 12.
    srpayno = Mid(TxtSrpaycardno.Text, 5, 10)
    If Len(Trim(srpayno)) = 0 Then Exit Sub
    ' A zero or non-numeric Tag is treated as "no match", so the Tag must already hold the value
    ' from an earlier lookup.
    If Val(TxtSrpaycardno.Tag) = 0 Then MsgBox("Not found") : Exit Sub

    Dim adjid As String
    ' Posts the payment with the "SR" type and returns an id. The panels below are restored before
    ' the id is checked, so the screen closes even when nothing was posted.
    adjid = BilldataFn.AddPAYMENTPOS(srpayno, Val(TxtSrpaycardno.Tag), "SR", m_LogedinUser, m_couid)
    FrSrpay.Visible = False
    PnlSub2.Visible = False
    Panelpaybuttons.Enabled = True
    PnlSub.Visible = True
    If adjid = 0 Then Exit Sub
    ' Prints the posted payment, stamped with the session date m_Date as day/month/year.
    View_srpay(adjid, Val(TxtSrpaycardno.Tag), srpayno, Format(m_Date, "dd/MM/yyyy"))
    TxtPc.Focus()

  End Sub
  ''' <summary>
  ''' True while one of the on-screen keypad keys has focus, that is while the cashier is still
  ''' typing through the keypad.
  ''' </summary>
  Private Function KeypadKeyFocused() As Boolean
    Return ActiveControl Is CmdOk Or ActiveControl Is CmdPoint Or ActiveControl Is Cmd0 Or ActiveControl Is Cmd00 Or
       ActiveControl Is cmd1 Or ActiveControl Is Cmd2 Or ActiveControl Is Cmd3 Or
       ActiveControl Is cmd4 Or ActiveControl Is Cmd5 Or ActiveControl Is Cmd6 Or ActiveControl Is Cmd7 Or ActiveControl Is cmd8 Or
       ActiveControl Is cmd9 Or ActiveControl Is CmdClear
  End Function
  Private Sub TxtHdBillno_GotFocus(sender As Object, e As System.EventArgs) Handles TxtHdBillno.GotFocus
    Tbxt = TxtHdBillno
    CmdA.Tag = "HDBILLNO"
  End Sub
  Private Sub TxtHdBillno_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtHdBillno.Validating


    If KeypadKeyFocused() Then Exit Sub

    ' Leaving the bill box for the close button skips the lookup, so the cashier can back out
    ' without a "No pending" message.
    If Me.ActiveControl?.Name = "CmdCloseHd" Then Exit Sub

    ' Fills the shared Billdata with the bill's customer and outstanding amount. Later,
    ' CmdPrintHd_Click sends this same object to UpdateHD.
    BilldataFn.GetHdBalance(Trim(TxtHdBillno.Text), m_LogedinUser, Billdata)
    If Billdata.BillExists = False Then
      MsgBox("No pending")
      ' Both failure paths close the panel through the close handler, so the cashier returns to
      ' the main entry box.
      CmdCloseHd_Click(Me, e)
      Exit Sub
    End If

    LblNmHd.Text = Billdata.Cuname
    ' The balance and the bill amount both start at the full outstanding amount, formatted to
    ' m_IDecpos decimals in a width of 12.
    LblBalancetopayHd.Text = TransformN(Billdata.Netamt, 12, m_IDecpos)
    LblHdAmount.Text = TransformN(Billdata.Netamt, 12, m_IDecpos)

    ' A bill that exists but has nothing outstanding is rejected like a missing one.
    If Val(LblHdAmount.Text) = 0 Then
      MsgBox("No pending")
      CmdCloseHd_Click(Me, e)
      Exit Sub
    End If

    Exit Sub

  End Sub
  Private Sub ClearHDFlex()
    ' A fresh table is built on each reset, so the rows of an earlier bill are dropped. Every
    ' column is a string, and binding it makes the grid create one column for each field, which
    ' are then styled by name.
    Paydt = New DataTable
    Paydt.Clear()
    Paydt.Columns.Add(New DataColumn("PAY_COD", GetType(String)))
    Paydt.Columns.Add(New DataColumn("PAY_NM", GetType(String)))
    Paydt.Columns.Add(New DataColumn("PAY_RATE", GetType(String)))
    Paydt.Columns.Add(New DataColumn("PAY_QTY", GetType(String)))
    Paydt.Columns.Add(New DataColumn("PAY_AMT", GetType(String)))
    Paydt.Columns.Add(New DataColumn("PAY_CARDNO", GetType(String)))

    DgvHd.DataSource = Paydt

    With DgvHd
      .EnableHeadersVisualStyles = False
      .ColumnHeadersDefaultCellStyle.BackColor = Color.DarkSlateGray
      .ColumnHeadersDefaultCellStyle.ForeColor = Color.White
      With .Columns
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
        ' With m_IDecpos = 2 this builds the format "N2", giving two decimals with group
        ' separators.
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
        ' The card-number column stays in the data and in the saved XML but is not shown.
        .Item("PAY_CARDNO").Visible = False
      End With
    End With

  End Sub
  Private Sub BtnHd_Click(sender As System.Object, e As System.EventArgs) Handles BtnHd.Click
    ' Swaps the main panel for the home-delivery frame and blanks every entry and total so that no
    ' earlier bill's figures remain.
    PnlSub.Visible = False
    PnlSub2.Visible = True
    FraHd.Visible = True
    '"ENTER BILLNO _HDPANEL
    ClearHDFlex()
    LblColtotHd.Text = ""
    TxtHdBillno.Text = ""
    TxtCashPaidHd.Text = ""
    LblBalancetopayHd.Text = ""
    LblHdAmount.Text = ""
    TxtCardPaidHd.Text = ""
    TxtCreditAmtHd.Text = ""
    TxtCreditCodeHd.Text = ""
    LblCreditcodeHd.Text = ""

    TxtHdBillno.Focus()
  End Sub
  Private Sub TxtSodHd_GotFocus(sender As Object, e As System.EventArgs) Handles TxtSodHd.GotFocus
    Tbxt = TxtSodHd
    ' Each box names itself in Tbxt and CmdA.Tag on focus, so the on-screen keypad knows where its
    ' characters go.
    CmdA.Tag = "SODHD"
  End Sub
  Private Sub TxtSodHd_LostFocus(sender As Object, e As System.EventArgs) Handles TxtSodHd.LostFocus
    ' An empty code box hands focus on to cash paid, unless Tag is "Y", which marks that the
    ' cashier has to stay here after a failed lookup.
    If Len(Trim(TxtSodHd.Text)) = 0 And TxtSodHd.Tag <> "Y" Then
      TxtCashPaidHd.Focus()
      Exit Sub
    End If
  End Sub
  Private Sub TxtSodHd_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtSodHd.Validating


    If KeypadKeyFocused() Then Exit Sub

    ' Moving to close, print, cash paid or the grid leaves an empty or half-typed code without
    ' forcing a lookup.
    If ActiveControl Is CmdCloseHd Or ActiveControl Is CmdPrintHd Or ActiveControl Is TxtCashPaidHd Or ActiveControl Is DgvHd Then Exit Sub

    CusdataFn.GetAcmas(Trim(TxtSodHd.Text), Cusdata, Srv)
    If Cusdata.Cuexists = False Then
      ' Cancelling keeps focus in the code box. When text was typed, the account search opens on
      ' it and a Tab is then sent to move on from the box.
      e.Cancel = True
      TxtSodHd.Tag = "Y"
      If Len(Trim(TxtSodHd.Text)) <> 0 Then m_SrchAcmas(TxtSodHd, "") : SendKeys.Send("{tab}") : Exit Sub
      Exit Sub
    End If

    LblSodHd.Text = Cusdata.Cunm
    ' A found code starts the line at a quantity of 1.
    TxtSodQtyHd.Text = 1

  End Sub
  Private Sub TxtSodRateHd_GotFocus(sender As Object, e As System.EventArgs) Handles TxtSodRateHd.GotFocus
    Tbxt = TxtSodRateHd
    CmdA.Tag = "SODRATEHD"
    ' Rate entry is refused until a code exists, and focus goes back to the code box.
    If Len(Trim(TxtSodHd.Text)) = 0 Then TxtSodHd.Focus() : Exit Sub
  End Sub
  Private Sub TxtSodRateHd_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtSodRateHd.KeyDown
    If e.KeyCode = Keys.Up Then
      ' The Up arrow leaves the line for the grid so earlier lines can be edited. The grid's
      ' GotFocus clears this Tag again.
      TxtSodHd.Tag = "Y"
      DgvHd.Focus()
    End If
  End Sub
  Private Sub TxtSodRateHd_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtSodRateHd.Validating
    ' Line amount = rate × quantity, so a rate of 25.5 with a quantity of 2 gives 51, shown to
    ' m_IDecpos decimals.
    LblSodAmtHd.Text = TransformN(Val(TxtSodRateHd.Text) * Val(TxtSodQtyHd.Text), 10, m_IDecpos)
  End Sub
  Private Sub TxtSodQtyHd_GotFocus(sender As Object, e As System.EventArgs) Handles TxtSodQtyHd.GotFocus
    Tbxt = TxtSodQtyHd
    If Len(Trim(TxtSodHd.Text)) = 0 Then TxtSodHd.Focus() : Exit Sub
  End Sub
  Private Sub TxtSodQtyHd_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtSodQtyHd.KeyDown
    If e.KeyCode = Keys.Up Then DgvHd.Focus()
  End Sub
  Private Sub TxtSodQtyHd_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtSodQtyHd.Validating
    ' A focused keypad key means the cashier is still typing the quantity through the on-screen
    ' keypad, so the line is added only when focus goes elsewhere.
    If KeypadKeyFocused() Then Exit Sub
    ' Recomputes the amount with the final quantity before the line goes into the grid, because
    ' the rate box may have been validated before the quantity changed.
    LblSodAmtHd.Text = TransformN(Val(TxtSodRateHd.Text) * Val(TxtSodQtyHd.Text), 10, m_IDecpos)
    AddtoHDGrid()
  End Sub
  Private Sub DgvHd_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvHd.CellEndEdit
    ' Only the rate and quantity columns are left editable, and the totals are recalculated after
    ' each edit.
    Calc_PayTotalHd()
  End Sub
  Private Sub DgvHd_GotFocus(sender As Object, e As System.EventArgs) Handles DgvHd.GotFocus
    TxtSodHd.Tag = ""
  End Sub
  Private Sub DgvHd_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DgvHd.KeyDown
    ' Enter is turned into Tab so that the grid moves on like the other entry boxes.
    If e.KeyCode = Keys.Enter Then SendKeys.Send("{Tab}") : Exit Sub
  End Sub
  Private Sub TxtCashPaidHd_GotFocus(sender As Object, e As System.EventArgs) Handles TxtCashPaidHd.GotFocus
    Tbxt = TxtCashPaidHd
    CmdA.Tag = "CASHHD"
  End Sub
  Private Sub TxtCashPaidHd_LostFocus(sender As Object, e As System.EventArgs) Handles TxtCashPaidHd.LostFocus
    Calc_PayTotalHd()
  End Sub
  Private Sub TxtCashPaidHd_TextChanged(sender As Object, e As System.EventArgs) Handles TxtCashPaidHd.TextChanged
    ' Recalculating on every keystroke keeps the balance label current while cash is typed, and
    ' LostFocus repeats the calculation for values set without typing.
    Calc_PayTotalHd()
  End Sub
  Private Sub TxtCashPaidHd_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtCashPaidHd.Validating
    If Me.ActiveControl?.Name = "CmbCurrency" Then Exit Sub
  End Sub
  Private Sub CmdPrintHd_Click(sender As System.Object, e As System.EventArgs) Handles CmdPrintHd.Click


    Dim dt As DataTable
    dt = New DataTable
    Dim writer As New StringWriter
    Dim bilno As String = ""
    ' Only a positive balance blocks saving; a zero or negative balance lets the payment go ahead.
    If Val(LblBalancetopayHd.Text) > 0 Then MsgBox("Payment Not Tallying") : TxtCashPaidHd.Focus() : Exit Sub
    '-----Billdata------
    FraHd.Visible = False
    PnlSub2.Visible = False
    Panelpaybuttons.Enabled = True
    PnlSub.Visible = True
    TxtPc.Enabled = True
    ' The grid keeps the rows entered earlier, and the card and credit rows are added below, so
    ' Paydet holds all of them.
    If Val(TxtCardPaidHd.Text) <> 0 Then
      ' The card amount becomes a grid line with code "C" and quantity 1. It reuses the line-entry
      ' boxes and clears the card box so the amount is not counted twice.
      TxtSodHd.Text = "C"
      LblSodHd.Text = "CARD"
      TxtSodRateHd.Text = TxtCardPaidHd.Text
      TxtSodQtyHd.Text = "1"
      TxtCardPaidHd.Text = ""
      AddtoHDGrid()
    End If
    If Val(TxtCreditAmtHd.Text) <> 0 Then
      ' The credit amount becomes a grid line under the selected credit account's code and name.
      TxtSodHd.Text = TxtCreditCodeHd.Text
      LblSodHd.Text = LblCreditcodeHd.Text
      TxtSodRateHd.Text = TxtCreditAmtHd.Text
      TxtSodQtyHd.Text = "1"
      TxtCreditAmtHd.Text = ""
      AddtoHDGrid()
    End If
    dt = DgvHd.DataSource
    ' The table is named "Table" before it is serialised, so the XML stored in Paydet uses that
    ' element name for each row.
    dt.TableName = "Table"
    dt.WriteXml(writer)
    Billdata.Paydet = writer.ToString()

    Billdata.Balancetopay = Val(LblBalancetopayHd.Text)
    Billdata.CashPaid = Val(TxtCashPaidHd.Text)
    Billdata.Netamt = Val(LblHdAmount.Text)
    Billdata.Billno = Trim(TxtHdBillno.Text)
    ' UpdateHD returns "OK" on success; any other text is shown as the error. The panel is already
    ' closed at that point, so the cashier goes back to TxtPc.
    bilno = BilldataFn.UpdateHD(Billdata)
    Panelpaybuttons.Enabled = True
    If bilno <> "OK" Then MsgBox(bilno) : TxtPc.Focus() : Exit Sub
    ' Prints the receipt for the saved bill at the default branch, and then all sale state is
    ' cleared for the next customer.
    View_HD(LTrim(Str(Billdata.Billno)), m_DefaultBranch, 1, "HOME DELIVERY PAYMENT")
    ClearAll()
    ClearFlex()
    ClearItems()
    TxtPc.Focus()
    ' Each half is padded with 20 spaces and cut to 20 characters, giving a 40-character message
    ' for the two 20-character lines of the pole display.
    PoleDisplay(Mid("        NEXT" & StrDup(20, " "), 1, 20) & Mid("  CUSTOMER PLEASE" & StrDup(20, " "), 1, 20), 0 _
                    )


  End Sub
  Private Sub CmdCloseHd_Click(sender As System.Object, e As System.EventArgs) Handles CmdCloseHd.Click
    FraHd.Visible = False
    PnlSub2.Visible = False
    Panelpaybuttons.Enabled = True
    PnlSub.Visible = True
    TxtPc.Enabled = True
    TxtPc.Focus()
  End Sub
  Private Sub BtnRedeem_Click(sender As System.Object, e As System.EventArgs) Handles BtnRedeem.Click
    FraRedeem.Visible = True
    TxtRedeem.Focus()
  End Sub
  Private Sub TxtRedeem_GotFocus(sender As Object, e As System.EventArgs) Handles TxtRedeem.GotFocus
    Tbxt = TxtRedeem
    CmdA.Tag = "REDEEM"
  End Sub
  Private Sub TxtRedeem_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtRedeem.Validating
    Dim adjno As String
    ' The voucher number is read from characters 5 to 14 of the scanned text, as for the card
    ' payment above.
    adjno = Mid(TxtRedeem.Text, 5, 10)
    ' Looks up the redeemable amount with type 1; the discount-voucher box uses type 2 for the
    ' same lookup.
    Lblredeemed.Text = TransformN(BilldataFn.GET_REDEEMEDFORADJUST(Trim(adjno), m_DefaultBranch, 1), 10, m_IDecpos)
    ' Lets the label repaint before the totals and focus change.
    Application.DoEvents()
    If m_Counter = "NO" Then
      ' With m_Counter "NO" cash paid is filled in with what is left, for example 1000 − (200 + 50
      ' + 0) = 750, and focus jumps to the OK button. Otherwise the cashier types the cash.
      TxtCashPaid.Text = Val(LblBillamt.Text) - (Val(Lblredeemed.Text) + Val(LblRtn.Text) + Val(LblDisvouamt.Text))
      Calc_PayTotal()
      BtnCashOk.Focus()
    Else
      Calc_PayTotal()
      TxtCashPaid.Focus()
    End If
  End Sub
  Private Sub BtnCost_Click(sender As System.Object, e As System.EventArgs) Handles BtnCashDisc.Click


    Dim Cost As Double = Val(InputBox("Cash Discount"))
    If Cost = 0 Or Val(Lblnet.Text) = 0 Then Exit Sub
    Dim row As DataGridViewRow
    Dim Maxc As Double = 0
    ' The limits apply only when both the percentage cap and the amount cap are set. With a total
    ' of 2000 and a 5% cap, Maxc is 100, so an entry of 150 is refused and the totals are
    ' recalculated unchanged.
    If (Sysc.MaxCashDisper <> 0) And Sysc.MaxCashDisAmt <> 0 Then
      Maxc = Val(LblTot.Text) * Sysc.MaxCashDisper / 100
      If Cost > Maxc Then Cost = 0 : Calc_Total() : Exit Sub
      If Cost > Sysc.MaxCashDisAmt Then Cost = 0 : Calc_Total() : Exit Sub
    End If
    Dim CashAmt As Double = Cost
    ' The amount becomes a percentage of the net plus the earlier cash-discount amount. For
    ' example, 50 against a net of 950 with an earlier 50 gives 50 / 1000 × 100 = 5%.
    Cost = Round((Cost / (Val(Lblnet.Text) + INPCASHDISCOUNTCALAMT)) * 100, m_IDecpos)

    For Each row In DgvItem.Rows
      ' The same percentage is written to every item row's discount cell, so the amount is spread
      ' in proportion to each line.
      row.Cells("TRD_DIS").Value = TransformN(Cost, 7, m_IDecpos)
    Next

    ' The entered amount is stored so that the next cash discount adds it back to the net before
    ' working out its percentage.
    INPCASHDISCOUNTCALAMT = CashAmt
    Calc_Total()
  End Sub
  Private Sub DgvItem_DataError(sender As Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvItem.DataError

    ' Handling DataError stops the grid from showing its own error dialog for cells it cannot
    ' format or parse.
    Try
    Catch ex As Exception
    End Try

  End Sub
  Private Sub TxtMob_GotFocus(sender As Object, e As System.EventArgs) Handles TxtMob.GotFocus
    Tbxt = TxtMob
    CmdA.Tag = "MOB"

  End Sub
  Private Sub TxtMob_LostFocus(sender As Object, e As System.EventArgs) Handles TxtMob.LostFocus
    ' Copies the mobile number to the second mobile box, which keeps the two boxes in step.
    ' TxtMobile_Validating copies the other way.
    TxtMobile.Text = TxtMob.Text
  End Sub
  Private Sub TxtMob_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtMob.Validating
    ' Looks up the account by mobile number and, when one is found, shows its name in both the
    ' credit label and the customer name box.
    CusdataFn.GetAcmasMOBILE(TxtMob.Text, Cusdata, Srv)
    If Cusdata.AcExists Then LblCrcode.Text = Cusdata.Acnm : TxtCuname.Text = Cusdata.Acnm

  End Sub
  Private Sub TxtDisvouno_GotFocus(sender As Object, e As System.EventArgs) Handles TxtDisvouno.GotFocus
    Tbxt = TxtDisvouno
    CmdA.Tag = "DISVOUNO"
  End Sub
  Private Sub TxtDisvouno_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtDisvouno.Validating
    Dim adjno As String
    adjno = Mid(TxtDisvouno.Text, 5, 10)
    ' Same flow as the redeem box, using lookup type 2 and writing to the discount-voucher amount,
    ' which is also subtracted when cash is filled in.
    LblDisvouamt.Text = TransformN(BilldataFn.GET_REDEEMEDFORADJUST(Trim(adjno), m_DefaultBranch, 2), 10, m_IDecpos)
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
  Private Sub BtnDis_Click(sender As System.Object, e As System.EventArgs) Handles BtnDis.Click
    FraDisc.Visible = True
    TxtDisvouno.Focus()
  End Sub
  '-------------keyboard
  Private Sub CmdB_Click(sender As System.Object, e As System.EventArgs) Handles CmdB.Click
    ' Each letter, digit, point and star key passes its character to SETKEY, which writes into the
    ' box recorded in Tbxt.
    SETKEY("B")
  End Sub
  Private Sub CmdC_Click(sender As System.Object, e As System.EventArgs) Handles CmdC.Click
    SETKEY("C")
  End Sub

  Private Sub CmdD_Click(sender As System.Object, e As System.EventArgs) Handles CmdD.Click
    SETKEY("D")
  End Sub

  Private Sub CmdE_Click(sender As System.Object, e As System.EventArgs) Handles CmdE.Click
    SETKEY("E")
  End Sub

  Private Sub CmdF_Click(sender As System.Object, e As System.EventArgs) Handles CmdF.Click
    SETKEY("F")
  End Sub


  Private Sub CmdG_Click(sender As System.Object, e As System.EventArgs) Handles CmdG.Click
    SETKEY("G")
  End Sub

  Private Sub CmdH_Click(sender As System.Object, e As System.EventArgs) Handles CmdH.Click
    SETKEY("H")
  End Sub


  Private Sub CmdI_Click(sender As System.Object, e As System.EventArgs) Handles CmdI.Click
    SETKEY("I")
  End Sub
  Private Sub CmdJ_Click(sender As System.Object, e As System.EventArgs) Handles CmdJ.Click
    SETKEY("J")
  End Sub

  Private Sub CmdK_Click(sender As System.Object, e As System.EventArgs) Handles CmdK.Click
    SETKEY("K")
  End Sub

  Private Sub CmdL_Click(sender As System.Object, e As System.EventArgs) Handles CmdL.Click
    SETKEY("L")
  End Sub


  Private Sub cmdM_Click(sender As System.Object, e As System.EventArgs) Handles cmdM.Click
    SETKEY("M")
  End Sub
  Private Sub CmdN_Click(sender As System.Object, e As System.EventArgs) Handles CmdN.Click
    SETKEY("N")
  End Sub


  Private Sub CmdO_Click(sender As System.Object, e As System.EventArgs) Handles CmdO.Click
    SETKEY("O")
  End Sub
  Private Sub CmdP_Click(sender As System.Object, e As System.EventArgs) Handles CmdP.Click
    SETKEY("P")
  End Sub

  Private Sub Cmdpoint_Click(sender As System.Object, e As System.EventArgs) Handles CmdPoint.Click
    SETKEY(".")
  End Sub


  Private Sub CmdQ_Click(sender As System.Object, e As System.EventArgs) Handles CmdQ.Click
    SETKEY("Q")
  End Sub

  Private Sub CmdR_Click(sender As System.Object, e As System.EventArgs) Handles CmdR.Click
    SETKEY("R")
  End Sub
  Private Sub CmdStar_Click(sender As System.Object, e As System.EventArgs) Handles CmdStar.Click
    SETKEY("*")
  End Sub
  Private Sub CmdT_Click(sender As System.Object, e As System.EventArgs) Handles CmdT.Click
    SETKEY("T")
  End Sub
  Private Sub CmdU_Click(sender As System.Object, e As System.EventArgs) Handles CmdU.Click
    SETKEY("U")
  End Sub
  Private Sub CmdV_Click(sender As System.Object, e As System.EventArgs) Handles CmdV.Click
    SETKEY("V")
  End Sub

  Private Sub CmdW_Click(sender As System.Object, e As System.EventArgs) Handles CmdW.Click
    SETKEY("W")
  End Sub

  Private Sub CmdX_Click(sender As System.Object, e As System.EventArgs) Handles CmdX.Click
    SETKEY("X")
  End Sub

  Private Sub CmdY_Click(sender As System.Object, e As System.EventArgs) Handles CmdY.Click
    SETKEY("Y")
  End Sub
  Private Sub CmdZ_Click(sender As System.Object, e As System.EventArgs) Handles CmdZ.Click
    SETKEY("Z")
  End Sub
  '<---------------------NUMERIC
  Private Sub Cmd0_Click(sender As System.Object, e As System.EventArgs) Handles Cmd0.Click
    SETKEY("0")
  End Sub
  Private Sub Cmd1_Click(sender As System.Object, e As System.EventArgs) Handles cmd1.Click
    SETKEY("1")
  End Sub
  Private Sub Cmd2_Click(sender As System.Object, e As System.EventArgs) Handles Cmd2.Click
    SETKEY("2")
  End Sub
  Private Sub Cmd3_Click(sender As System.Object, e As System.EventArgs) Handles Cmd3.Click
    SETKEY("3")
  End Sub
  Private Sub Cmd4_Click(sender As System.Object, e As System.EventArgs) Handles cmd4.Click
    SETKEY("4")
  End Sub
  Private Sub Cmd5_Click(sender As System.Object, e As System.EventArgs) Handles Cmd5.Click
    SETKEY("5")
  End Sub
  Private Sub Cmd6_Click(sender As System.Object, e As System.EventArgs) Handles Cmd6.Click
    SETKEY("6")
  End Sub
  Private Sub Cmd7_Click(sender As System.Object, e As System.EventArgs) Handles Cmd7.Click
    SETKEY("7")
  End Sub
  Private Sub Cmd8_Click(sender As System.Object, e As System.EventArgs) Handles cmd8.Click
    SETKEY("8")
  End Sub
  Private Sub Cmd9_Click(sender As System.Object, e As System.EventArgs) Handles cmd9.Click
    SETKEY("9")
  End Sub
  Private Sub BtnHome_Click(sender As System.Object, e As System.EventArgs) Handles BtnHome.Click
    ' Does nothing when nothing is owed. Otherwise the whole remaining balance becomes one
    ' home-delivery payment line with code "H" and quantity 1.
    If Val(LblBalancetopay.Text) = 0 Then Exit Sub
    TxtSod.Text = "H"
    LblSod.Text = "HOME DELIVERY"
    TxtSodrate.Text = LblBalancetopay.Text
    TxtSodqty.Text = 1
    ' Keeps the amount put on home delivery in its own label as well as in the payment grid.
    LblHome.Text = LblBalancetopay.Text
    AddtoPayGrid()
  End Sub


  Private Sub BtnCash_Click(sender As System.Object, e As System.EventArgs) Handles BtnCash.Click
    TxtCashPaid.Focus()
  End Sub

  Private Sub BtnCard_Click(sender As System.Object, e As System.EventArgs) Handles BtnCard.Click
    ' Prefills a card line with code "C" for the full balance and focuses the card box. No payment
    ' line is added here.
    TxtSod.Text = "C"
    LblSod.Text = "CARD"
    TxtSodrate.Text = LblBalancetopay.Text
    TxtSodqty.Text = 1
    TxtCardpay.Text = LblBalancetopay.Text
    TxtCardpay.Focus()

  End Sub

  ''' <summary>
  ''' Runs on the same click as CmdB_Click and has no effect.
  ''' </summary>
  Private Sub CmdB_Click_1(sender As System.Object, e As System.EventArgs) Handles CmdB.Click

  End Sub

  Private Sub BtnPayexit_Click_1(sender As System.Object, e As System.EventArgs) Handles BtnPayexit.Click
    ' Exit clears the credit code and mobile number; the OK handler below closes the same panel
    ' but keeps them.
    TxtCrCode.Text = ""
    TxtMob.Text = ""
    AltPayment.Visible = False
    PnlSub2.Visible = False
    Panelpaybuttons.Enabled = True
    PnlSub.Visible = True
    TxtPc.Focus()


  End Sub
  Private Sub BtnPaymentOk_Click_1(sender As System.Object, e As System.EventArgs) Handles BtnPaymentOk.Click
    Dim Side As String
    Side = ""
    AltPayment.Visible = False
    PnlSub2.Visible = False
    Panelpaybuttons.Enabled = True
    PnlSub.Visible = True
    TxtPc.Focus()

  End Sub
  Private Sub Cmd00_Click(sender As System.Object, e As System.EventArgs) Handles Cmd00.Click
    SETKEY("00")
  End Sub

  Private Sub LblBalancetopay_TextChanged(sender As System.Object, e As System.EventArgs) Handles LblBalancetopay.TextChanged
    ' Only when m_Wsport is "F" is the customer display updated: balance = net − collected, for
    ' example 500 − 200 = 300, and the offer shows the offer and discount added together.
    If m_Wsport = "F" Then
      Display.LblNet.Text = Lblnet.Text
      Display.LblBalance.Text = TransformN(Val(Lblnet.Text) - Val(LblColtot.Text), 10, m_IDecpos)
      Display.Lblpaid.Text = TransformN(Val(LblColtot.Text), 10, m_IDecpos)
      Display.LblOffer.Text = TransformN(Val(LblOfferAmt.Text) + Val(Lbldis.Text), 10, m_IDecpos)
      Display.Show()
    End If
  End Sub

  Private Sub TxtMobile_GotFocus(sender As Object, e As System.EventArgs) Handles TxtMobile.GotFocus
    Tbxt = TxtMobile
  End Sub
  Private Sub TxtCuname_GotFocus(sender As Object, e As System.EventArgs) Handles TxtCuname.GotFocus
    Tbxt = TxtCuname
  End Sub

  Private Sub CmdCust_Click_1(sender As System.Object, e As System.EventArgs) Handles CmdCust.Click

  End Sub
  Private Sub TxtMobile_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtMobile.Validating

    ' The mobile text is used as the account key here, unlike TxtMob, which uses the mobile
    ' lookup. The text is copied back to TxtMob whether or not a match is found.
    CusdataFn.GetAcmas(TxtMobile.Text, Cusdata, Srv)


    If Cusdata.Cuexists = True Then
      TxtCuname.Text = Cusdata.Acnm
      TxtCrCode.Text = Cusdata.Accod
      LblCrcode.Text = Cusdata.Acnm
    End If
    TxtMob.Text = TxtMobile.Text
  End Sub
  Private Sub BtnCheckOffer_Click(sender As System.Object, e As System.EventArgs) Handles BtnCheckOffer.Click

    ' Offers are applied and totals recalculated before the customer display is refreshed, so the
    ' display shows the new net. This runs whatever the value of m_Wsport.
    CheckOffer()
    Calc_Total()
    Display.LblNet.Text = Lblnet.Text
    Display.LblBalance.Text = TransformN(Val(Lblnet.Text) - Val(LblColtot.Text), 10, m_IDecpos)
    Display.Lblpaid.Text = TransformN(Val(LblColtot.Text), 10, m_IDecpos)
    Display.LblOffer.Text = TransformN(Val(LblOfferAmt.Text) + Val(Lbldis.Text), 10, m_IDecpos)
    TxtPc.Focus()

  End Sub
  Private Sub txtName_GotFocus1(sender As Object, e As System.EventArgs) Handles txtName.GotFocus
    Tbxt = txtName
    CmdA.Tag = "NAME"
  End Sub

End Class
End Namespace
