' Drives the Billing screen's side panels and shortcuts: cancelling and copying saved bills,
' holding and recalling bills as XML files, collecting payment and checking account credit limits,
' and showing batch stock with a pack breakdown. SetGrid turns the bill grid KtFlex1 into the
' table SpDt. Btnsave_Click writes SpDt to a hold file, and Setdata serialises it with the payment
' and add/less tables into Billdata. BtnPrint_Click checks the bill, then either opens the cash
' panel AltCash or fills a one-line payment itself and goes straight to BtnCashOk_Click.
' Calc_PayTotal recomputes the collected and balance figures from DgvPay, cash paid, return and
' redeemed amounts whenever any of them changes. ClearAll, ClearFlex and ClearItems together reset
' the form for the next bill.
Imports System.ComponentModel
Imports System.IO
Imports System.Xml

Namespace allaNia
Partial Public Class Billing
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Acts only when Billdata holds a bill that an earlier GetBillHead lookup found. BtnCopy_Click
    ''' clears BillExists, so opening the copy panel drops any bill found for cancelling.
    ''' </summary>
    Private Sub BtnCancelOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancelOk.Click
        If Not Billdata.BillExists Then Exit Sub
        If MsgBox("Do you want to Cancel this bill", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then

            Dim Errmessage As String
            ' The type combo is zero-based while bill types start at 1, so index 0 cancels a
            ' type-1 bill.
            Billdata.Billtype = CmbCtype.SelectedIndex + 1
            ' The user passed is the one typed in the panel's user box, not the logged-in user.
            ' The branch comes from the cancel panel's own branch box, which Billing_Load locks to
            ' m_BranchCode when one is set. CancelBill's returned text is shown as is.
            Errmessage = BilldataFn.CancelBill(Billdata, Trim(txtUserID.Text), Txtcancbrcod.Text)
            MsgBox(Errmessage)

        End If
        ' The panel closes whether the answer was Yes or No.
        GrpCancel.Visible = False
        TxtCrCode.Focus()
    End Sub

    ''' <summary>
    ''' Closing the cash panel discards the cash, redeemed and return figures entered there and
    ''' gives product entry back to the grid.
    ''' </summary>
    Private Sub BtnCashExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCashExit.Click
        TxtCashPaid.Text = ""
        Lblredeemed.Text = ""
        LblRtn.Text = ""
        TxtPc.Enabled = True
        AltCash.Visible = False
        KtFlex1.Focus()

    End Sub

    ''' <summary>
    ''' The panel opens prefilled with Billdata.Billno, the number held from the last bill, and with
    ''' both type combos at their first entry.
    ''' </summary>
    Private Sub BtnCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCopy.Click
        GrpCopy.Visible = True
        TxtCno.Text = Billdata.Billno
        CmbCtyp.SelectedIndex = 0
        CmbCtype.SelectedIndex = 0
        LblCopyAmt.Text = ""
        LblCopydate.Text = ""
        Billdata.BillExists = False
        ' The branch box is visible only under branch accounting (see Billing_Load), so otherwise
        ' focus goes straight to the number.
        If TxtCopybranch.Visible Then
            TxtCopybranch.Focus()
        Else
            TxtCno.Focus()
        End If
    End Sub

    Private Sub BtnCopyExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCopyExit.Click
        GrpCopy.Visible = False
        TxtCrCode.Focus()
    End Sub

    ''' <summary>
    ''' TxtCno_Validating keeps focus in the number box while the bill is not found, so this
    ''' normally runs for a number whose header was found. The type index is shifted by 1 to match
    ''' the stored bill types.
    ''' </summary>
    Private Sub BtnCopyOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCopyOk.Click
        GrpCopy.Visible = False
        View_Bill(Trim(TxtCno.Text), TxtCopybranch.Text, (CmbCtyp.SelectedIndex + 1), "DUPLICATE BILL COPY", "")
        TxtCrCode.Focus()
    End Sub

    ''' <summary>
    ''' ClearFlex leaves two rows, the header and one empty entry row, so more than two rows means
    ''' products are already on the bill and a recall would mix bills. With On Error Resume Next, an
    ''' error from Get_hold, such as a missing hold folder, is passed over and the list is still
    ''' shown.
    ''' </summary>
    Private Sub BtnRecall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRecall.Click
        On Error Resume Next
        If KtFlex1.Rows > 2 Then
            MsgBox("Product Exis in Grid") : Exit Sub
        End If
        ListHold.Visible = True
        Get_hold(ListHold)
        ListHold.Focus()
    End Sub

    Private Sub BtnRedeem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnRedeem.Click
        FraRedeem.Visible = True
        TxtRedeem.Focus()
    End Sub

    ''' <summary>
    ''' When a discount voucher value is on the bill, weighing does nothing. Otherwise offers are
    ''' applied before Calc_Total, so the totals include them.
    ''' </summary>
    Private Sub BtnWeight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnWeight.Click
        If Val(lblDisvoucher.Text) <> 0 Then Exit Sub
        CheckOffer()
        Calc_Total()
    End Sub

    Private Sub Btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnsave.Click
        ' Holds the bill: each grid line, with the header fields ListHold_KeyDown reads back,
        ' goes into an XML file in the hold folder, and the screen is cleared for the next bill.
        If Val(LblNet.Text) = 0 Then KtFlex1.Focus() : Exit Sub
        ' SetGrid builds a fresh SpDt, so the header columns added below never pile up across
        ' holds.
        SetGrid()
        ' These header names must match the assignments in the loop below, which fills every one
        ' of them.
        For Each Hc As String In New String() {"TRH_DISPER", "TRH_BILLTYPE", "TRH_PATYPE", "TRH_MOBILE", "TRH_CUCOD", "TRH_REM", "TRH_RC", "TRH_SHIP1", "TRH_SHIP2", "TRH_SHIP3", "TRH_ORNO", "TRH_ORDT", "TRH_OHID", "TRH_RTYP", "TRH_NOTES", "TRH_SONO", "TRH_CURRATE", "TRH_CURCOD", "TRH_CURNAME", "TRH_EXPORT", "TRH_TAX", "TRH_DECPOS"}
            SpDt.Columns.Add(New DataColumn(Hc, GetType(String)))
        Next
        For Each Dr As DataRow In SpDt.Rows
            ' Every line row carries the same header values, so any single row of a held file is
            ' enough to restore the bill's header.
            Dr("TRH_DISPER") = Val(TxtDisper.Text)
            Dr("TRH_BILLTYPE") = CmbBtyp.SelectedIndex
            Dr("TRH_PATYPE") = CmbPaytype.SelectedIndex
            Dr("TRH_MOBILE") = Trim(TxtMob.Text)
            Dr("TRH_CUCOD") = Trim(TxtCrCode.Text)
            Dr("TRH_REM") = Trim(TxtRemark.Text)
            Dr("TRH_RC") = Trim(TxtRc.Text)
            Dr("TRH_SHIP1") = TxtShip1.Text
            Dr("TRH_SHIP2") = TxtShip2.Text
            Dr("TRH_SHIP3") = TxtShip3.Text
            Dr("TRH_ORNO") = Trim(txtorderno.Text)
            ' The order date is written in yyyy-MM-dd form, independent of the display format.
            Dr("TRH_ORDT") = Format(DtpOrdt.Value, "yyyy-MM-dd")
            Dr("TRH_OHID") = rnull(txtorderno.Tag)
            Dr("TRH_RTYP") = CmbRtyp.SelectedIndex
            Dr("TRH_NOTES") = TxtNotes.Text
            Dr("TRH_SONO") = Trim(TxtSoNo.Text)
            Dr("TRH_CURRATE") = Val(TxtCurrate.Text)
            Dr("TRH_CURCOD") = Trim(TxtCurcod.Text)
            Dr("TRH_CURNAME") = LblCurrency.Text
            Dr("TRH_EXPORT") = IIf(ChkExport.Checked, 1, 0)
            Dr("TRH_TAX") = IIf(ChkTax.Checked, 1, 0)
            ' Decpos is stored because a currency can change it; a recalled bill can then format
            ' amounts as it was held.
            Dr("TRH_DECPOS") = Decpos
        Next
        ' The table name becomes the element name in the XML; Setdata names SpDt the same before
        ' serialising it.
        SpDt.TableName = "Table"
        ' CreateDirectory does nothing when the folder already exists, so the first hold also
        ' works.
        Directory.CreateDirectory(Application.StartupPath & "\hold")
        ' A bill recalled from the hold list is written back under its own file name.
        If Len(Trim(Hfil)) = 0 Then Hfil = Trim(txtBranch.Text) & Format(Now, "ddMMyyHHmmss") & ".xml"
        ' A new name is the branch code followed by day, month, two-digit year, hours, minutes and
        ' seconds. Two holds from one branch in the same second get the same name, and WriteXml
        ' replaces an existing file.
        SpDt.WriteXml(Application.StartupPath & "\hold\" & Hfil)
        ' ClearAll also empties Hfil, so the next hold gets a new file name. The grid and the
        ' product entry are cleared by their own routines.
        ClearAll()
        ClearFlex()
        ClearItems()
        TxtMob.Focus()
    End Sub

    ''' <summary>
    ''' Opens the pending branch-order list; F9 in Billing_KeyDown reaches it as well.
    ''' </summary>
    Private Sub CmdCust_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdCust.Click
        Get_Pending()
    End Sub

    Private Sub CmdSr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSr.Click
        FraSr.Visible = True
        TxtCrno.Focus()
    End Sub

    ''' <summary>
    ''' F12 picks the highlighted batch. Its ST_ID goes into Stid, 0 through rnull when the cell is
    ''' empty, and the stock panel closes.
    ''' </summary>
    Private Sub DgStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgStock.KeyDown
        If e.KeyCode = Keys.F12 Then
            If DgStock.CurrentRow Is Nothing Then Exit Sub
            Stid = rnull(DgStock.Rows(DgStock.CurrentRow.Index).Cells("ST_ID").Value)
            FraStock.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Every finished cell edit recomputes the payment totals and the balance.
    ''' </summary>
    Private Sub DgvPay_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvPay.CellEndEdit
        Calc_PayTotal()
    End Sub

    Private Sub DgvPay_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DgvPay.CellValidating

    End Sub

    ''' <summary>
    ''' TxtSod's handlers set Tag to "Y" when the user moves up into this grid. While it is "Y",
    ''' TxtSod_LostFocus leaves an empty account box without jumping to cash paid; entering the grid
    ''' clears that mark.
    ''' </summary>
    Private Sub DgvPay_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DgvPay.GotFocus
        TxtSod.Tag = ""
    End Sub

    ''' <summary>
    ''' Enter in the payment grid moves to the next cell, as Tab does.
    ''' </summary>
    Private Sub DgvPay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvPay.KeyDown
        If e.KeyCode = Keys.Return Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Each time the form is activated it is restored to normal size, even if it was minimised or
    ''' maximised.
    ''' </summary>
    Private Sub Billing_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub Billing_CausesValidationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.CausesValidationChanged

    End Sub

    ''' <summary>
    ''' Closing always needs a Yes. On No, the close is cancelled and the cash panel is hidden, so
    ''' the bill screen is what shows again.
    ''' </summary>
    Private Sub Billing_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If MsgBox("Do You Want to Exit", vbQuestion + vbYesNo + vbDefaultButton2) = vbYes Then
            ' Each half is padded with 20 spaces and then cut to its first 20 characters, so the
            ' pole line is always two 20-character parts.
            PoleDisplay(Mid("       COUNTER" & StrDup(20, " "), 1, 20) & Mid("       CLOSED" & StrDup(20, " "), 1, 20))
            ' Turning off implicit validation stops a box whose Validating handler refuses its
            ' value from holding the form open during the close.
            Me.AutoValidate = Windows.Forms.AutoValidate.Disable
            e.Cancel = False
            ' The status text set in Billing_Load is removed so it does not stay on the main
            ' window after Billing closes.
            Mainform.ToolStripStatusLabel1.Text = ""
        Else
            AltCash.Visible = False
            e.Cancel = True
        End If

    End Sub

    Private Sub Billing_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape first closes the FraSub panel and re-enables the main panel. Only with no
            ' panel open does it ask to leave the screen.
            If FraSub.Visible = True Then
                PanelMain.Enabled = True
                FraSub.Visible = False
                TxtCrCode.Focus()
            Else
                If MsgBox("Do You Want to Exit", vbQuestion + vbYesNo + vbDefaultButton2) = vbYes Then
                    Me.Close()
                Else
                End If
            End If


        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter acts as Tab everywhere except on buttons and grids, where it keeps its own
            ' meaning (DgvPay handles its own Enter).
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then
            Else
                SendKeys.Send("{tab}")
            End If

        ElseIf e.KeyCode = Keys.F1 Then
            ' F1 prints only when there is a net amount; BtnPrint_Click repeats its own checks.
            If Val(LblNet.Text) <> 0 Then
                BtnPrint_Click(Me, e)
            End If

        ElseIf e.KeyCode = Keys.F2 Then
            ' F2 accepts the cash panel only while that panel is open.
            If AltCash.Visible = True Then
                BtnCashOk_Click(Me, e)
            End If

        ElseIf e.KeyCode = Keys.F4 Then
            ' F4 holds the current bill, the same as Alt+C below.
            Btnsave_Click(Me, e)
        ElseIf e.KeyCode = Keys.F9 Then
            CmdCust_Click(Me, e)
        ElseIf e.Alt = True And e.KeyCode = Keys.F10 Then
            If AltCash.Visible = True Then
                BtnRedeem_Click(Me, e)
                TxtRedeem.Focus()
            Else
            End If

        ElseIf e.KeyCode = Keys.F10 Then
            If AltCash.Visible = True Then
                CmdSr_Click(Me, e)
                TxtCrno.Focus()
            Else
            End If
        ElseIf e.KeyCode = Keys.F7 Then
            BtnSub_Click(Me, e)
        ElseIf e.KeyData = (Keys.Alt Or Keys.C) Then
            Btnsave_Click(Me, e)
        End If

    End Sub

    Private Sub Billing_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
    End Sub

    Private Sub Billing_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' The service URL must be set before GET_SETTINGS and every later DbService1 call uses it.
        DbService1.Url = m_URL
        syscFn.GET_SETTINGS(Sysc, DbService1)
        Mainform.ToolStripStatusLabel1.Text = "F5-Customer Last Rate"

        NoPort = False
        NoPoleDisp = False
        NoPort = True

        ' ClearAll runs before ClearFlex; ClearFlex reads the Sysc flags just loaded and the
        ' bill-type combo to size its columns.
        ClearAll()
        ClearFlex()

        ' Each half of the welcome text is cut or padded to 20 characters, as in
        ' Billing_FormClosing.
        PoleDisplay(Mid("     " & m_sFirm & StrDup(20, " "), 1, 20) & Mid("    WELCOMES YOU" & StrDup(20, " "), 1, 20))

        ' The copy format list is filled before its first entry is selected; selecting index 0 on
        ' an empty combo would fail.
        Get_Rpt(CmbCopyFormat)
        CmbCopyFormat.SelectedIndex = 0

        txtBranch.Text = m_DefaultBranch
        LblBranch.Text = ""
        FraSub.BringToFront()

        ' Under branch accounting, the branch boxes of the bill, the copy panel and the cancel
        ' panel are shown. A user tied to a branch through m_BranchCode has all three locked to
        ' it, each name looked up with GetBrmas. m_Stockcheck is taken from that branch's record.
        If m_Sysc.BranchAccounting = True Then
            LblBranch.Visible = True
            txtBranch.Visible = True
            LblBranchCap.Visible = True
            Lblcopybranchcaption.Visible = True
            Lblcapcancel.Visible = True
            TxtCopybranch.Visible = True
            Txtcancbrcod.Visible = True
            Lblcancelbrcod.Visible = True
            LblCopyBranch.Visible = True

            If Len(Trim(m_BranchCode)) <> 0 Then
                txtBranch.ReadOnly = True
                txtBranch.Text = m_BranchCode
                BRdataFn.GetBrmas(txtBranch.Text, BRdata, DbService1)
                LblBranch.Text = BRdata.Brnm
                m_Stockcheck = BRdata.StockCheck
                txtBranch.TabStop = False

                TxtCopybranch.ReadOnly = True
                TxtCopybranch.Text = m_BranchCode
                ' BRdata is refilled by each GetBrmas call, so it ends with the cancel box's
                ' branch; all three are set to the same code, so the record is that branch's.
                BRdataFn.GetBrmas(TxtCopybranch.Text, BRdata, DbService1)
                LblCopyBranch.Text = BRdata.Brnm
                TxtCopybranch.TabStop = False

                Txtcancbrcod.ReadOnly = True
                Txtcancbrcod.Text = m_BranchCode
                BRdataFn.GetBrmas(Txtcancbrcod.Text, BRdata, DbService1)
                Lblcancelbrcod.Text = BRdata.Brnm
                Txtcancbrcod.TabStop = False
            End If
            ' A user with m_UserBranch set cannot even enter the three branch boxes.
            If Len(Trim(m_UserBranch)) <> 0 Then
                txtBranch.Enabled = False
                TxtCopybranch.Enabled = False
                Txtcancbrcod.Enabled = False
            End If


        Else
            ' Without branch accounting every box takes the default branch, and BRdata is loaded
            ' once for it; later code reads BRdata.Brcashier and similar fields from it.
            txtBranch.Text = m_DefaultBranch

            TxtCopybranch.Text = m_DefaultBranch
            Txtcancbrcod.Text = m_DefaultBranch
            BRdataFn.GetBrmas(txtBranch.Text, BRdata, DbService1)
        End If
        ' Branch validation runs once for the prefilled code with Nothing for the event arguments,
        ' so anything there that uses e would fail on this call.
        txtBranch_Validating(Me, Nothing)
        ' Without tax the tax caption and total are hidden; ClearFlex hides the tax columns in the
        ' grid on the same setting.
        If Sysc.Tax = 0 Then
            LblTaxCaption.Visible = False
            LblTax.Visible = False
        End If


        ' Each BringToFront puts its panel above the ones before it, so the cancel panel ends up
        ' on top when panels overlap.
        FraPending.BringToFront()
        AltCash.BringToFront()
        GrpCusrate.BringToFront()
        GrpCopy.BringToFront()
        GrpCancel.BringToFront()

        ' User type 0 gets every right. Other users get the rights stored for the "Billing"
        ' screen.
        If m_UserTyp = 0 Then
            With Userdata
                .Add = True
                .Edit = True
                .delete = True
                .View = True
            End With
        Else
            ' Rights come from the stored privileges of this user for the "Billing" screen under
            ' the INVTRN group.
            UserdataFn.LoadPrivileges(m_LogedinUser, "Billing", "INVTRN", Userdata)

        End If

        ' The cancel button follows the Add right, not the delete right.
        If Userdata.Add = False Then
            BtnCancel.Enabled = False
        End If

        ' The copy button follows the delete right.
        If Userdata.delete = False Then
            BtnCopy.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The payment totals are recomputed both while cash is typed and when the box is left, so the
    ''' balance label always follows the box.
    ''' </summary>
    Private Sub TxtCashPaid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCashPaid.LostFocus
        Calc_PayTotal()
    End Sub

    Private Sub TxtCashPaid_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCashPaid.TextChanged
        Calc_PayTotal()
    End Sub

    Private Sub TxtCashPaid_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCashPaid.Validating
        If Me.ActiveControl?.Name = "CmbCurrency" Then
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Moving to the type combo skips the lookup, so the bill type can be changed before the number
    ''' is checked. Leaving for the exit button, or validating while the panel is hidden, also skips
    ''' it.
    ''' </summary>
    Private Sub TxtCno_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCno.Validating
        If ActiveControl Is CmbCtyp Then
            Exit Sub
        End If
        If Me.ActiveControl?.Name = "BtnCopyExit" Or GrpCopy.Visible = False Then
            Exit Sub
        End If
        Billdata.Billno = Trim(TxtCno.Text)
        ' Str puts a leading space before a positive number, which Trim removes; index 1 gives the
        ' type text "2".
        Billdata.Billtype = Trim(Str(CmbCtyp.SelectedIndex + 1))
        ' The lookup uses the copy panel's branch, not the billing branch.
        BilldataFn.GetBillHead(Billdata, TxtCopybranch.Text)
        If Billdata.BillExists = True Then
            LblCopyAmt.Text = TransformN(Billdata.Netamt, 12, m_IDecpos, True, "")
            LblCopydate.Text = Format(Billdata.BillDate, "dd/MM/yyyy")
        Else
            ' A bill that is not found keeps focus in the number box without a message.
            e.Cancel = True
        End If
    End Sub

    Private Sub TxtCrCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCrCode.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' For bill types 0 and 2, F3 searches accounts of type CA, BA or SD. For any other
            ' type it searches branches other than the billing branch, with single quotes doubled
            ' so the code stays a valid SQL literal.
            If CmbBtyp.SelectedIndex = 0 Or CmbBtyp.SelectedIndex = 2 Then
                m_SrchAcmas(TxtCrCode, "(ac_untyp='CA' or ac_untyp='BA' or ac_untyp='SD')")
            Else
                m_SrchBranch(TxtCrCode, "br_cod<>'" & Replace(Trim(txtBranch.Text), "'", "''") & "'")
            End If

        End If
    End Sub

    Private Sub TxtCrno_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCrno.TextChanged

    End Sub

    Private Sub TxtCrno_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCrno.Validating
        Dim tmp As String
        ' The first four characters of the scanned return slip are dropped and up to ten after
        ' them are taken as the return number; "ABCD000123" gives "000123". Setdata reads Srno the
        ' same way.
        tmp = Mid(TxtCrno.Text, 5, 10)
        LblRtn.Text = TransformN(BilldataFn.GET_SALESRETURNFORADJUST(Trim(tmp), Trim(txtBranch.Text), 1), 10, m_IDecpos, True, "")
        ' Cash paid is reset to whatever the return and redemption leave unpaid: a bill of 500
        ' with 50 redeemed and 120 returned gives 330.
        TxtCashPaid.Text = Val(LblBIllamt.Text) - (Val(Lblredeemed.Text) + Val(LblRtn.Text))
        Calc_PayTotal()
        BtnCashOk.Focus()
    End Sub

    Private Sub TxtPc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPc.TextChanged

    End Sub

    Private Sub TxtRc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRc.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_srchRepMas(TxtRc)
        End If
    End Sub

    Private Sub TxtRc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtRc.Validating
        ' Leaving for the exit or customer button skips the salesman check.
        If ActiveControl Is btnexit Or ActiveControl Is CmdCust Then
            Exit Sub
        End If
        Repdatafn.GetRepMas(TxtRc.Text, RepData)

        ' An unknown salesman code keeps focus. When the box is not blank, the search opens and a
        ' Tab is sent to move on after a pick; a blank code simply stays.
        If RepData.CRM_EXIST = False Then
            e.Cancel = True
            If Len(Trim(TxtRc.Text)) <> 0 Then
                m_srchRepMas(TxtRc)
                SendKeys.Send("{tab}")
            End If

        Else
            LblRc.Text = RepData.CRM_NM
        End If
    End Sub

    Private Sub TxtRedeem_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtRedeem.Validating
        Dim tmp As String
        ' The redeem slip is read like the return slip: characters five to fourteen are the
        ' number, which Setdata stores as RedeemNo.
        tmp = Mid(TxtRedeem.Text, 5, 10)
        Lblredeemed.Text = TransformN(BilldataFn.GET_REDEEMEDFORADJUST(Trim(tmp), Trim(txtBranch.Text), 1), 10, m_IDecpos, True, "")
        ' DoEvents lets the redeemed label repaint before cash paid is recomputed.
        Application.DoEvents()
        TxtCashPaid.Text = Val(LblBIllamt.Text) - (Val(Lblredeemed.Text) + Val(LblRtn.Text))
        Calc_PayTotal()
        BtnCashOk.Focus()

    End Sub

    Private Sub TxtSod_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSod.KeyDown
        ' Up arrow marks the move with Tag "Y" so TxtSod_LostFocus does not send focus on to cash
        ' paid.
        If e.KeyCode = Keys.Up Then
            TxtSod.Tag = "Y"
            DgvPay.Focus()

        ElseIf e.KeyCode = Keys.F3 Then
            m_SrchAcmas(TxtSod, "(ac_untyp='CA' or ac_untyp='BA' or ac_untyp='SD')")
        End If
    End Sub

    Private Sub TxtSod_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSod.LostFocus
        ' An empty account box, left by any way other than the up-arrow move, sends focus to cash
        ' paid, skipping quantity and rate.
        If Len(Trim(TxtSod.Text)) = 0 And TxtSod.Tag <> "Y" Then
            TxtCashPaid.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub TxtSod_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtSod.Validating
        ' A blank account means no further payment line, so focus goes to cash paid without any
        ' check.
        If Len(Trim(TxtSod.Text)) = 0 Then
            TxtCashPaid.Focus()
            Exit Sub
        End If
        CusdataFn.GetAcmas(Trim(TxtSod.Text), Cusdata, DbService1)
        ' An unknown account keeps focus; Tag is set to "Y" so the search dialog taking focus does
        ' not trigger the jump to cash paid, and a Tab is sent after the search.
        If Cusdata.AcExists = False Then
            e.Cancel = True
            TxtSod.Tag = "Y"
            If Len(Trim(TxtSod.Text)) <> 0 Then
                m_SrchAcmas(TxtSod, "(ac_untyp='CA' or ac_untyp='BA' or ac_untyp='SD')")
                SendKeys.Send("{tab}")
            End If
        Else
            ' Only CA, BA and SD accounts may be used as payment accounts; any other type is
            ' refused silently.
            If Cusdata.AcUntyp <> "CA" And Cusdata.AcUntyp <> "BA" And Cusdata.AcUntyp <> "SD" Then
                e.Cancel = True
            Else
                Dim O_B As Double
                ' The credit check runs only for accounts with a nonzero limit. The balance is
                ' fetched at the working date and branch, and this bill's net is added. With a
                ' limit of 10000, a balance of 9500 and a net of 800, 10300 exceeds the limit and
                ' the account is refused.
                If Cusdata.Adcrllimit <> 0 Then
                    O_B = DbService1.fDGetbalance(m_Constring, Trim(TxtSod.Text), Format(m_Date, "yyyy-MM-dd"), Trim(txtBranch.Text), "app_user", "<password>")
                    O_B += Val(LblNet.Text)
                    If O_B > Cusdata.Adcrllimit Then
                        MsgBox("Outsanding Limit Exceeds" & " " & "- Outsanding is " & Trim(TransformN(O_B, 12, m_IDecpos, True, "")) & _
                                " " & "Limit is " & Trim(TransformN(Cusdata.Adcrllimit, 12, m_IDecpos, True, "")))
                        e.Cancel = True
                        Exit Sub
                    End If
                End If

                LblSod.Text = Cusdata.Acnm
                ICardno = ""
                ' For account code "C" a card number is asked for repeatedly until something other
                ' than blanks is entered, then cut to its first 20 characters after trimming.
                If UCase(Trim(TxtSod.Text)) = "C" Then
                    Do While True
                        ICardno = InputBox("Card No.", "", "")
                        ' Len returns an integer, and any nonzero length counts as True here.
                        If Len(Trim(ICardno)) Then
                            Exit Do
                        End If
                    Loop
                    ICardno = Trim(Mid(ICardno, 1, 20))
                End If
                ' Each new payment line starts with a quantity of 1.
                TxtSodqty.Text = 1

            End If
        End If
    End Sub

    Private Sub TxtSodqty_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSodqty.GotFocus
        ' With no account chosen, the quantity box is skipped for cash paid.
        If Len(Trim(TxtSod.Text)) = 0 Then
            TxtCashPaid.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub TxtSodqty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSodqty.KeyDown
        If e.KeyCode = Keys.Up Then
            DgvPay.Focus()
        End If
    End Sub

    Private Sub TxtSodqty_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtSodqty.Validating

    End Sub

    Private Sub TxtSodrate_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSodrate.GotFocus

        If Len(Trim(TxtSod.Text)) = 0 Then
            TxtCashPaid.Focus()
            Exit Sub

        Else
            ' An empty or zero rate is prefilled with the balance still to pay, so accepting it
            ' settles the rest of the bill.
            If Val(TxtSodrate.Text) = 0 Then
                TxtSodrate.Text = LblBalancetopay.Text
            End If
        End If
    End Sub

    Private Sub TxtSodrate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSodrate.KeyDown
        If e.KeyCode = Keys.Up Then
            TxtSod.Tag = "Y"
            DgvPay.Focus()
        End If
    End Sub

    Private Sub TxtSodrate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtSodrate.Validating
        ' The line amount is rate times quantity, and AddtoPayGrid then takes the entered line
        ' into the payment grid.
        LblSodamt.Text = TransformN(Val(TxtSodrate.Text) * Val(TxtSodqty.Text), 10, m_IDecpos, True, "")
        AddtoPayGrid()
    End Sub

    Private Sub txtBranch_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles txtBranch.GiveFeedback

    End Sub

    Private Sub txtPassword_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPassword.Validating
        ' A blank password, or one that does not match Userdata.UsrPwd, keeps focus in the box.
        If Len(Trim(txtPassword.Text)) = 0 Then
            e.Cancel = True
        Else
            If Trim(txtPassword.Text) <> Userdata.UsrPwd Then
                e.Cancel = True
            Else

            End If
        End If
    End Sub

    Private Sub txtUserID_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtUserID.Validating

    End Sub

    Private Sub ClearFlex()
        KtFlex1.CellFontSize = 9
        KtFlex1.FixedRows = 0 : KtFlex1.BackColorFixed = &H404000
        ' Dropping to zero rows and then setting two with one fixed leaves a header row and a
        ' single empty entry row; BtnRecall_Click treats more than two rows as a bill in progress.
        KtFlex1.Rows = 0
        KtFlex1.Clear()
        KtFlex1.Rows = 2 : KtFlex1.FixedRows = 1
        ' The grid has 35 columns, many of them hidden by a width of 0. They carry line data that
        ' SetGrid reads by position, such as stock ID, cost rate, pack size and product ID.
        KtFlex1.Cols = 35
        KtFlex1.ColWidth(0) = 500
        KtFlex1.ColWidth(1) = 1500
        KtFlex1.ColWidth(2) = 6000
        KtFlex1.ColWidth(3) = 1200
        KtFlex1.ColWidth(4) = 1200 'pack
        KtFlex1.ColWidth(5) = 1200
        ' Free quantity shows only when billing allows it; discount % and discount amount show
        ' only when discount is enabled in billing.
        If Sysc.FreeinBilling = False Then
            KtFlex1.ColWidth(5) = 0
        End If
        KtFlex1.ColWidth(6) = 1200
        KtFlex1.ColWidth(7) = 1200
        KtFlex1.ColWidth(8) = 800

        If Sysc.Discountinbilling = False Then
            KtFlex1.ColWidth(8) = 0
        End If
        KtFlex1.ColWidth(9) = 1200
        ' Bill type 1 hides discount % and tax %, and below it also skips the rate column during
        ' entry.
        If CmbBtyp.SelectedIndex = 1 Then
            KtFlex1.ColWidth(8) = 0
            KtFlex1.ColWidth(9) = 0
        End If
        KtFlex1.ColWidth(10) = 1200
        KtFlex1.ColWidth(11) = 0
        KtFlex1.ColWidth(12) = 0
        KtFlex1.ColWidth(13) = 1200
        If Sysc.Discountinbilling = False Then
            KtFlex1.ColWidth(13) = 0
        End If
        KtFlex1.ColWidth(14) = 0
        KtFlex1.ColWidth(15) = 0
        KtFlex1.ColWidth(16) = 0
        KtFlex1.ColWidth(17) = 0
        ' The remark column is widened only when remarks are enabled in billing; otherwise it
        ' stays hidden but still goes into TRD_DES.
        If Sysc.RemarkinBilling = True Then
            KtFlex1.ColWidth(17) = 2500
        End If
        KtFlex1.ColWidth(18) = 0
        KtFlex1.ColWidth(19) = 0
        KtFlex1.ColWidth(20) = 0
        KtFlex1.ColWidth(21) = 0
        KtFlex1.ColWidth(22) = 0
        KtFlex1.ColWidth(23) = 0
        KtFlex1.ColWidth(24) = 0
        KtFlex1.ColWidth(25) = 0
        KtFlex1.ColWidth(26) = 0
        KtFlex1.ColWidth(27) = 0
        KtFlex1.ColWidth(28) = 0
        KtFlex1.ColWidth(29) = 0
        KtFlex1.ColWidth(30) = 0 : KtFlex1.ColWidth(31) = 0 : KtFlex1.ColWidth(32) = 0 : KtFlex1.ColWidth(33) = 0 : KtFlex1.ColWidth(34) = 0
        KtFlex1.TextMatrix(0, 0) = "Sn"
        KtFlex1.TextMatrix(0, 1) = "Code"
        KtFlex1.TextMatrix(0, 2) = "Product                 "
        KtFlex1.TextMatrix(0, 3) = "Qty"
        KtFlex1.TextMatrix(0, 4) = "PACK"
        KtFlex1.TextMatrix(0, 5) = "Free"
        KtFlex1.TextMatrix(0, 6) = "Rate"
        KtFlex1.TextMatrix(0, 7) = "M.R.P"
        KtFlex1.TextMatrix(0, 8) = "Disc%"
        KtFlex1.TextMatrix(0, 9) = "Tax%"
        KtFlex1.TextMatrix(0, 10) = "Amount"
        KtFlex1.TextMatrix(0, 11) = "STID"
        KtFlex1.TextMatrix(0, 12) = "INV"
        KtFlex1.TextMatrix(0, 13) = "Dis.Amount"
        KtFlex1.TextMatrix(0, 14) = "Tax Amount"
        KtFlex1.TextMatrix(0, 15) = "Dept"
        KtFlex1.TextMatrix(0, 16) = "NRT"
        KtFlex1.TextMatrix(0, 17) = "Remark"
        KtFlex1.TextMatrix(0, 18) = "Ocod"
        KtFlex1.TextMatrix(0, 19) = "Cess"
        KtFlex1.TextMatrix(0, 20) = "Cess2"
        KtFlex1.TextMatrix(0, 21) = "Art"
        KtFlex1.TextMatrix(0, 22) = "Cessamt"
        KtFlex1.TextMatrix(0, 23) = "PMID"
        KtFlex1.TextMatrix(0, 24) = "PMUN"
        KtFlex1.TextMatrix(0, 25) = "STOCK"
        KtFlex1.TextMatrix(0, 26) = "SPACK"
        KtFlex1.TextMatrix(0, 27) = "SDSHID"
        KtFlex1.TextMatrix(0, 28) = "SDID"
        KtFlex1.TextMatrix(0, 29) = "JOBID"
        ' This runs after the widths above, so a tax-free setup hides MRP, tax % and tax amount
        ' whatever was set earlier.
        If Sysc.Tax = 0 Then
            KtFlex1.ColWidth(7) = 0
            KtFlex1.ColWidth(9) = 0
            KtFlex1.ColWidth(14) = 0
        End If
        KtFlex1.ColAlignment(1) = 1
        KtFlex1.ColAlignment(2) = 1

        KtFlex1.ValidChar = Module1.Valid_string
        ' SkipCol lists two-digit column numbers that the cursor passes over, so entry normally
        ' stops at rate, discount and remark.
        KtFlex1.SkipCol = "00,01,02,03,04,05,07,09,10"
        If CmbBtyp.SelectedIndex = 1 Then
            KtFlex1.SkipCol = KtFlex1.SkipCol & ",06"
        End If
        KtFlex1.Refresh()
        KtFlex1.ColFormat(1, Flexsg.sgFormat.General, 25, 0)
        ' Quantity and free columns take m_Iqtypos decimals, rate takes m_IDecpos, and discount %
        ' allows 6 characters with 2 decimals.
        KtFlex1.ColFormat(3, Flexsg.sgFormat.Numeric, 12, Module1.m_Iqtypos)
        KtFlex1.ColFormat(5, Flexsg.sgFormat.Numeric, 12, Module1.m_Iqtypos)

        KtFlex1.ColFormat(6, Flexsg.sgFormat.Numeric, 12, Module1.m_IDecpos)
        KtFlex1.ColFormat(8, Flexsg.sgFormat.Numeric, 6, 2)
        KtFlex1.ColFormat(17, Flexsg.sgFormat.General, 100, 0)
        ' Totals are recomputed for the empty grid, and the cursor is put on the entry row.
        Calc_Total()
        KtFlex1.Row = 1
        KtFlex1.Tag = ""
    End Sub

    Sub m_srchpromasBILL(ByVal Pctrl As System.Windows.Forms.Control)
        Dim Strsql As String
        Dim Strhead As String
        Dim strOutput(6) As String
        Dim srch As New Search_FrmNew
        ' Without part numbers the search lists name, company, rates and barcode, keyed on name.
        ' With part numbers it lists part number, name, stock in this branch, rates and rack,
        ' keyed on the barcode field. In both, items with pm_inv 3 are left out.
        If Sysc.Partno = 0 Then
            Strsql = "SELECT max(pm_nm) pm_nm ,max(cm_nm) cm_nm,max(str(pm_srt,9,2)) pm_srt,max(str(pm_mrp,9,2)) pm_mrp,max(pm_barcode) pm_mbcod, max(pm_cod) pm_cod FROM promas with (nolock) LEFT JOIN commas ON (PM_CC=CM_COD) where isnull(pm_inv,0)<>3 "
            Strhead = "Name                                 |Company                             |Se.Rate   |M.R.P     |M.Barcode       |Code        "
            strOutput(0) = "pm_nm"
            strOutput(1) = "cm_nm"
            strOutput(2) = "pm_srt"
            strOutput(3) = "pm_mrp"
            strOutput(4) = "pm_mbcod"
            strOutput(5) = "pm_cod"

            srch.RtnControl = Pctrl
            ' The count argument is the last filled index of strOutput: 5 here and 6 in the
            ' part-number search.
            srch.SearchData(Strsql, "pm_nm", "pm_nm", Pctrl.Text, 5, Strhead, strOutput, "D", "pm_cod", 0)

        Else
            ' The branch ID is read from txtBranch.Tag through Val, so it enters the SQL as a
            ' number; an empty tag gives 0.
            Strsql = "SELECT max(pm_barcode) pm_barcode,max(pm_nm) pm_nm ,MAX(ISNULL(VST_QTY,0)) Stock,max(str(pm_srt,9,2)) pm_srt,max(str(pm_crt,9,2)) pm_crt,max(VBK_RACKNO) RACK, max(pm_cod) pm_cod FROM promas with (nolock) LEFT JOIN VIEWBRSTOCK ON (PM_ID=VST_PMID AND VST_BRID=" & Val(txtBranch.Tag) & ") where isnull(pm_inv,0)<>3 "
            Strhead = "Part No                        |Name                                 |Stock            |Se.Rate   |C.Price     |Rack         |Code        "
            strOutput(0) = "pm_barcode"
            strOutput(1) = "pm_nm"
            strOutput(2) = "Stock"
            strOutput(3) = "pm_srt"
            strOutput(4) = "pm_crt"
            strOutput(5) = "RACK"
            strOutput(6) = "pm_cod"
            srch.RtnControl = Pctrl
            srch.Width = Me.Width
            srch.SearchData(Strsql, "pm_barcode", "pm_barcode", Pctrl.Text, 6, Strhead, strOutput, "D", "pm_cod", 0)
        End If

        ' The dialog returns its pick into Pctrl through RtnControl.
        srch.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opt, Id and the product code in TxtPc select the batches that GetStockshow loads for the
    ''' billing branch. Kept batches are shown in DgStock, and their total stock goes to LblStock
    ''' and columns 32 and 25 of the current grid row. Multirate is raised when two kept batches
    ''' differ in selling rate.
    ''' </summary>
    Private Sub Showstock(Opt, Id)
        Dim Dt As New DataTable
        Dim mDt As New DataTable
        Dim PSRT As Double

        DgStock.Refresh()
        mDt = New DataTable
        Tstock = 0
        TUstock = 0
        Multirate = False
        BilldataFn.GetStockshow(TxtPc.Text, Opt, Dt, Id, Trim(txtBranch.Text))
        mDt.Columns.Add(New DataColumn("ST_BN", GetType(String)))
        mDt.Columns.Add(New DataColumn("ST_EXP", GetType(String)))
        mDt.Columns.Add(New DataColumn("ST_QTY", GetType(String)))
        mDt.Columns.Add(New DataColumn("ST_SRT", GetType(String)))
        mDt.Columns.Add(New DataColumn("ST_MRP", GetType(String)))
        mDt.Columns.Add(New DataColumn("ST_ID", GetType(String)))
        mDt.Columns.Add(New DataColumn("ST_BARCODE", GetType(String)))
        mDt.Columns.Add(New DataColumn("ST_DT", GetType(String)))

        DgStock.DataSource = mDt

        PSRT = 0
        For Each Columns As DataRow In Dt.Rows
            ' A batch whose expiry is one of the two values tested here is kept whatever the date.
            ' Any other expiry on or before m_Date skips the row. Both sides are yyyy-MM-dd
            ' strings, whose text order matches date order.
            If Not (Format(Rnulld(Columns.Item("ST_EXP")), "yyyy-MM-dd") = "1900-01-01") And Not (Format(Rnulld(Columns.Item("ST_EXP")), "yyyy-MM-dd") = "1899-12-31") Then
                If Format(Columns.Item("ST_EXP"), "yyyy-MM-dd") <= Format(m_Date, "yyyy-MM-dd") Then
                    GoTo Nxtd
                End If
            End If
            ' PSRT holds the previous kept batch's rate. A difference from the current one sets
            ' Multirate, so rates 10, 10 and 12 set it on the third batch.
            If PSRT = 0 Then PSRT = rnull(Columns.Item("ST_SRT"))
            If PSRT <> rnull(Columns.Item("st_srt")) Then Multirate = True
            PSRT = rnull(Columns.Item("ST_SRT"))
            TUstock = TUstock + rnull(Columns.Item("ST_QTY"))
            mDt.Rows.Add(RnullS(Columns.Item("ST_BN")), RnullS(Columns.Item("ST_EXP")), TransformN(rnull(Columns.Item("ST_QTY")), 10, 3, True, ""), TransformN(rnull(Columns.Item("ST_SRT")), 10, m_IDecpos, True, ""), TransformN(rnull(Columns.Item("ST_mrp")), 10, m_IDecpos, True, ""), rnull(Columns.Item("ST_ID")), RnullS(Columns.Item("ST_BARCODE")), Format(Rnulld(Columns.Item("ST_DT")), "dd/MM/yyyy"))
Nxtd:
        Next
        LblStock.Text = TransformN(TUstock, 8, 0, True, "")
        ' The tag keeps the unformatted total for code that needs the number rather than the
        ' display text.
        LblStock.Tag = TUstock
        ' The line's column 32 holds the stock its quantity is checked against (Packdisplay).
        KtFlex1.TextMatrix(KtFlex1.Row, 32) = TUstock

        DgStock.EnableHeadersVisualStyles = False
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
            .Item("ST_EXP").Visible = False

            .Item("ST_QTY").Width = 100
            .Item("ST_QTY").HeaderText = ".Qty"
            .Item("ST_QTY").DisplayIndex = 2
            .Item("ST_QTY").ReadOnly = True
            .Item("ST_QTY").HeaderCell.Style.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_QTY").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            .Item("ST_QTY").DefaultCellStyle.Format = "N3"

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

            .Item("ST_BARCODE").Width = 70
            .Item("ST_BARCODE").HeaderText = "Batch"
            .Item("ST_BARCODE").DisplayIndex = 0
            .Item("ST_BARCODE").Visible = False
            .Item("ST_DT").HeaderText = "Date"
        End With
        Dim ConvCffr1b, RemCffr1b, ConvCffr2b As Double
        Dim RPacs As String
        ConvCffr1b = 0
        RemCffr1b = 0
        ConvCffr2b = 0
        ' The on-hand quantity is split across the three pack sizes, largest first. Each step
        ' divides what the larger packs leave by the next size, using ConInt, and a zero size is
        ' skipped. Only one of the three blocks runs, the one whose size is strictly largest; if
        ' the largest size is tied, none runs, all counts stay 0 and the text below becomes "NIL".
        If ProData.CPM_UN > ProData.CPM_Q1 And ProData.CPM_UN > ProData.CPM_Q2 Then
            ConvCffr1b = ConInt(TUstock / ProData.CPM_UN)
            If ProData.CPM_Q1 > ProData.CPM_Q2 Then
                RemCffr1b = ConvCffr1b * ProData.CPM_UN
                RemCffr1b = TUstock - RemCffr1b
                RemCffr1b = ConInt(RemCffr1b / ProData.CPM_Q1)
                If ProData.CPM_Q2 <> 0 Then
                    ConvCffr2b = ConvCffr1b * ProData.CPM_UN
                    ConvCffr2b = ConvCffr2b + (RemCffr1b * ProData.CPM_Q1)
                    ConvCffr2b = TUstock - ConvCffr2b
                    ConvCffr2b = ConInt(ConvCffr2b / ProData.CPM_Q2)
                End If
            Else
                If ProData.CPM_Q2 <> 0 Then
                    ConvCffr2b = ConvCffr1b * ProData.CPM_UN
                    ConvCffr2b = TUstock - ConvCffr2b
                    ConvCffr2b = ConInt(ConvCffr2b / ProData.CPM_Q2)
                End If
                If ProData.CPM_Q1 <> 0 Then
                    RemCffr1b = ConvCffr1b * ProData.CPM_UN
                    RemCffr1b = RemCffr1b + (ConvCffr2b * ProData.CPM_Q2)
                    RemCffr1b = TUstock - RemCffr1b
                    RemCffr1b = ConInt(RemCffr1b / ProData.CPM_Q1)
                End If
            End If
        End If
        If ProData.CPM_Q1 > ProData.CPM_UN And ProData.CPM_Q1 > ProData.CPM_Q2 Then
            RemCffr1b = ConInt(TUstock / ProData.CPM_Q1)
            If ProData.CPM_UN > ProData.CPM_Q2 Then
                ConvCffr1b = RemCffr1b * ProData.CPM_Q1
                ConvCffr1b = TUstock - ConvCffr1b
                ConvCffr1b = ConInt(ConvCffr1b / ProData.CPM_UN)
                If ProData.CPM_Q2 <> 0 Then
                    ConvCffr2b = ConvCffr1b * ProData.CPM_UN
                    ConvCffr2b = ConvCffr2b + (RemCffr1b * ProData.CPM_Q1)
                    ConvCffr2b = TUstock - ConvCffr2b
                    ConvCffr2b = ConInt(ConvCffr2b / ProData.CPM_Q2)
                End If
            Else
                If ProData.CPM_Q2 <> 0 Then
                    ConvCffr2b = RemCffr1b * ProData.CPM_Q1
                    ConvCffr2b = TUstock - ConvCffr2b
                    ConvCffr2b = ConInt(ConvCffr2b / ProData.CPM_Q2)
                End If
                If ProData.CPM_UN <> 0 Then
                    ConvCffr1b = ConvCffr2b * ProData.CPM_Q2
                    ConvCffr1b = ConvCffr1b + (RemCffr1b * ProData.CPM_Q1)
                    ConvCffr1b = TUstock - ConvCffr1b
                    ConvCffr1b = ConInt(ConvCffr1b / ProData.CPM_UN)
                End If
            End If
        End If
        If ProData.CPM_Q2 > ProData.CPM_UN And ProData.CPM_Q2 > ProData.CPM_Q1 Then
            ConvCffr2b = ConInt(TUstock / ProData.CPM_Q2)
            If ProData.CPM_UN > ProData.CPM_Q1 Then
                ConvCffr1b = ConvCffr2b * ProData.CPM_Q2
                ConvCffr1b = TUstock - ConvCffr1b
                ConvCffr1b = ConInt(ConvCffr1b / ProData.CPM_UN)
                If ProData.CPM_Q1 <> 0 Then
                    RemCffr1b = ConvCffr1b * ProData.CPM_UN
                    RemCffr1b = RemCffr1b + (ConvCffr2b * ProData.CPM_Q2)
                    RemCffr1b = TUstock - RemCffr1b
                    RemCffr1b = ConInt(RemCffr1b / ProData.CPM_Q1)
                End If
            Else
                If ProData.CPM_Q1 <> 0 Then
                    RemCffr1b = ConvCffr2b * ProData.CPM_Q2
                    RemCffr1b = TUstock - RemCffr1b
                    RemCffr1b = ConInt(RemCffr1b / ProData.CPM_Q1)
                End If
                If ProData.CPM_UN <> 0 Then
                    ConvCffr1b = ConvCffr2b * ProData.CPM_Q2
                    ConvCffr1b = ConvCffr1b + (RemCffr1b * ProData.CPM_Q1)
                    ConvCffr1b = TUstock - ConvCffr1b
                    ConvCffr1b = ConInt(ConvCffr1b / ProData.CPM_UN)
                End If
            End If
        End If
        RPacs = ""
        ' Each nonzero count is written as count, pack name and pack size in brackets, ended with
        ' " - ", for example "3 name(12) - ". Zero stock, or stock that fills no pack, gives
        ' "NIL".
        If TUstock <> 0 Then
            If ConvCffr1b <> 0 Then
                RPacs = Trim(Str(ConvCffr1b)) & " " & ProData.CPM_UNP & "(" & Trim(Str(ProData.CPM_UN)) & ") - "
            End If
            If RemCffr1b <> 0 Then
                RPacs = RPacs & " " & Trim(Str(RemCffr1b)) & " " & ProData.CPM_P1 & "(" & Trim(Str(ProData.CPM_Q1)) & ") - "
            End If
            If ConvCffr2b <> 0 Then
                RPacs = RPacs & " " & Trim(Str(ConvCffr2b)) & " " & ProData.CPM_P2 & "(" & Trim(Str(ProData.CPM_Q2)) & ")  "
            End If
        Else
            RPacs = "NIL"
        End If
        If Len(Trim(RPacs)) = 0 Then
            RPacs = "NIL"
        End If
        KtFlex1.TextMatrix(KtFlex1.Row, 25) = RPacs
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Dim I As Integer
        ' A zero net stops printing only for bill type 0; other bill types may print with a zero
        ' net.
        If Val(LblNet.Text) = 0 And CmbBtyp.SelectedIndex = 0 Then
            KtFlex1.Focus()
            Exit Sub
        End If
        Calc_Total()
        If Len(Trim(TxtRc.Text)) = 0 Then
            MsgBox("Salesman Code blank")
            TxtRc.Focus()
            Exit Sub
        End If
        ' A customer code is required unless the branch's cashier setting is nonzero.
        If Len(Trim(TxtCrCode.Text)) = 0 And (BRdata.Brcashier = 0) Then
            MsgBox("Customer Code Not Entered")
            TxtCrCode.Focus()
            Exit Sub
        End If
        ' CHECK COST RATE
        For I = 1 To KtFlex1.Rows - 1
            If Len(Trim(RnullS(KtFlex1.TextMatrix(I, 1)))) <> 0 Then
                ' For each line with a code and a positive quantity, the rate is divided by the
                ' pack size in column 4 and multiplied by the units in column 24, rounded to 2
                ' places. It is then compared with the cost in column 16, and lines with no cost
                ' are skipped. A rate of 120 for a pack of 12 with 1 unit gives 10.00, which is
                ' refused against a cost of 10.50.
                If rnull(KtFlex1.TextMatrix(I, 3)) > 0 And (Math.Round(rnull(KtFlex1.TextMatrix(I, 6)) / rnull(KtFlex1.TextMatrix(I, 4)) * rnull(KtFlex1.TextMatrix(I, 24)), 2) < Math.Round(rnull(KtFlex1.TextMatrix(I, 16)), 2) And rnull(KtFlex1.TextMatrix(I, 16)) <> 0) Then
                    MsgBox("Selling Rate less than Cost  " & RnullS(KtFlex1.TextMatrix(I, 1)) & " " & RnullS(KtFlex1.TextMatrix(I, 2)))
                    KtFlex1.Focus()
                    Exit Sub
                End If
            End If

        Next


        ' A cashier branch on bill type 0 collects payment on the cash panel. The panel opens with
        ' the bill amount as both bill total and balance, and the account line is cleared.
        If BRdata.Brcashier = 1 And CmbBtyp.SelectedIndex = 0 Then
            AltCash.Visible = True
            ClearPayFlex()
            LblColtot.Text = ""
            LblBalancetopay.Text = LblNet.Text
            LblBIllamt.Text = LblNet.Text
            LblSod.Text = ""
            TxtSod.Text = ""
            TxtSod.Focus()
            Exit Sub
        End If
        ClearPayFlex()
        ' Otherwise the whole net is booked as a single payment line against the customer code:
        ' rate equal to net, quantity 1 and amount equal to net. Cash paid is set to 0 and the
        ' amount collected to the net, and the bill goes on at once to BtnCashOk_Click.
        Paydt.Rows.Add(New Object() {Trim(TxtCrCode.Text), "", Val(LblNet.Text), 1, Val(LblNet.Text), ""})
        DgvPay.DataSource = Paydt
        LblColtot.Text = ""
        LblBalancetopay.Text = LblNet.Text
        LblBIllamt.Text = LblNet.Text
        TxtCashPaid.Text = 0
        LblColtot.Text = LblNet.Text
        LblBalancetopay.Text = ""
        BtnCashOk_Click(Me, e)


    End Sub

    Private Sub Get_RateDetails()
        GrpCusrate.Visible = True
        Lblcusrate.Visible = True
        Lblcusrate.Text = KtFlex1.TextMatrix(KtFlex1.Row, 2)

        Dim Table As New DataTable
        Table = New DataTable

        Table.Clear()
        Table.Columns.Add(New DataColumn("Branch", GetType(String)))
        Table.Columns.Add(New DataColumn("BillNo", GetType(String)))
        Table.Columns.Add(New DataColumn("Date", GetType(String)))
        Table.Columns.Add(New DataColumn("Rate", GetType(String)))
        Table.Columns.Add(New DataColumn("Packing", GetType(String)))
        Table.Columns.Add(New DataColumn("Discount%", GetType(String)))

        ' Dt is the form-level table that GetCusrate fills with this customer's earlier sales of
        ' the product in column 23 of the current row.
        BilldataFn.GetCusrate(Dt, rnull(KtFlex1.TextMatrix(KtFlex1.Row, 23)), Cusdata.Acid)

        For Each dr As DataRow In Dt.Rows

            ' Each past sale is shown with branch, bill number, date, rate, unit with pack size in
            ' brackets, and discount %.
            Table.Rows.Add(RnullS(dr("SD_BRCOD")),
                           RnullS(dr("SD_NO")),
                           Format(Rnulld(dr("SD_DT")), "dd/MM/yyyy"),
                           TransformN(rnull(dr("SD_SRT")), 12, m_IDecpos, True, ""),
                           RnullS(dr("SD_UOM")) & "(" & Trim(RnullS(dr("SD_BUN"))) & ")",
                           TransformN(rnull(dr("SD_DISPER")), 6, 2, True, ""))

        Next

        DgvRate.DataSource = Table
        DgvRate.EnableHeadersVisualStyles = False
        DgvRate.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvRate.ColumnHeadersDefaultCellStyle.ForeColor = Color.White

        With DgvPend.Columns
        End With
        DgvPend.Focus()
    End Sub

    Private Sub Calc_PayTotal()
        ' Hd is cleared here and set back to "Y" while any payment line uses code "H".
        Hd = ""

        Dim PayTotrate As Double = 0
        Dim Paynetamt As Double = 0
        PayTot = 0
        ' Only payment lines with a code are counted, and a quantity of 0 is taken as 1.
        For j As Integer = 0 To DgvPay.Rows.Count - 1
            If Len(Trim(RnullS(DgvPay.Item(0, j).Value))) <> 0 Then
                Do
                    Dim PayQty As Double

                    PayQty = IIf(rnull(DgvPay.Item(3, j).Value) = 0, 1, rnull(DgvPay.Item(3, j).Value))

                    Paynetamt = PayQty * rnull(DgvPay.Item(2, j).Value)
                    PayTot = PayTot + Paynetamt
                    DgvPay.Item(3, j).Value = TransformN(PayQty, 4, 0, True, "")
                    DgvPay.Item(4, j).Value = TransformN(Paynetamt, 10, m_IDecpos, True, "")
                    PayTotrate = PayTotrate + Paynetamt

                    If UCase(Trim(RnullS(DgvPay.Item(0, j).Value))) = "H" Then
                        Hd = "Y"
                    End If

                    ' If a line takes the running total of payment lines past the bill amount, its
                    ' rate and amount are zeroed and it is taken off the totals. The next pass
                    ' then finds 0 and leaves. With a bill of 500, lines of 300 and 250 keep 300,
                    ' and the second line is zeroed. Cash paid, return and redeemed amounts do not
                    ' count toward this limit.
                    If PayTotrate > Val(LblBIllamt.Text) Then
                        PayTotrate = PayTotrate - Paynetamt
                        PayTot = PayTot - Paynetamt
                        DgvPay.Item(2, j).Value = 0
                        DgvPay.Item(4, j).Value = 0
                        LblBalancetopay.Text = TransformN(Val(LblBIllamt.Text) - (PayTot + Val(TxtCashPaid.Text) + Val(LblRtn.Text) + Val(Lblredeemed.Text)), 12, m_IDecpos, True, "")
                    Else
                        Exit Do
                    End If
                Loop
                LblBalancetopay.Text = TransformN(Val(LblBIllamt.Text) - (PayTot + Val(TxtCashPaid.Text) + Val(LblRtn.Text) + Val(Lblredeemed.Text)), 12, m_IDecpos, True, "")
            End If
        Next

        ' Collected is payment lines plus cash paid, return and redeemed; balance is the bill
        ' amount less all of them, and may go negative when cash exceeds what is left.
        LblColtot.Text = TransformN(PayTot + Val(TxtCashPaid.Text) + Val(LblRtn.Text) + Val(Lblredeemed.Text), 12, m_IDecpos, True, "")
        LblBalancetopay.Text = TransformN(Val(LblBIllamt.Text) - (PayTot + Val(TxtCashPaid.Text) + Val(LblRtn.Text) + Val(Lblredeemed.Text)), 12, m_IDecpos, True, "")
        PoleDisplay("Bill Amt " & TransformN(Val(LblBIllamt.Text), 11, m_IDecpos, True, "") & "Paid Amt " & TransformN(Val(LblColtot.Text), 11, m_IDecpos, True, ""))
    End Sub

    ''' <summary>
    ''' Returns True whenever it runs to the end. The payment grid and the add/less grid must be
    ''' bound to DataTables when this runs (ClearPayFlex binds DgvPay), or the assignments from
    ''' DataSource fail.
    ''' </summary>
    Private Function Setdata() As Boolean
        Dim Sw As New StringWriter
        Dim Ds As New DataTable
        Dim SwW As New StringWriter
        Dim DsOff As New DataTable
        Dim SwOff As New StringWriter
        Dim SwAddLess As New StringWriter
        SetGrid()
        SpDt.TableName = "Table"
        ' The line table is serialised under the element name "Table", the same name the hold
        ' files use.
        SpDt.WriteXml(Sw)
        ' The stored discount adds the voucher value and the discount % box.
        Billdata.Odis = Val(lblDisvoucher.Text) + Val(TxtDisper.Text)
        Billdata.Offerdis = Val(lblOffer.Text)

        ' Here the bill type is the combo's zero-based index, unlike the cancel and copy panels,
        ' which add 1 to their own type combos.
        Billdata.Billtype = CmbBtyp.SelectedIndex
        Billdata.BillDate = m_Date
        Billdata.Rc = Trim(TxtRc.Text)
        Billdata.Cuname = Cunm

        Billdata.Brcod = txtBranch.Text
        Billdata.Tdisamt = Val(lblDis.Text)
        Billdata.Taxamt = Val(LblTax.Text)
        Billdata.Netamt = Val(LblNet.Text)
        Billdata.Coiamt = Val(LblNet.Tag)
        Billdata.Cess = TCess
        Billdata.Cuid = Val(TxtCrCode.Tag)
        Billdata.Cess2 = Tcess2
        Billdata.Ftyp = Cusdata.Adftyp

        Billdata.Tot = Val(Lbltot.Text)
        Billdata.Balancetopay = Val(LblBalancetopay.Text)
        Billdata.CashPaid = Val(TxtCashPaid.Text)
        Billdata.Sramt = Val(LblRtn.Text)
        Billdata.Redeemed = Val(Lblredeemed.Text)

        Billdata.RedeemNo = Trim(Mid(Trim(TxtRedeem.Text), 5, 10))
        Billdata.Srno = Trim(Mid(Trim(TxtCrno.Text), 5, 10))
        ' The credit amount is the payment-line total from Calc_PayTotal plus the redeemed amount;
        ' cash paid and returns are stored separately.
        Billdata.Cramt = PayTot + Val(Lblredeemed.Text)
        Billdata.Crcode = Trim(TxtCrCode.Text)


        Billdata.CashPartPay = 0
        Billdata.MobileNo = Trim(TxtMob.Text)
        Billdata.Mob = ""
        Billdata.Orddet = Sw.ToString
        Billdata.Ship1 = Trim(TxtShip1.Text)
        Billdata.Ship2 = Trim(TxtShip2.Text)
        Billdata.Ship3 = Trim(TxtShip3.Text)
        Billdata.Ship4 = ""
        Billdata.Orderno = Trim(txtorderno.Text)
        Billdata.Addless = Val(TxtAdd.Text)
        Billdata.Orderdate = Format(DtpOrdt.Value, "yyyy-MM-dd")
        Billdata.Ohid = Val(txtorderno.Tag)
        Billdata.RateType = CmbRtyp.SelectedIndex
        Ds = DgvPay.DataSource
        Ds.TableName = "Table"
        Ds.WriteXml(SwW)
        Billdata.Paydet = SwW.ToString
        DsOff = DgvOffer.DataSource
        ' The offer detail is always sent as an empty table.
        Billdata.Offerdet = "<NewDataSet><Table></Table></NewDataSet>"
        AddLessDt = DgvAddLess.DataSource
        AddLessDt.TableName = "Table"
        AddLessDt.WriteXml(SwAddLess)
        Billdata.AddLessDet = SwAddLess.ToString
        Billdata.Remark = Trim(TxtRemark.Text)
        Return True
    End Function

    Private Sub ClearAll()
        ' ClearFlex formats with Decpos, which a currency may have changed: it goes back to the default, as in Quotation.
        Decpos = m_IDecpos
        TxtRemark.Text = ""
        TxtMob.Text = ""
        ' A loyalty member's code, tier, types and points belong to that member's bill only.
        TxtMob.Tag = ""
        LtTier = 0
        Lttyp = 0
        LtCtyp = 0
        lblPoints.Text = ""
        CmbRtyp.SelectedIndex = 0
        lblOffer.Text = ""

        ChangedRate = 0
        ' Emptying Hfil makes the next hold create a new file instead of overwriting the recalled
        ' one.
        Hfil = ""
        LblPack1.Text = ""
        ICardno = ""

        lblDisvoucher.Text = ""
        TxtAdd.Text = ""
        txtorderno.Text = ""
        txtorderno.Tag = ""
        DtpOrdt.Value = Date.Today
        TxtShip1.Text = ""
        TxtShip2.Text = ""
        TxtShip3.Text = ""
        FraSr.Visible = False
        FraRedeem.Visible = False
        LblRtn.Text = ""
        Lblredeemed.Text = ""
        TxtCrno.Text = ""
        TxtRedeem.Text = ""
        LblTax.Text = ""
        LblColtot.Text = ""
        lblDis.Text = ""
        LblNet.Text = ""
        Lbltot.Text = ""
        LblBalancetopay.Text = ""
        TxtCashPaid.Text = ""
        TxtCrCode.Text = ""
        LblCrcode.Text = ""
        TxtCrCode.Text = ""
        LblCrcode.Text = ""
        TxtRc.Text = ""
        LblRc.Text = ""

        CmbType.SelectedIndex = 0
        ' The grid and product entry are not cleared here; callers also run ClearFlex and
        ' ClearItems, as Btnsave_Click does.
        AddLess_Scatter()
    End Sub

    Private Sub ClearItems()
        ' Only the product code entry and its stock label are reset; the grid lines stay.
        TxtPc.Text = ""
        LblStock.Text = ""
    End Sub

    Public Sub PoleDisplay(ByVal PolText As String, Optional ByVal PolVal As Double = 0)
    End Sub

    ''' <summary>
    ''' Builds SpDt from the bill grid. The 31 values below map to the 31 columns by position, so
    ''' the two lists must stay in the same order. Grid columns 24, 25, 32 and 33 are not carried
    ''' over; column 34, the line's loyalty %, goes as TRD_PROMODISPER, which a sales return gives back.
    ''' </summary>
    Private Sub SetGrid()
        ' A new table is made on every call, so columns that Btnsave_Click appends are gone by the
        ' next call.
        SpDt = New DataTable
        SpDt.Clear()
        SpDt.Columns.Add(New DataColumn("TRD_SNO", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_PC", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_NM", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_QTY", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_BUN", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_FRQ", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_SRT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_MRP", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_DIS", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_TAX", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_TOT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_STID", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_INV", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_DISAMT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_TAXAMT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_DEPT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_NRT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_DES", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_OCOD", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_CESS", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_CESS2", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_ART", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_CESSAMT", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_PMID", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_UOM", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_SHID", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_SDID", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_JOBID", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_REM2", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_REM3", GetType(String)))
        SpDt.Columns.Add(New DataColumn("TRD_PROMODISPER", GetType(String)))

        ' Only grid rows with a product code in column 1 are kept. TRD_SNO takes the grid row
        ' number, so with rows 1 and 3 filled the lines are numbered 1 and 3.
        For S As Integer = 1 To KtFlex1.Rows - 1
            If Len(Trim(RnullS(KtFlex1.TextMatrix(S, 1)))) <> 0 Then

                SpDt.Rows.Add(S,
                              RnullS(KtFlex1.TextMatrix(S, 1)),
                              RnullS(KtFlex1.TextMatrix(S, 2)),
                              rnull(KtFlex1.TextMatrix(S, 3)),
                              rnull(KtFlex1.TextMatrix(S, 4)),
                              rnull(KtFlex1.TextMatrix(S, 5)),
                              rnull(KtFlex1.TextMatrix(S, 6)),
                              rnull(KtFlex1.TextMatrix(S, 7)),
                              rnull(KtFlex1.TextMatrix(S, 8)),
                              rnull(KtFlex1.TextMatrix(S, 9)),
                              rnull(KtFlex1.TextMatrix(S, 10)),
                              rnull(KtFlex1.TextMatrix(S, 11)),
                              rnull(KtFlex1.TextMatrix(S, 12)),
                              rnull(KtFlex1.TextMatrix(S, 13)),
                              rnull(KtFlex1.TextMatrix(S, 14)),
                              RnullS(KtFlex1.TextMatrix(S, 15)),
                              rnull(KtFlex1.TextMatrix(S, 16)),
                              RnullS(KtFlex1.TextMatrix(S, 17)),
                              RnullS(KtFlex1.TextMatrix(S, 18)),
                              rnull(KtFlex1.TextMatrix(S, 19)),
                              rnull(KtFlex1.TextMatrix(S, 20)),
                              rnull(KtFlex1.TextMatrix(S, 21)),
                              rnull(KtFlex1.TextMatrix(S, 22)),
                              rnull(KtFlex1.TextMatrix(S, 23)),
                              RnullS(KtFlex1.TextMatrix(S, 26)),
                              rnull(KtFlex1.TextMatrix(S, 27)),
                              rnull(KtFlex1.TextMatrix(S, 28)),
                              rnull(KtFlex1.TextMatrix(S, 29)),
                              RnullS(KtFlex1.TextMatrix(S, 30)),
                              RnullS(KtFlex1.TextMatrix(S, 31)),
                              rnull(KtFlex1.TextMatrix(S, 34)))

            End If
        Next
    End Sub

    Private Sub ClearPayFlex()
        ' A new table replaces any earlier payment lines; every column is text, and Calc_PayTotal
        ' converts values with rnull.
        Paydt = New DataTable
        Paydt.Clear()

        Paydt.Columns.Add(New System.Data.DataColumn("PAY_COD", GetType(System.String)))
        Paydt.Columns.Add(New System.Data.DataColumn("PAY_NM", GetType(System.String)))
        Paydt.Columns.Add(New System.Data.DataColumn("PAY_RATE", GetType(System.String)))
        Paydt.Columns.Add(New System.Data.DataColumn("PAY_QTY", GetType(System.String)))
        Paydt.Columns.Add(New System.Data.DataColumn("PAY_AMT", GetType(System.String)))
        Paydt.Columns.Add(New System.Data.DataColumn("PAY_CARDNO", GetType(System.String)))

        DgvPay.DataSource = Paydt
        DgvPay.EnableHeadersVisualStyles = False
        DgvPay.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvPay.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With DgvPay.Columns
            .Item("PAY_COD").Width = 70
            .Item("PAY_COD").HeaderText = "Code"
            .Item("PAY_COD").DisplayIndex = 0
            ' Code, description and amount are read-only, so only rate and quantity can be edited
            ' in the grid; the amount is always worked out by Calc_PayTotal.
            .Item("PAY_COD").ReadOnly = True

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


            .Item("PAY_CARDNO").Visible = False

        End With
    End Sub

    Private Sub Get_hold(ByRef Ctl As ListBox)
        Dim fils() As String
        Dim bmax As Integer
        Dim iLen As Integer
        ' Only XML files in the hold folder are listed.
        fils = System.IO.Directory.GetFiles(Application.StartupPath & "\hold", "*.xml")
        Ctl.Items.Clear()
        For Each iFName In fils

            If System.IO.File.Exists(iFName) = True Then
                iLen = Len(iFName)
                ' The folder path plus its backslash is cut off, so the list shows bare file names
                ' such as the branch-and-time names from Btnsave_Click.
                bmax = Len(Application.StartupPath & "\hold\")
                Ctl.Items.Add(Mid(iFName, bmax + 1, iLen - bmax))
            End If
        Next
    End Sub

    Private Sub Get_Pending()
        ' Pending branch orders for the billing branch are loaded into the form-level Dt, which
        ' Get_RateDetails also fills, and shown with their IDs hidden.
        FraPending.Visible = True
        Dim PendDt As New DataTable
        Dim Dr As DataRow
        PendDt = New DataTable
        PendDt.Clear()
        PendDt.Columns.Add(New DataColumn("Code", GetType(String)))
        PendDt.Columns.Add(New DataColumn("Branch", GetType(String)))
        PendDt.Columns.Add(New DataColumn("OrderNo", GetType(String)))
        PendDt.Columns.Add(New DataColumn("Date", GetType(String)))
        PendDt.Columns.Add(New DataColumn("Supplier", GetType(String)))
        PendDt.Columns.Add(New DataColumn("Id", GetType(String)))
        PendDt.Columns.Add(New DataColumn("vouno", GetType(String)))
        RctDataFn.GetBrOrderPending(Dt, Trim(txtBranch.Text))
        For Each Dr In Dt.Rows
            ' Each pending order's hidden Id and vouno columns keep OH_ID and OH_ORNO for whatever
            ' the user picks from the list.
            PendDt.Rows.Add(RnullS(Dr.Item("OH_BRCOD")), RnullS(Dr.Item("FROMBRANCH")),
                        RnullS(Dr.Item("OH_ORDERNO")),
                         Format(Rnulld(Dr.Item("OH_ORDT")), "dd/MM/yyyy"), _
                       RnullS(Dr.Item("TOBRANCH")), rnull(Dr.Item("OH_ID")), rnull(Dr.Item("OH_ORNO")))
        Next
        DgvPend.DataSource = PendDt
        DgvPend.EnableHeadersVisualStyles = False
        DgvPend.ColumnHeadersDefaultCellStyle.BackColor = Color.SteelBlue
        DgvPend.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With DgvPend.Columns
            .Item("Branch").Width = 200
            .Item("Supplier").Width = 200
            .Item("Id").Visible = False
            .Item("vouno").Visible = False
        End With
        ' Focus goes to the list, so the keyboard works on it right away.
        DgvPend.Focus()
    End Sub
    Private Sub TxtinpRedeemAmt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtinpRedeemAmt.Validating
        ' No more than the balance can be redeemed, the same limit BtnRedeemOk applies.
        If Val(TxtinpRedeemAmt.Text) > Val(LblbalPoints.Text) Then
            e.Cancel = True
        End If
    End Sub
End Class
End Namespace
