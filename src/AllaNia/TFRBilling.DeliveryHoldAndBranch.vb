' Runs the billing form's side panels: sales-return payment cards, home-delivery balance
' collection, redemption adjustment, the rep password gate, reloading held bills from XML files,
' rate-type switching and branch-code checks. Each panel (FrSrpay, FraHd, GrpRep) disables AltTop,
' AltGrid and Altbot or some of them while open, and its close or confirm path enables them again,
' so main bill entry is locked until the panel finishes. Lookups fill shared form records
' (Billdata, Cusdata, ProData, RepData, BRdata) that the next handler reads, so a Validating
' handler must run before the click that uses its result. Rows are rebuilt in SpDt or DgvHd, and
' Calc_Total or Calc_PayTotalHd recomputes totals after every change.
Imports System.IO
Imports System.Xml
Imports DevExpress.XtraEditors

Namespace allaNia
Partial Public Class TFRBilling
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Characters 5 to 14 of the card text are the bill number, e.g. "ABCD0000012345XY" gives
    ''' "0000012345". The Tag keeps the formatted return amount for CmdSrpayPrint_Click. A zero
    ''' amount closes the panel and unlocks the main areas. A non-zero amount leaves the panel open
    ''' so the print button can record the payment.
    ''' </summary>
    Private Sub TxtSrpaycardno_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim Billno As String = Mid(TxtSrpaycardno.Text, 5, 10)
        TxtSrpaycardno.Tag = TransformN(BilldataFn.GET_SALESRETURNFORADJUST(Trim(Billno), Trim(txtBranch.Text), 1), 10, m_IDecpos)
        If Val(TxtSrpaycardno.Tag) = 0 Then
            FrSrpay.Visible = False
            AltTop.Enabled = True
            AltGrid.Enabled = True
            Altbot.Enabled = True
            TxtPc.Focus()
        Else

        End If

    End Sub

    ''' <summary>
    ''' Sends srpayment.rpt straight to the printer with no preview. The report's No parameter gets
    ''' the payment number and its Crno parameter gets the card's bill number.
    ''' </summary>
    Private Sub View_srpay(ByVal Billno As String, ByVal Amt As Double, ByVal Crno As String, ByVal Dt As String)
        Dim TVOBILLVIEW As New Rpt_Viewer
        Dim CRViewer As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        CRViewer.Load(Application.StartupPath & "\Reports\srpayment.rpt")

        CRViewer.SetParameterValue("No", Trim(Billno))
        CRViewer.SetParameterValue("Amt", Trim(TransformN(Amt, 12, m_IDecpos)))
        CRViewer.SetParameterValue("Crno", Trim(Crno))
        CRViewer.SetParameterValue("Date", Trim(Dt))
        ' Prints one copy, not collated, pages 1 through 999.
        CRViewer.PrintToPrinter(1, False, 1, 999)
        CRViewer.Close()
        CRViewer.Dispose()
        TVOBILLVIEW.Dispose()
    End Sub

    ''' <summary>
    ''' Relies on TxtSrpaycardno.Tag, which TxtSrpaycardno_Validating sets. A blank bill number or a
    ''' zero Tag stops here with the panel still open.
    ''' </summary>
    Private Sub CmdSrpayPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Billno As String = Mid(TxtSrpaycardno.Text, 5, 10)
        Dim Billat As String
        If Len(Trim(Billno)) = 0 Then
            Exit Sub
        End If

        If Val(TxtSrpaycardno.Tag) = 0 Then
            MsgBox("Not found")
            Exit Sub

        End If
        ' Records the return amount as an "SR" payment for the logged-in user. The panel is closed
        ' and the main areas are unlocked before the result is checked, so they reopen whether or
        ' not a slip prints.
        Billat = BilldataFn.AddPAYMENT(Billno, Val(TxtSrpaycardno.Tag), "SR", m_LogedinUser)
        AltTop.Enabled = True
        AltGrid.Enabled = True
        Altbot.Enabled = True
        FrSrpay.Visible = False
        ' When AddPAYMENT returns 0 no slip is printed and focus is not moved back to TxtPc.
        If Billat = 0 Then
            Exit Sub
        End If
        View_srpay(Billat, Val(TxtSrpaycardno.Tag), Billno, Format(m_Date, "dd/MM/yyyy"))
        TxtPc.Focus()
    End Sub


    Private Sub txtUserID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserID.TextChanged

    End Sub

    Private Sub TxtSrpaycardno_TextChanged_1(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub TxtHdBillno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Skips the lookup when focus is moving to the close button, so closing an empty panel does
    ''' not show "No pending". GetHdBalance fills the shared Billdata. Both the balance and the
    ''' amount labels start at Netamt, and Calc_PayTotalHd later lowers the balance as payments come
    ''' in.
    ''' </summary>
    Private Sub TxtHdBillno_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If ActiveControl?.Name = "CmdCloseHd" Then Exit Sub
        BilldataFn.GetHdBalance(Trim(TxtHdBillno.Text), m_LogedinUser, Billdata)
        If Billdata.BillExists = False Then
            MsgBox("No pending")
            ' A missing bill, or one with a zero amount, closes the panel through the same handler
            ' as the close button.
            CmdCloseHd_Click(Me, e)
            Exit Sub

        End If
        LblNmHd.Text = Billdata.Cuname
        LblBalancetopayHd.Text = TransformN(Billdata.Netamt, 12, m_IDecpos)
        LblHdAmount.Text = TransformN(Billdata.Netamt, 12, m_IDecpos)
        If Val(LblHdAmount.Text) = 0 Then
            MsgBox("No pending")
            CmdCloseHd_Click(Me, e)
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Opens the home-delivery panel with an empty payment grid and empty fields, and locks main
    ''' entry until CmdPrintHd_Click or CmdCloseHd_Click unlocks it.
    ''' </summary>
    Private Sub BtnHd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FraHd.Visible = True
        ClearHDFlex()
        LblColtotHd.Text = ""
        TxtHdBillno.Text = ""
        TxtCashPaidHd.Text = ""
        LblBalancetopayHd.Text = ""
        LblHdAmount.Text = ""
        TxtHdBillno.Focus()
        AltTop.Enabled = False
        AltGrid.Enabled = False
        Altbot.Enabled = False

    End Sub

    ''' <summary>
    ''' An empty code jumps to cash paid unless Tag is "Y". "Y" marks that focus left on purpose,
    ''' through a search popup or the Up key, and DgvHd_GotFocus clears it again.
    ''' </summary>
    Private Sub TxtSodHd_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        If Len(Trim(TxtSodHd.Text)) = 0 And TxtSodHd.Tag <> "Y" Then
            TxtCashPaidHd.Focus()
        End If

    End Sub

    Private Sub TxtSodHd_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' A blank code is allowed and skips the lookup. An unknown code cancels the focus change,
    ''' opens the account search and tabs on. A known code shows its name and sets quantity to 1.
    ''' </summary>
    Private Sub TxtSodHd_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If Len(Trim(TxtSodHd.Text)) = 0 Then
            Exit Sub
        End If
        CusdataFn.GetAcmas(Trim(TxtSodHd.Text), Cusdata, DbService1)

        If Cusdata.AcExists = False Then
            e.Cancel = True
            TxtSodHd.Tag = "Y"
            If Len(Trim(TxtSodHd.Text)) <> 0 Then
                m_SrchAcmas(TxtSodHd)
                SendKeys.Send("{tab}")
            End If
        Else
            LblSodHd.Text = Cusdata.Acnm
            TxtSodQtyHd.Text = 1

        End If
    End Sub


    Private Sub TxtSodrate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSodrate.TextChanged

    End Sub

    ''' <summary>
    ''' Keeps the rate field out of reach until an account code is entered.
    ''' </summary>
    Private Sub TxtSodRateHd_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        If Len(Trim(TxtSodHd.Text)) = 0 Then
            TxtSodHd.Focus()

        End If


    End Sub

    ''' <summary>
    ''' Up returns to the payment grid, and the "Y" Tag stops TxtSodHd_LostFocus from jumping to
    ''' cash paid on the way.
    ''' </summary>
    Private Sub TxtSodRateHd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Up Then
            TxtSodHd.Tag = "Y"
            DgvHd.Focus()

        End If

    End Sub

    Private Sub TxtSodRateHd_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        ' Line amount = rate × quantity, e.g. 12.5 × 2 = 25, formatted to m_IDecpos decimals.
        LblSodamtHd.Text = TransformN(Val(TxtSodRateHd.Text) * Val(TxtSodQtyHd.Text), 10, m_IDecpos)

    End Sub

    ''' <summary>
    ''' Same guard as the rate field: no account code means focus goes back to the code box.
    ''' </summary>
    Private Sub TxtSodQtyHd_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        If Len(Trim(TxtSodHd.Text)) = 0 Then
            TxtSodHd.Focus()

        End If


    End Sub

    Private Sub TxtSodQtyHd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Up Then
            DgvHd.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Recomputes the amount as the rate field does, then adds the line to the payment grid.
    ''' Leaving the quantity field is the step that commits a line.
    ''' </summary>
    Private Sub TxtSodQtyHd_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        LblSodamtHd.Text = TransformN(Val(TxtSodRateHd.Text) * Val(TxtSodQtyHd.Text), 10, m_IDecpos)
        AddtoHDGrid()

    End Sub


    ''' <summary>
    ''' Each grid edit recomputes the home-delivery payment totals.
    ''' </summary>
    Private Sub DgvHd_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Calc_PayTotalHd()
    End Sub

    Private Sub DgvHd_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        TxtSodHd.Tag = ""
    End Sub

    ''' <summary>
    ''' Enter moves to the next cell instead of the next row.
    ''' </summary>
    Private Sub DgvHd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{Tab}")
        End If

    End Sub

    ''' <summary>
    ''' Recomputes totals both on each keystroke (TextChanged) and on leaving the field, so the
    ''' balance is current before printing.
    ''' </summary>
    Private Sub TxtCashPaidHd_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Calc_PayTotalHd()

    End Sub

    Private Sub TxtCashPaidHd_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Calc_PayTotalHd()
    End Sub

    ''' <summary>
    ''' Leaving for the currency combo skips validation.
    ''' </summary>
    Private Sub TxtCashPaidHd_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If ActiveControl?.Name = "CmbCurrency" Then Exit Sub

    End Sub

    ''' <summary>
    ''' Only a balance above zero blocks saving; a zero or negative balance (overpayment) goes
    ''' through.
    ''' </summary>
    Private Sub CmdPrintHd_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Dt As New DataTable
        Dim SW As New StringWriter()
        Dim RESULT As String = ""

        If Val(LblBalancetopayHd.Text) > 0 Then
            MsgBox("Payment Not Tallying")
            TxtCashPaidHd.Focus()
            Exit Sub

        End If
        TxtPc.Enabled = True
        AltTop.Enabled = True
        Altbot.Enabled = True
        AltGrid.Enabled = True
        ' The payment grid's DataTable is serialized to XML and passed in Billdata.Paydet with the
        ' totals and the bill number.
        Dt = CType(DgvHd.DataSource, DataTable)
        ' DataTable.WriteXml throws when the table has no name. The name also becomes each row's
        ' element name under the DocumentElement root.
        Dt.TableName = "Table"
        Dt.WriteXml(SW)
        Billdata.Paydet = SW.ToString()
        Billdata.Balancetopay = Val(LblBalancetopayHd.Text)
        Billdata.CashPaid = Val(TxtCashPaidHd.Text)
        Billdata.Netamt = Val(LblHdAmount.Text)
        Billdata.Billno = Trim(TxtHdBillno.Text)
        ' UpdateHD returns "OK" on success; any other text is shown as the error, and the bill
        ' stays on screen.
        RESULT = BilldataFn.UpdateHD(Billdata)
        FraHd.Visible = False

        If RESULT <> "OK" Then
            MsgBox(RESULT)
            TxtPc.Focus()
            Exit Sub
        Else
            ' On success prints the receipt for this branch, clears the bill, grid and items, and
            ' resets the customer pole display.
            View_HD(LTrim(Str(Billdata.Billno)), Trim(txtBranch.Text), 1, "HOME DELIVERY PAYMENT")
            ClearAll()
            ClearFlex()
            ClearItems()
            TxtPc.Focus()
            ' Each pole-display line is padded to exactly 20 characters: 20 spaces are appended
            ' and the first 20 kept, e.g. "        NEXT" (12 characters) gains 8 spaces.
            Call PoleDisplay(Mid("        NEXT" + StrDup(20, " "), 1, 20) + Mid("  CUSTOMER PLEASE" + StrDup(20, " "), 1, 20), 0.0)

        End If

    End Sub


    ''' <summary>
    ''' Closes without saving. TxtHdBillno_Validating also calls it when there is nothing pending.
    ''' </summary>
    Private Sub CmdCloseHd_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        TxtPc.Enabled = True
        FraHd.Visible = False
        AltTop.Enabled = True
        Altbot.Enabled = True
        AltGrid.Enabled = True
        TxtPc.Focus()

    End Sub


    Private Sub TxtSodqty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSodqty.TextChanged

    End Sub

    Private Sub BtnRedeem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        FraRedeem.Visible = True
        TxtRedeem.Focus()

    End Sub

    ''' <summary>
    ''' Uses the same characters 5 to 14 bill-number rule as the sales-return card. Cash paid = bill
    ''' − (redeemed + return), e.g. 500 − (120 + 30) = 350. DoEvents lets the redeemed label repaint
    ''' before the sum.
    ''' </summary>
    Private Sub TxtRedeem_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim Billno As String = Mid(TxtRedeem.Text, 5, 10)
        Lblredeemed.Text = TransformN(BilldataFn.GET_REDEEMEDFORADJUST(Trim(Billno), Trim(txtBranch.Text), 1), 10, m_IDecpos)
        Application.DoEvents()
        TxtCashPaid.Text = Val(LblBIllamt.Text) - (Val(Lblredeemed.Text) + Val(LblRtn.Text))
        Calc_PayTotal()
        BtnCashOk.Focus()

    End Sub

    ''' <summary>
    ''' After a Yes (default is No), each row whose TRD_NRT is non-zero gets that value as its
    ''' selling rate. Rows with a zero TRD_NRT keep their rate. Totals are then recomputed.
    ''' </summary>
    Private Sub BtnCost_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If MsgBox("Cost Bill", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            For Each R As DataGridViewRow In DgvItem.Rows
                If rnull(R.Cells("TRD_NRT").Value) <> 0 Then
                    R.Cells("TRD_SRT").Value = TransformN(rnull(R.Cells("TRD_NRT").Value), 10, m_IDecpos)
                End If
            Next

            Calc_Total()
        End If


    End Sub

    Private Sub TxtRedeem_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TxtMob_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtMob.Validating

    End Sub

    ''' <summary>
    ''' An unknown rep code cancels the focus change and opens the rep search. A known code shows
    ''' the rep's name and opens the password group, and grid and bottom entry stay locked until
    ''' BtnOk_Click accepts the password.
    ''' </summary>
    Private Sub TxtRc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtRc.Validating
        Repdatafn.GetRepMas(TxtRc.Text, Me.RepData)
        If RepData.CRM_EXIST = False Then
            e.Cancel = True
            If Len(Trim(TxtRc.Text)) <> 0 Then
                m_srchRepMas(TxtRc)
                SendKeys.Send("{tab}")
            End If
        Else
            LblRc.Text = RepData.CRM_NM
            AltGrid.Enabled = False
            Altbot.Enabled = False
            GrpRep.Visible = True
            TxtDat.Text = ""
            TxtDat.Focus()

        End If

    End Sub

    Private Sub TxtLno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TxtFrq_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtFrq.Validating
        ' Passes the combined quantity, e.g. 5 sold + 1 free = 6, to QtyEdit with the stock id,
        ' the product's CPm_Inv value and the row count.
        If QtyEdit(Stid, Val(TxtQty.Text) + Val(TxtFrq.Text), ProData.CPm_Inv, DgvItem.Rows.Count) = False Then


        End If
    End Sub

    ''' <summary>
    ''' Entering column 1 hides the stock panel. Read-only cells are skipped by sending Tab unless
    ''' LblBIllamt.Tag is "Y". That Tag is cleared on every cell entry, so it suppresses only one
    ''' skip. Errors here, such as having no current cell, are ignored.
    ''' </summary>
    Private Sub DgvItem_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Try
            If e.ColumnIndex = 1 Then FraStock.Visible = False
            If DgvItem.CurrentCell.ReadOnly = True Then
                If LblBIllamt.Tag <> "Y" Then SendKeys.Send("{Tab}")
            End If
            LblBIllamt.Tag = ""



        Catch ex As Exception

        End Try

    End Sub

    Private Sub TxtMob_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtMob.TextChanged

    End Sub


    Private Sub TxtCrCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCrCode.TextChanged

    End Sub

    Private Sub BtnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearch.Click
        TxtCrCode.Text = ""
        ModuleSrch.m_SrchAcmas(TxtCrCode)
        TxtCrCode.Focus()

    End Sub

    ''' <summary>
    ''' Enter loads the chosen hold file from the hold folder under the startup path and rebuilds
    ''' the item grid from each /DocumentElement/Table node. All per-row values are reset first so
    ''' nothing carries over from the previous node.
    ''' </summary>
    Private Sub ListHold_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListHold.KeyDown
        Dim N As Double
        Dim SDIs As Double
        Dim pertsi As Double
        Dim STRT As Double
        Dim SRT As Double
        Dim HXml As New XmlDocument
        If e.KeyCode = Keys.Enter Then
            Hfil = ListHold.Text

            ListHold.Visible = False
            Try
                If Len(Trim(Hfil)) = 0 Then Exit Sub
                HXml.Load(Application.StartupPath & "\hold\" & Hfil)
                ClearFlex()
                Dim nodes As XmlNodeList = HXml.DocumentElement.SelectNodes("/DocumentElement/Table")
                For Each node As XmlNode In nodes
                    STRT = 0
                    pertsi = 0
                    Qty = 0
                    SDIs = 0
                    SRT = 0
                    N = 0
                    Stid = 0
                    TxtPc.Text = Trim(RnullS(node.SelectSingleNode("TRD_PC").InnerText))
                    lblpc.Text = Trim(RnullS(node.SelectSingleNode("PM_NM").InnerText))
                    Qty = rnull(node.SelectSingleNode("TRD_QTY").InnerText)
                    Stid = rnull(node.SelectSingleNode("TRD_STID").InnerText)
                    pertsi = 0
                    ' TRD_FRQ, TRD_DISAMT, TRD_MRP and TRD_SRT are optional. A missing node throws
                    ' on InnerText, the inner Catch swallows it, and the value stays 0. The other
                    ' fields are required: if one is missing, the outer Catch ends the load, keeps
                    ' the rows already added, totals them and shows the error.
                    Try
                        pertsi = rnull(node.SelectSingleNode("TRD_FRQ").InnerText)
                    Catch ex As Exception

                    End Try
                    SDIs = 0


                    Try
                        SDIs = rnull(node.SelectSingleNode("TRD_DISAMT").InnerText)
                    Catch ex As Exception

                    End Try
                    STRT = rnull(node.SelectSingleNode("TRD_TAXAMT").InnerText)
                    N = 0
                    Try
                        N = rnull(node.SelectSingleNode("TRD_MRP").InnerText)
                    Catch ex As Exception

                    End Try
                    ChangedRate = 0
                    Try
                        ChangedRate = rnull(node.SelectSingleNode("TRD_SRT").InnerText)
                    Catch ex As Exception

                    End Try


                    ' Rows whose product code is no longer in the product master are dropped
                    ' without notice. The master also supplies tax percent, unit, inventory value,
                    ' department and TRD_NRT.
                    ProDataFn.GetProMas(TxtPc.Text, ProData)

                    If ProData.CPM_EXIST = True Then
                        ' The first column is the row's position (0, 1, 2 …). Apostrophes in the
                        ' name become backquotes. The amount is rate × quantity, e.g. 45.00 × 2 =
                        ' 90.00.
                        SpDt.Rows.Add(SpDt.Rows.Count, Trim(TxtPc.Text), Trim(Replace(lblpc.Text, "'", "`")), TransformN(Qty, 10, m_Iqtypos), TransformN(pertsi, 10, m_IDecpos), _
                                      TransformN(ChangedRate, 10, m_IDecpos), TransformN(N, 10, m_IDecpos), TransformN(SRT, 10, m_IDecpos), _
                                      TransformN(rnull(ProData.Cpm_Tps), 6, 2), TransformN(ChangedRate * Qty, 10, m_IDecpos), ProData.CPM_UN, Stid, _
                                      ProData.CPm_Inv, SDIs, STRT, ProData.Cpm_Dept, rnull(ProData.CPM_NRT), "", TxtPc.Text)
                    End If

                Next

                ' Totals are recomputed after a full load. The Catch below also recomputes them,
                ' so a partial load still shows correct totals for the rows that were added.
                Calc_Total()
                TxtCrCode.Focus()
            Catch ex As Exception
                Calc_Total()
                MsgBox(ex.Message)
            End Try

        End If
    End Sub

    Private Sub ListHold_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListHold.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Reprices every row that has a product code in column 1, using the rate type chosen in
    ''' CmbRtyp: index 0 takes CPM_SRT, index 1 takes Cpm_Wrt, and any other index takes Cpm_Crt.
    ''' Codes missing from the master keep their rate.
    ''' </summary>
    Private Sub BtnChageRate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnChageRate.Click
        For I As Integer = 0 To DgvItem.Rows.Count - 1
            If Len(Trim(RnullS(DgvItem.Item(1, I).Value))) <> 0 Then
                ProDataFn.GetProMas(Trim(RnullS(DgvItem.Item(1, I).Value)), ProData)
                If ProData.CPM_EXIST = True Then
                    If CmbRtyp.SelectedIndex = 0 Then
                        DgvItem.Rows(I).Cells("TRD_SRT").Value = TransformN(rnull(ProData.CPM_SRT), 9, m_IDecpos)
                    ElseIf CmbRtyp.SelectedIndex = 1 Then
                        DgvItem.Rows(I).Cells("TRD_SRT").Value = TransformN(rnull(ProData.Cpm_Wrt), 9, m_IDecpos)
                    Else
                        DgvItem.Rows(I).Cells("TRD_SRT").Value = TransformN(rnull(ProData.Cpm_Crt), 9, m_IDecpos)
                    End If
                End If
            End If
        Next
        Calc_Total()
    End Sub

    Private Sub FraHd_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub txtBranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
    txtBranch.KeyDown

        Try
            ' F3 opens the branch search for this field; any error from the search is ignored.
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(txtBranch)

            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' An empty or unknown branch cancels the focus change, which keeps the user in the field. The
    ''' branch name is shown only when the code exists. All three branch fields share BRdata, so
    ''' each lookup overwrites the one before it.
    ''' </summary>
    Private Sub txtBranch_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBranch.Validating

        Try
            If Len(Trim(txtBranch.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            BRdataFn.GetBrmas(Trim(txtBranch.Text), Me.BRdata, Me.DbService1)
            If Me.BRdata.BrExists = False Then
                e.Cancel = True

                Exit Sub
            End If
            Me.LblBranch.Text = Me.BRdata.Brnm

        Catch ex As Exception

        End Try

    End Sub

    Private Sub Txtcancbrcod_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txtcancbrcod.KeyDown

        Try
            ' F3 opens the branch search for the cancel-branch field.
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(Txtcancbrcod)

            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub TxtCopybranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCopybranch.KeyDown

        Try
            ' F3 opens the branch search for the copy-branch field.
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(TxtCopybranch)

            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub Txtcancbrcod_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtcancbrcod.Validating

        ' Same rule as txtBranch: the field cannot be left empty or holding an unknown branch.
        Try
            If Len(Trim(Txtcancbrcod.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            BRdataFn.GetBrmas(Trim(Txtcancbrcod.Text), Me.BRdata, Me.DbService1)
            If Me.BRdata.BrExists = False Then
                e.Cancel = True
                Exit Sub
            End If
            Me.Lblcancelbrcod.Text = Me.BRdata.Brnm

        Catch ex As Exception

        End Try

    End Sub

    Private Sub TxtCopybranch_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCopybranch.Validating

        ' Same rule as txtBranch, showing the branch name in LblCopyBranch.
        Try
            If Len(Trim(TxtCopybranch.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            BRdataFn.GetBrmas(Trim(TxtCopybranch.Text), Me.BRdata, Me.DbService1)
            If Me.BRdata.BrExists = False Then
                e.Cancel = True
                Exit Sub
            End If
            Me.LblCopyBranch.Text = Me.BRdata.Brnm

        Catch ex As Exception

        End Try

    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' Compares the trimmed entry with the password from the rep that TxtRc_Validating last
        ' loaded. A match unlocks grid and bottom entry and hides the group. A mismatch keeps them
        ' locked.
        If Trim(TxtDat.Text) = RepData.CRM_PASSWORD Then
            Altbot.Enabled = True
            AltGrid.Enabled = True
            GrpRep.Visible = False
            DgvItem.Focus()
        Else
            MessageBox.Show("Invalid Password")
            TxtDat.Focus()
        End If


    End Sub

    Private Sub TxtSod_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSod.TextChanged

    End Sub

End Class
End Namespace
