' Validates entries on a billing form's payment panel and several lookup panels, mostly by
' cancelling Validating so focus stays until a usable value is given. An account code in TxtSod is
' looked up, limited to unit types CA, BA or SD, and checked against its credit limit using the
' fetched balance plus the net amount. Its quantity and rate then give an amount that AddtoPayGrid
' receives. Other handlers fetch a bill to reprint as a duplicate, pull return and redeemed
' amounts to recompute cash due, and resolve branch codes to names. TxtSod.Tag = "Y" stops a blank
' account field from sending focus ahead to TxtCashPaid.
Namespace allaNia
Partial Public Class JOBBILL
    Inherits System.Windows.Forms.Form

#Region "Supplier Name"

    ''' <summary>
    ''' A blank TxtSod normally skips this panel by moving to TxtCashPaid. Once Tag is "Y", set
    ''' after a failed lookup or an Up key in the rate box, the skip is suppressed so the user can
    ''' come back to the field.
    ''' </summary>
    Private Sub TxtSod_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSod.LostFocus
        If Len(Trim(TxtSod.Text)) = 0 And TxtSod.Tag <> "Y" Then
            TxtCashPaid.Focus()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Blank input is accepted and jumps to cash paid. An unknown code cancels, sets Tag, opens the
    ''' account search filtered to the three allowed unit types, and sends a Tab once the search
    ''' returns. A known code of any other unit type is rejected with no message.
    ''' </summary>
    Private Sub TxtSod_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtSod.Validating
        If Len(Trim(TxtSod.Text)) = 0 Then
            TxtCashPaid.Focus()
            Exit Sub
        End If
        CusdataFn.GetAcmas(Trim(TxtSod.Text), Cusdata, DbService1)
        If Cusdata.AcExists = False Then
            e.Cancel = True
            TxtSod.Tag = "Y"
            If Len(Trim(TxtSod.Text)) <> 0 Then
                m_SrchAcmas(TxtSod, "(ac_untyp='CA' or ac_untyp='BA' or ac_untyp='SD')")
                SendKeys.Send("{tab}")
            End If
        Else
            If Cusdata.AcUntyp <> "CA" And Cusdata.AcUntyp <> "BA" And Cusdata.AcUntyp <> "SD" Then
                e.Cancel = True
            Else
                Dim O_B As Double
                ' The credit check runs only when a nonzero limit is set. For example, a balance
                ' of 4,000 plus a net of 1,500 gives 5,500, which exceeds a limit of 5,000, so
                ' both figures are shown and focus stays. A total exactly equal to the limit
                ' passes because the test is strictly greater.
                If Cusdata.Adcrllimit <> 0 Then
                    ' The balance is taken as of m_Date, formatted yyyy-MM-dd, for the branch code
                    ' typed in txtBranch.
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
                ' Only the code "C", in any case, asks for a card number. The prompt repeats until
                ' something non-blank is entered, so cancelling the box just asks again. The
                ' answer is cut to its first 20 characters.
                If UCase(Trim(TxtSod.Text)) = "C" Then
                    Do While True
                        ICardno = InputBox("Card No.", "", "")
                        If Len(Trim(ICardno)) Then
                            Exit Do
                        End If
                    Loop
                    ICardno = Trim(Mid(ICardno, 1, 20))
                End If
                ' Quantity defaults to 1 each time an account is accepted.
                TxtSodqty.Text = 1

            End If
        End If
    End Sub
    ''' <summary>
    ''' Same guard as LostFocus: with no account entered, quantity is skipped.
    ''' </summary>
    Private Sub TxtSodqty_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSodqty.GotFocus
        If Len(Trim(TxtSod.Text)) = 0 Then
            TxtCashPaid.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Up arrow returns to the payment grid.
    ''' </summary>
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
            ' A zero or non-numeric rate is prefilled with the balance still to pay. With the
            ' default quantity of 1, the whole outstanding amount goes to this account.
            If Val(TxtSodrate.Text) = 0 Then
                TxtSodrate.Text = LblBalancetopay.Text
            End If
        End If
    End Sub
    ''' <summary>
    ''' Besides returning to DgvPay, this sets Tag to "Y" so an empty TxtSod no longer pushes focus
    ''' forward.
    ''' </summary>
    Private Sub TxtSodrate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSodrate.KeyDown
        If e.KeyCode = Keys.Up Then
            TxtSod.Tag = "Y"
            DgvPay.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The amount is rate times quantity, formatted by TransformN with m_IDecpos; for example, a
    ''' rate of 250 with quantity 2 gives 500. AddtoPayGrid is called each time this box is
    ''' validated.
    ''' </summary>
    Private Sub TxtSodrate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtSodrate.Validating
        LblSodamt.Text = TransformN(Val(TxtSodrate.Text) * Val(TxtSodqty.Text), 10, m_IDecpos, True, "")
        AddtoPayGrid()
    End Sub
#End Region

#Region "Bill To Copy"

    ''' <summary>
    ''' No lookup happens when focus has moved to the type combo or the exit button, or when the
    ''' copy panel is hidden, so changing type or closing is never blocked. The bill type is the
    ''' combo's zero-based index plus one: the second entry gives Str(2) = " 2", trimmed to "2". A
    ''' found bill shows its net amount and date; otherwise focus stays.
    ''' </summary>
    Private Sub TxtCno_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCno.Validating
        If ActiveControl Is CmbCtyp Then
            Exit Sub
        End If
        If Me.ActiveControl?.Name = "BtnCopyExit" Or GrpCopy.Visible = False Then
            Exit Sub
        End If
        Billdata.Billno = Trim(TxtCno.Text)
        Billdata.Billtype = Trim(Str(CmbCtyp.SelectedIndex + 1))
        BilldataFn.GetBillHead(Billdata, TxtCopybranch.Text)
        If Billdata.BillExists = True Then
            LblCopyAmt.Text = TransformN(Billdata.Netamt, 12, m_IDecpos, True, "")
            LblCopydate.Text = Format(Billdata.BillDate, "dd/MM/yyyy")
        Else
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Reprints using the same number, copy branch and index-plus-one type as the lookup, under the
    ''' duplicate-copy caption.
    ''' </summary>
    Private Sub BtnCopyOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCopyOk.Click
        GrpCopy.Visible = False
        View_Bill(Trim(TxtCno.Text), TxtCopybranch.Text, (CmbCtyp.SelectedIndex + 1), "DUPLICATE BILL COPY", "")
        TxtCrCode.Focus()
    End Sub
#End Region

    Private Sub txtUserID_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtUserID.Validating

    End Sub

    ''' <summary>
    ''' The trimmed password must be non-blank and equal Userdata.UsrPwd; either failure keeps focus
    ''' here.
    ''' </summary>
    Private Sub txtPassword_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPassword.Validating
        If Len(Trim(txtPassword.Text)) = 0 Then
            e.Cancel = True
        Else
            If Trim(txtPassword.Text) <> Userdata.UsrPwd Then
                e.Cancel = True
            Else

            End If
        End If
    End Sub

    ''' <summary>
    ''' Errors are ignored throughout. The hold list opens only when KtFlex1 has no more than two
    ''' rows. This handler has no Handles clause.
    ''' </summary>
    Private Sub BtnUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next
        If KtFlex1.Rows > 2 Then
            MsgBox("Product Exis in Grid")
            Exit Sub
        End If
        ListHold.Visible = True
        Get_hold(ListHold)
        ListHold.Focus()
    End Sub

    Private Sub DgStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgStock.KeyDown
        If e.KeyCode = Keys.F12 Then
            ' F12 copies st_id from the current row into Stid and closes the stock frame.
            Stid = rnull(DgStock.Rows(DgStock.CurrentRow.Index).Cells("st_id").Value)
            FraStock.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Builds the product search. With Sysc.Partno zero it searches by name and shows company,
    ''' rates and barcode. Otherwise it searches by barcode and shows stock for the branch id held
    ''' in txtBranch.Tag (set by txtBranch_Validating), cost price and rack, and widens the search
    ''' form to this form's width. Both queries exclude rows whose pm_inv is 3.
    ''' </summary>
    Sub m_srchpromasBILL(ByVal Pctrl As System.Windows.Forms.Control)
        Dim Strsql As String
        Dim Strhead As String
        ' Seven slots, 0 to 6. The name search fills six of them, the barcode search all seven.
        Dim strOutput(6) As String
        Dim srch As New Search_FrmNew
        If Sysc.Partno = 0 Then
            Strsql = "SELECT max(pm_nm) pm_nm ,max(cm_nm) cm_nm,max(str(pm_srt,9,2)) pm_srt,max(str(pm_mrp,9,2)) pm_mrp,max(pm_barcode) pm_mbcod, max(pm_cod) pm_cod FROM promas with (nolock) LEFT JOIN commas ON (PM_CC=CM_COD) where isnull(pm_inv,0)<>3 "
            ' Header segments are padded to column widths in the same order as strOutput, so add
            ' or remove a column in the query, the header and the array together.
            Strhead = "Name                                 |Company                             |Se.Rate   |M.R.P     |M.Barcode       |Code        "
            strOutput(0) = "pm_nm"
            strOutput(1) = "cm_nm"
            strOutput(2) = "pm_srt"
            strOutput(3) = "pm_mrp"
            strOutput(4) = "pm_mbcod"
            strOutput(5) = "pm_cod"

            srch.RtnControl = Pctrl
            srch.SearchData(Strsql, "pm_nm", "pm_nm", Pctrl.Text, 5, Strhead, strOutput, "D", "pm_cod", 0)

        Else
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

        srch.ShowDialog()
    End Sub
    Private Sub CmdCust_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdCust.Click
        Get_Pending()
    End Sub

    Private Sub BtnCopyExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCopyExit.Click
        GrpCopy.Visible = False
        TxtCrCode.Focus()
    End Sub

    Private Sub TxtPc_TextChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPc.TextChanged

    End Sub

    Private Sub CmdSr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSr.Click
        FraSr.Visible = True
        TxtCrno.Focus()
    End Sub


    Private Sub TxtCrno_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCrno.TextChanged

    End Sub

    ''' <summary>
    ''' Characters 5 to 14 of the typed text form the lookup code; for example, "ABCD0000012345"
    ''' yields "0000012345". Cash paid becomes the bill amount minus redeemed and returned amounts:
    ''' 1,000 − (200 + 150) = 650.
    ''' </summary>
    Private Sub TxtCrno_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCrno.Validating
        Dim tmp As String
        tmp = Mid(TxtCrno.Text, 5, 10)
        LblRtn.Text = TransformN(BilldataFn.GET_SALESRETURNFORADJUST(Trim(tmp), Trim(txtBranch.Text), 1), 10, m_IDecpos, True, "")
        TxtCashPaid.Text = Val(LblBIllamt.Text) - (Val(Lblredeemed.Text) + Val(LblRtn.Text))
        Calc_PayTotal()
        BtnCashOk.Focus()
    End Sub

    Private Sub BtnRedeem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnRedeem.Click
        FraRedeem.Visible = True
        TxtRedeem.Focus()
    End Sub

    ''' <summary>
    ''' Uses the same slice and the same formula as the return handler, so both adjustments apply
    ''' whichever is entered last. DoEvents lets the label repaint before the totals are
    ''' recalculated.
    ''' </summary>
    Private Sub TxtRedeem_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtRedeem.Validating
        Dim tmp As String
        tmp = Mid(TxtRedeem.Text, 5, 10)
        Lblredeemed.Text = TransformN(BilldataFn.GET_REDEEMEDFORADJUST(Trim(tmp), Trim(txtBranch.Text), 1), 10, m_IDecpos, True, "")
        Application.DoEvents()
        TxtCashPaid.Text = Val(LblBIllamt.Text) - (Val(Lblredeemed.Text) + Val(LblRtn.Text))
        Calc_PayTotal()
        BtnCashOk.Focus()

    End Sub

    Private Sub TxtRc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRc.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_srchRepMas(TxtRc)
        End If
    End Sub

    Private Sub TxtRc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtRc.Validating
        ' Moving to exit or the customer button skips the check so the user can leave.
        If ActiveControl Is btnexit Or ActiveControl Is CmdCust Then
            Exit Sub
        End If
        ' An unknown code cancels, and a non-blank one opens the search followed by a Tab. A known
        ' code shows its name.
        Repdatafn.GetRepMas(TxtRc.Text, RepData)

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

    Private Sub txtBranch_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles txtBranch.GiveFeedback

    End Sub

    Private Sub txtBranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranch.KeyDown
        Try

            ' F3 clears the field before opening the branch search. Any exception is swallowed.
            If e.KeyCode = Keys.F3 Then
                txtBranch.Text = ""
                m_SrchBranch(txtBranch, "")
            End If
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' A blank or unknown branch keeps focus. A known one stores its id in Tag for the stock search
    ''' and sets m_Stockcheck. An exception is swallowed with validation left uncancelled.
    ''' </summary>
    Private Sub txtBranch_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBranch.Validating
        Try
            If Len(Trim(txtBranch.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            BRdataFn.GetBrmas(Trim(txtBranch.Text), BRdata, DbService1)
            If BRdata.BrExists = False Then
                e.Cancel = True
                Exit Sub
            Else
                LblBranch.Text = BRdata.Brnm
                txtBranch.Tag = BRdata.Brid
                m_Stockcheck = BRdata.StockCheck
            End If

        Catch
        End Try
    End Sub

    Private Sub Txtcancbrcod_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txtcancbrcod.KeyDown

        Try
            If e.KeyCode = Keys.F3 Then
                ' F3 opens the branch search for the cancellation branch.
                m_SrchBranch(Txtcancbrcod, "")
            End If
        Catch
        End Try
    End Sub
    Private Sub TxtCopybranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCopybranch.KeyDown

        Try
            If e.KeyCode = Keys.F3 Then
                ' F3 opens the branch search for the copy branch.
                m_SrchBranch(TxtCopybranch, "")
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Same branch check as txtBranch, but it only sets the name label; Tag and m_Stockcheck are
    ''' untouched.
    ''' </summary>
    Private Sub Txtcancbrcod_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txtcancbrcod.Validating

        Try
            If Len(Trim(Txtcancbrcod.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            BRdataFn.GetBrmas(Trim(Txtcancbrcod.Text), BRdata, DbService1)
            If BRdata.BrExists = False Then
                e.Cancel = True
                Exit Sub
            Else
                Lblcancelbrcod.Text = BRdata.Brnm
            End If

        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Same branch check for the copy panel. Its text, not the id, is what GetBillHead and
    ''' View_Bill receive.
    ''' </summary>
    Private Sub TxtCopybranch_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCopybranch.Validating

        Try
            If Len(Trim(TxtCopybranch.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            BRdataFn.GetBrmas(Trim(TxtCopybranch.Text), BRdata, DbService1)
            If BRdata.BrExists = False Then
                e.Cancel = True
                Exit Sub
            Else
                LblCopyBranch.Text = BRdata.Brnm
            End If

        Catch
        End Try
    End Sub
End Class
End Namespace
