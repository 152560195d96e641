' Handles the payment, held-bill recall, customer credit, line edit and favourites parts of the
' POSNEW sale form. The card and other-payment buttons lock the pay-button panel, rerun CheckOffer
' and Calc_Total, and clear the pay fields. They then either settle the whole net as cash through
' BtnCashOk_Click when m_Counter is "NO", or open their own panel. On focus, each entry box stores
' itself in Tbxt and a field tag in CmdA.Tag, and amount boxes rerun Calc_PayTotal or
' Calc_PayTotalHd so the balance labels follow the typing. Held bills are replayed from XML files
' line by line, while deletes, edits and favourites feed back into Calc_Total.
Imports allaNia.DBService
Imports System.Xml
Imports System.Data.Sql
Imports System.Data.SqlClient
Namespace allaNia
Partial Public Class POSNEW
    Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' A name that is empty or only spaces cancels validation, so focus stays in the box and
  ''' btnCapture stays as it was; any other text enables btnCapture.
  ''' </summary>
  Private Sub txtName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtName.Validating
        If Len(Trim(txtName.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        btnCapture.Enabled = True

    End Sub

  Private Sub BtnCheckOffer_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCheckOffer.Click

    End Sub

  Private Sub AltCash_Paint(sender As Object, e As PaintEventArgs) Handles AltCash.Paint

  End Sub

  Private Sub TxtCashPaid2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCashPaid2.GotFocus
    ' GotFocus can be raised while the box does not report itself focused; returning early keeps
    ' Tbxt and the tag from being taken by a box that has no focus.
    If TxtCashPaid2.Focused = False Then Exit Sub

    Tbxt = TxtCashPaid2
    CmdA.Tag = "CASH2"
  End Sub

  Private Sub TxtCashPaid2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCashPaid2.LostFocus
    ' Balance is the bill amount less the second cash figure, passed through TransformN(…, 12,
    ' m_IDecpos); for example, a bill of 100 and 30 paid give 70. Val treats a blank box as 0.
    LblBalancetopay2.Text = TransformN(Val(LblBillamt2.Text) - Val(TxtCashPaid2.Text), 12, m_IDecpos)
  End Sub

  Private Sub TxtCashPaid2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCashPaid2.TextChanged
    ' Same balance as on leaving the box, recomputed on every keystroke so the label is current
    ' while typing.
    LblBalancetopay2.Text = TransformN(Val(LblBillamt2.Text) - Val(TxtCashPaid2.Text), 12, m_IDecpos)

  End Sub

  Private Sub BtnCardExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCardExit.Click

    ' Closes the card panel and returns to the item-entry layout; the pay buttons locked by
    ' BtnPayCard_Click are enabled again.
    FraCardpayment.Visible = False
    PnlSub2.Visible = False
    Panelpaybuttons.Enabled = True
    PnlSub.Visible = True
    TxtPc.Focus()

  End Sub

  Private Sub ListHold_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListHold.Click

    Recallselected()
  End Sub
  Private Sub ListHold_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListHold.KeyDown
    If e.KeyCode = Keys.Escape Then
      ListHold.Visible = False
      TxtPc.Focus()
    ElseIf e.KeyCode = Keys.Enter Then
      ' Lets pending window messages run before the recall reads ListHold.Text and hides the list.
      System.Windows.Forms.Application.DoEvents()
      Recallselected()
    End If
  End Sub
  ''' <summary>
  ''' Takes the chosen held-bill file name from ListHold and rebuilds its lines. Each
  ''' /DocumentElement/Table node loads its code, name, quantity, TRD_STID and TRD_SRT values into
  ''' the form's shared entry state, looks the product up with GetProMas, and, if the product
  ''' exists, sets its unit from TRD_UN and passes the line to QtyEdit with the current item row
  ''' count.
  ''' </summary>
  Private Sub Recallselected()
        Dim Docmas As New XmlDocument
        ' Searchshown is True only while the held lines are being replayed, and is set back to
        ' False after the loop.
        Searchshown = True
        Dim Vchlist As XmlNodeList
        Dim Vchnode As XmlNode

        Hfil = ListHold.Text
        ListHold.Visible = False
        ' Any error while loading or reading a node ends the loop and shows its message. Lines
        ' already added stay in the grid.
        Try
            If Len(Trim(Hfil)) = 0 Then Exit Sub
            ' The file is read from the "hold" folder beside the application's startup path.
            Docmas.Load(Application.StartupPath & "\hold\" & Hfil)
            Vchlist = Docmas.DocumentElement.SelectNodes("/DocumentElement/Table")
            For Each Vchnode In Vchlist
                TxtPc.Text = Trim(RnullS(Vchnode.SelectSingleNode("TRD_PC").InnerText))
                LblPc.Text = Trim(RnullS(Vchnode.SelectSingleNode("PM_NM").InnerText))
                Qty = rnull(Vchnode.SelectSingleNode("TRD_QTY").InnerText)
                Stid = rnull(Vchnode.SelectSingleNode("TRD_STID").InnerText)
                ChangedRate = rnull(Vchnode.SelectSingleNode("TRD_SRT").InnerText)
                ProDataFn.GetProMas(TxtPc.Text, ProData)
                If ProData.CPM_EXIST Then
                    ' Each recalled line is treated as not coming from a barcode lookup, and it
                    ' takes its unit from the saved line rather than the product record.
                    Barcodedata.Barcodeexists = False
                    ProData.CPM_UN = rnull(Vchnode.SelectSingleNode("TRD_UN").InnerText)
                    If Not QtyEdit(Stid, Qty, ProData.CPm_Inv, DgvItem.Rows.Count) Then

                    End If

                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Searchshown = False
        TxtPc.Focus()

  End Sub
  ''' <summary>
  ''' Opens card payment for a bill with a nonzero net. When Sysc.RepinBill is 1, the TxtRc box must
  ''' be filled first, and focus is sent there instead.
  ''' </summary>
  Private Sub BtnPayCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPayCard.Click
    If Val(Lblnet.Text) = 0 Then Exit Sub


    If Sysc.RepinBill = 1 And Trim(TxtRc.Text) = "" Then
      TxtRc.Focus()
      Exit Sub
    End If
    Panelpaybuttons.Enabled = False
    ' Offers are rechecked before the total, so the net copied into LblBillamtCard below reflects
    ' them.
    CheckOffer()
    Calc_Total()
    BtnPinelab.Visible = True


    ' All pay totals, the pay grid and the cash, credit and balance fields are reset, so each pay
    ' attempt starts from nothing.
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
    ' With m_Counter "NO", no payment panel is shown: the whole net is entered as cash and
    ' collected, and the cash OK handler is run directly.
    If m_Counter = "NO" Then
      TxtCashPaid.Text = Lblnet.Text
      LblColtot.Text = Lblnet.Text
      LblBalancetopay.Text = ""

      BtnCashOk_Click(Me, e)
      Exit Sub
    End If


    PnlSub.Visible = False
    PnlSub2.Visible = True

    FraCardpayment.Visible = True
    BtnCardOk.Focus()
  End Sub

  ''' <summary>
  ''' Same gate and reset as BtnPayCard_Click, but it opens the cash panel (AltCash) and hides
  ''' BtnPinelab. The balance and bill amount start at the full net.
  ''' </summary>
  Private Sub BtnPayOther_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPayOther.Click
    If Val(Lblnet.Text) = 0 Then Exit Sub

    If Sysc.RepinBill = 1 And Trim(TxtRc.Text) = "" Then
      TxtRc.Focus()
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
    ' As in the card path, a "NO" counter takes the full net as cash and finishes through
    ' BtnCashOk_Click without showing AltCash.
    If m_Counter = "NO" Then
      TxtCashPaid.Text = Lblnet.Text
      LblColtot.Text = Lblnet.Text
      LblBalancetopay.Text = ""

      BtnCashOk_Click(Me, e)
      Exit Sub
    End If


    PnlSub.Visible = False
    PnlSub2.Visible = True

    AltCash.Visible = True
    TxtCashPaid.Focus()


  End Sub

  ''' <summary>
  ''' Cancels the cash panel. It blanks both cash boxes and the redeemed, voucher and return labels,
  ''' hides the credit group, and puts the screen back to item entry.
  ''' </summary>
  Private Sub BtnCashExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCashExit.Click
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

  Private Sub TxtCashPaid_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCashPaid.TextChanged
    ' Every edit of the cash amount recomputes the pay total and the balance.
    Calc_PayTotal()
  End Sub


  Private Sub TxtCardpay_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCardpay.GotFocus
    If TxtCardpay.Focused = False Then Exit Sub

    ' The card box is prefilled with the balance still owed, so accepting it pays the remainder by
    ' card.
    TxtCardpay.Text = LblBalancetopay.Text
    Tbxt = TxtCardpay
    CmdA.Tag = "CARD"
  End Sub
  Private Sub TxtCardpay_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCardpay.TextChanged
    Calc_PayTotal()
  End Sub
  ''' <summary>
  ''' Enter takes the barcode of the selected pack row into the product-code box. Both Enter and
  ''' Escape close the pack grid, set Kiti and the "Y" tag on txtUserID, and then send Tab from the
  ''' code box, so its own leave handling runs.
  ''' </summary>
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

  Private Sub BtnCussrch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCussrch.Click
    TxtCreditCode.Text = ""
    ' The box is emptied before m_SrchAcmas so that the search writes its pick into a blank box.
    m_SrchAcmas(TxtCreditCode, "")
    TxtCreditCode.Focus()

  End Sub

  Private Sub TxtCreditCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCreditCode.GotFocus

    Tbxt = TxtCreditCode
    CmdA.Tag = "CREDITCODE"
  End Sub

  Private Sub TxtCreditCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCreditCode.Validating
    ' Leaving for the search or exit button skips the lookup, so the user can look up a code or
    ' back out without a valid one.
    If ActiveControl Is BtnCussrch Or ActiveControl Is BtnCreditExit Then Exit Sub

    ' The text is tried as a mobile number first. On a match the box is rewritten with the account
    ' code; otherwise it is tried as an account code. If neither lookup finds a record, validation
    ' is cancelled.
    CusdataFn.GetAcmasMOBILE(TxtCreditCode.Text, Cusdata, Srv)
    If Cusdata.AcExists Then
      TxtCreditCode.Text = Cusdata.Accod
      LblCreditcode.Text = Cusdata.Acnm
    Else
      CusdataFn.GetAcmas(Trim(TxtCreditCode.Text), Cusdata, Srv)
      If Cusdata.AcExists Then
        LblCreditcode.Text = Cusdata.Cunm
      Else
        e.Cancel = True
      End If

    End If
  End Sub
  Private Sub TxtCreditAmt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCreditAmt.GotFocus
    ' Prefills the credit amount with the balance still owed.
    TxtCreditAmt.Text = LblBalancetopay.Text


    Tbxt = TxtCreditAmt
    CmdA.Tag = "CREDITAMT"
  End Sub
  Private Sub TxtCreditAmt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCreditAmt.Validating
    Calc_PayTotal()
    ' After Calc_PayTotal the entered amount appears on both sides, so the test fails only when
    ' the recalculated balance is negative. For example, an amount of 50 with a balance of -10
    ' gives 50 > 40, which is rejected.
    If Val(TxtCreditAmt.Text) > Val(LblBalancetopay.Text) + Val(TxtCreditAmt.Text) Then
      MsgBox("Invalid Amount")
      e.Cancel = True
      Exit Sub
    End If


  End Sub

  Private Sub BtnCreditOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCreditOk.Click
    ' A nonzero credit needs a customer code; a zero credit can be confirmed without one.
    If Val(TxtCreditAmt.Text) <> 0 And Len(Trim(TxtCreditCode.Text)) = 0 Then
      MsgBox("Credit Code not entered")
      TxtCreditCode.Focus()
      Exit Sub
    End If
    Calc_PayTotal()
    If Val(TxtCreditAmt.Text) > Val(LblBalancetopay.Text) + Val(TxtCreditAmt.Text) Then
      MsgBox("Invalid Amount")
      TxtCreditAmt.Focus()
      Exit Sub
    End If
    ' The credit becomes a pay line under the customer's code, and the customer the bill's, as the
    ' held bill's credit does (CmdPrintHd); the amount box is emptied so it is not counted twice.
    If Val(TxtCreditAmt.Text) <> 0 Then
      TxtCrCode.Text = Trim(TxtCreditCode.Text)
      LblCrcode.Text = LblCreditcode.Text
      Paydt = DgvPay.DataSource
      ' The row holds the code, the name with ' replaced by `, the amount, a fixed 1 and the
      ' amount again, and finally an empty value.
      Paydt.Rows.Add(Trim(TxtCreditCode.Text), Trim(Replace(LblCreditcode.Text, "'", "`")), TransformN(Val(TxtCreditAmt.Text), 10, m_IDecpos, True), TransformN(1, 5, 0, True), TransformN(Val(TxtCreditAmt.Text), 10, m_IDecpos, True), "")
      TxtCreditAmt.Text = ""
      Calc_PayTotal()
    End If
    GrpCredit.Visible = False
    BtnCashOk.Focus()
  End Sub

  Private Sub BtnCreditExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCreditExit.Click
    GrpCredit.Visible = False
    BtnCashOk.Focus()
  End Sub

  Private Sub BtnCredit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCredit.Click
    GrpCredit.Visible = True
    TxtCreditCode.Focus()
  End Sub

  Private Sub TxtCardpay_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCardpay.Validating
    Calc_PayTotal()
    ' Same negative-balance test as the credit amount, applied after the card figure is counted in
    ' Calc_PayTotal.
    If Val(TxtCardpay.Text) > Val(LblBalancetopay.Text) + Val(TxtCardpay.Text) Then
      MsgBox("Invalid Amount")
      e.Cancel = True
      Exit Sub
    End If
  End Sub

  ''' <summary>
  ''' Wired to BtnLeft. It deletes the current item line after a Yes answer (the default is No) and
  ''' is ignored while the edit panel is open.
  ''' </summary>
  Private Sub BtnEsc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLeft.Click
    If PanelEDIT.Visible Then Exit Sub
    If DgvItem.CurrentRow Is Nothing Then Exit Sub

    If MsgBox("Delete " & RnullS(DgvItem.Item(2, DgvItem.CurrentRow.Index).Value), MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then

      ' The void is recorded from column 1 before the row is removed, while the cell can still be
      ' read.
      BilldataFn.Addvoid(RnullS(DgvItem.Item(1, DgvItem.CurrentRow.Index).Value))
      DgvItem.Rows.Remove(DgvItem.CurrentRow)

      ' Offers and totals are rebuilt without the deleted line before the customer display is
      ' refreshed.
      CheckOffer()
      Calc_Total()
      My.Forms.Display.ClearFlex()
      ' With m_Wsport "F", the customer display is cleared and every remaining line is re-added,
      ' numbered from 1. Its balance is net less collected: a net of 250 with 100 collected shows
      ' 150. The offer label shows the offer amount plus the discount.
      If m_Wsport = "F" Then
        For i As Integer = 0 To DgvItem.Rows.Count - 1
          My.Forms.Display.Addtogrid(i + 1, RnullS(DgvItem.Rows(i).Cells("PM_NM").Value), "", rnull(DgvItem.Rows(i).Cells("TRD_QTY").Value), rnull(DgvItem.Rows(i).Cells("TRD_TOT").Value), "")
        Next
        My.Forms.Display.LblNet.Text = Lblnet.Text
        My.Forms.Display.LblBalance.Text = TransformN(Val(Lblnet.Text) - Val(LblColtot.Text), 10, m_IDecpos)
        My.Forms.Display.Lblpaid.Text = TransformN(Val(LblColtot.Text), 10, m_IDecpos)
        My.Forms.Display.LblOffer.Text = TransformN(Val(LblOfferAmt.Text) + Val(Lbldis.Text), 10, m_IDecpos)
      End If

      TxtPc.Focus()
    Else
      TxtPc.Focus()
    End If
  End Sub

  Private Sub BtnRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRight.Click

    F8Pressed()
  End Sub

  Private Sub BtnCreditHdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCreditHdExit.Click
    ' Clears every hold-credit figure, including cash and card, before hiding the group.
    TxtCardPaidHd.Text = ""
    TxtCreditAmtHd.Text = ""
    TxtCreditCodeHd.Text = ""
    LblCreditcodeHd.Text = ""
    TxtCashPaidHd.Text = ""
    GrpCreditH.Visible = False
  End Sub

  Private Sub TxtCreditCodeHd_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCreditCodeHd.GotFocus
    Tbxt = TxtCreditCodeHd
    CmdA.Tag = "CREDITCODEHD"
  End Sub

  Private Sub TxtCreditAmtHd_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCreditAmtHd.GotFocus
    ' Prefills with the held bill's outstanding balance.
    TxtCreditAmtHd.Text = LblBalancetopayHd.Text
    Tbxt = TxtCreditAmtHd
    CmdA.Tag = "CREDITAMTHD"
  End Sub

  Private Sub TxtCreditAmtHd_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCreditAmtHd.TextChanged
    Calc_PayTotalHd()
  End Sub

  Private Sub TxtCreditAmtHd_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCreditAmtHd.Validating
    Calc_PayTotalHd()
    ' As on the main screen, after Calc_PayTotalHd this rejects the amount only when the held
    ' balance is negative.
    If Val(TxtCreditAmtHd.Text) > Val(LblBalancetopayHd.Text) + Val(TxtCreditAmtHd.Text) Then
      MsgBox("Invalid Amount")
      e.Cancel = True
      Exit Sub
    End If
  End Sub

  Private Sub TxtCreditCodeHd_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCreditCodeHd.Validating
    If ActiveControl Is BtncusrchHd Or ActiveControl Is BtnCreditHdExit Then Exit Sub

    ' Same two-step lookup as the main credit code: mobile first, then account code. On a mobile
    ' match the box is rewritten with the account code.
    CusdataFn.GetAcmasMOBILE(Trim(TxtCreditCodeHd.Text), Cusdata, Srv)
    If Cusdata.AcExists Then
      TxtCreditCodeHd.Text = Cusdata.Accod
      LblCreditcodeHd.Text = Cusdata.Cunm
    Else
      CusdataFn.GetAcmas(Trim(TxtCreditCodeHd.Text), Cusdata, Srv)
      If Cusdata.AcExists Then
        LblCreditcodeHd.Text = Cusdata.Acnm

      Else
        e.Cancel = True
      End If

    End If
  End Sub

  Private Sub TxtCardPaidHd_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCardPaidHd.GotFocus
    TxtCardPaidHd.Text = LblBalancetopayHd.Text

    Tbxt = TxtCardPaidHd
    CmdA.Tag = "CARDHD"
  End Sub

  ''' <summary>
  ''' Only checks the code and the amount, then hides the group. The figures stay in the boxes, and
  ''' no pay line is added here.
  ''' </summary>
  Private Sub BtnCreditHdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCreditHdOk.Click
    If Val(TxtCreditAmtHd.Text) <> 0 And Len(Trim(TxtCreditCodeHd.Text)) = 0 Then
      MsgBox("Credit Code not entered")
      TxtCreditCodeHd.Focus()
      Exit Sub
    End If
    Calc_PayTotalHd()
    If Val(TxtCreditAmtHd.Text) > Val(LblBalancetopayHd.Text) + Val(TxtCreditAmtHd.Text) Then
      MsgBox("Invalid Amount")
      TxtCreditAmtHd.Focus()
      Exit Sub
    End If
    GrpCreditH.Visible = False
    CmdPrintHd.Focus()

  End Sub

  Private Sub BtnHdCredit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHdCredit.Click
    ' Earlier credit is cleared before the group opens, and the held total is recomputed so the
    ' balance no longer counts it.
    TxtCreditAmtHd.Text = ""
    TxtCreditCodeHd.Text = ""
    LblCreditcodeHd.Text = ""
    GrpCreditH.Visible = True
    Calc_PayTotalHd()
    TxtCreditCodeHd.Focus()
  End Sub

  Private Sub TxtCardPaidHd_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCardPaidHd.LostFocus
    Calc_PayTotalHd()
  End Sub

  Private Sub TxtCardPaidHd_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCardPaidHd.TextChanged
    Calc_PayTotalHd()
  End Sub

  Private Sub BtncusrchHd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtncusrchHd.Click
    TxtCreditCodeHd.Text = ""
    m_SrchAcmas(TxtCreditCodeHd, "")
    TxtCreditCodeHd.Focus()
  End Sub

  ''' <summary>
  ''' Applies the edit panel to row Currow. Column 3 becomes the edited quantity times the value in
  ''' column 9, and column 6 takes the discount percent.
  ''' </summary>
  Private Sub BtnEditOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditOk.Click
    PanelEDIT.Visible = False
    PnlSub.Enabled = True
    DgvItem.Item(3, Currow).Value = Val(TxtEdQty.Text) * rnull(DgvItem.Item(9, Currow).Value)
    DgvItem.Item(6, Currow).Value = Val(Txtidisper.Text)

    Calc_Total()
    ' The pole line pads the item name with dots and cuts it to 11 characters ("MILK" becomes
    ' "MILK......."), then adds the value in column 8 and the bill net.
    PoleDisplay(Mid(RnullS(DgvItem.Item(2, Currow).Value) & StrDup(11, "."), 1, 11) & " " & TransformN(rnull(DgvItem.Item(8, Currow).Value), 8, m_IDecpos) & "Total....." & TransformN(Val(Lblnet.Text), 10, m_IDecpos), 0)

    TxtPc.Focus()

  End Sub

  Private Sub TxtEdRate_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtEdRate.GotFocus
    Tbxt = TxtEdRate

  End Sub

  Private Sub TxtEdQty_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtEdQty.GotFocus
    Tbxt = TxtEdQty

  End Sub

  ''' <summary>
  ''' Each of the five favourite buttons calls ClearFavflex with its own number, from 1 to 5.
  ''' </summary>
  Private Sub BtnFav1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFav1.Click
    ClearFavflex(1)
  End Sub

  Private Sub BtnFav2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFav2.Click
    ClearFavflex(2)
  End Sub

  Private Sub Btnfav3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnfav3.Click
    ClearFavflex(3)
  End Sub

  Private Sub Btnfav4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnfav4.Click
    ClearFavflex(4)
  End Sub

  Private Sub BtnFav5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFav5.Click
    ClearFavflex(5)
  End Sub

  Private Sub BtnFavOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFavOk.Click
    PanelFav.Visible = False

    ' Only rows whose column-3 count is above zero are added. Each one is looked up by the code in
    ' column 1 and added with that count as the quantity, with no multi-rate, a zero TRD_STID and
    ' no barcode data.
    For i As Integer = 0 To DgvFav.Rows.Count - 1
      If rnull(DgvFav.Item(3, i).Value) > 0 Then
        TxtPc.Text = RnullS(DgvFav.Item(1, i).Value)

        ProDataFn.GetProMas(TxtPc.Text, ProData)
        LblPc.Text = ProData.CPM_NM
        Qty = rnull(DgvFav.Item(3, i).Value)
        Multirate = False
        Stid = 0
        Barcodedata.Barcodeexists = False
        AddtoGrid(DgvItem.Rows.Count - 1)
      End If
    Next
    TxtPc.Focus()

  End Sub

  Private Sub DgvFav_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvFav.CellClick
    ' Column 4 adds one to the row's count and column 5 takes one away. There is no lower bound,
    ' but counts of zero or below are skipped when OK is pressed.
    If e.ColumnIndex = 4 Then
      DgvFav.Item(3, DgvFav.CurrentRow.Index).Value = rnull(DgvFav.Item(3, DgvFav.CurrentRow.Index).Value) + 1
    End If
    If e.ColumnIndex = 5 Then
      DgvFav.Item(3, DgvFav.CurrentRow.Index).Value = rnull(DgvFav.Item(3, DgvFav.CurrentRow.Index).Value) - 1
    End If

  End Sub

  Private Sub BtnPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPlus.Click
    ' Val reads an empty box as 0, so plus turns an empty box into 1 and minus turns it into -1.
    TxtEdQty.Text = Val(TxtEdQty.Text) + 1
  End Sub

  Private Sub BtnMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMinus.Click
    TxtEdQty.Text = Val(TxtEdQty.Text) - 1
  End Sub

  Private Sub ListHold_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListHold.SelectedIndexChanged

  End Sub

  Private Sub TxtPc_TextChanged(sender As Object, e As EventArgs) Handles TxtPc.TextChanged

  End Sub


    Private Sub BtnCashdraw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCashdraw.Click
        ' After opening the drawer, focus goes back to the product-code box for the next scan.
        OpenCashDrawer()
        TxtPc.Focus()
    End Sub

    Private Sub Txtidisper_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtidisper.Validating

        ' A Sysc.MaxCashDisper of 0 means no cap. With a cap of 10, entering 12 clears the box and
        ' holds focus there.
        If Sysc.MaxCashDisper <> 0 And Val(Txtidisper.Text) > Sysc.MaxCashDisper Then
            Txtidisper.Text = ""
            e.Cancel = True
            Exit Sub
        End If

    End Sub


End Class
End Namespace
