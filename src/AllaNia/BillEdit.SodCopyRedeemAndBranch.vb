' Handles the settlement side of bill entry. It validates a settlement account in TxtSod against
' its type and credit limit, and turns a quantity and rate into an amount that goes to the pay
' grid. It also handles duplicate-copy lookup, sales-return and redeem adjustments that lower cash
' paid, salesman and branch code checks, and a product search dialog. The handlers share state:
' Cusdata from TxtSod_Validating, BRdata reused by all three branch validators, and txtBranch.Tag,
' whose branch id the product search query needs. Accepting an account sets quantity to 1 before
' the rate step multiplies by it.
Imports DevExpress.XtraEditors
Imports System.ComponentModel
Namespace allaNia
Partial Public Class BillEdit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cleared each time an account is accepted, and filled from a prompt only when the account
    ''' code is "C".
    ''' </summary>
    Private ICardno As String
    ''' <summary>
    ''' One instance shared by the main, cancel and copy branch validators; each lookup overwrites
    ''' what the previous one left.
    ''' </summary>
    Private BRdata As New ClassBrmas
    Private BRdataFn As New ClassBrmasFn
    Private Billdata As New ClassBilling
    Private BilldataFn As New ClassBillingFn
    Private RepData As New ClassSalesMan
    Private Cusdata As New ClassAcmas
    Private CusdataFn As New ClassAcmasFn
    Private Userdata As New ClassUserMas
    Private Repdatafn As New ClassSalesManFn
    ''' <summary>
    ''' Set from the st_id cell of the current stock row when F12 is pressed in DgStock.
    ''' </summary>
    Private Stid As Double
    ''' <summary>
    ''' Partno decides whether product search lists name or part number first.
    ''' </summary>
    Private Sysc As New Classsetmas

    Friend WithEvents TxtRc As System.Windows.Forms.TextBox
    Friend WithEvents LblBranch As System.Windows.Forms.TextBox
    Friend WithEvents LblRc As System.Windows.Forms.TextBox
    Friend WithEvents txtBranch As System.Windows.Forms.TextBox
    Friend WithEvents TxtCrCode As System.Windows.Forms.TextBox
    Friend WithEvents LblNet As System.Windows.Forms.TextBox
    Friend WithEvents Lblcancelbrcod As System.Windows.Forms.Label
    Friend WithEvents Txtcancbrcod As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox

    Private Sub DgvPay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvPay.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter behaves like Tab, so each press moves on to the next control.
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub BtnWeight_Click(sender As Object, e As EventArgs) Handles BtnWeight.Click

        ' Offer check and total recalculation run only while lblDisvoucher reads as zero; Val also
        ' gives 0 for blank or non-numeric text.
        If Val(lblDisvoucher.Text) <> 0 Then Exit Sub
        CheckOffer()
        Calc_Total()
    End Sub
    Private Sub TxtSod_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSod.KeyDown
        If e.KeyCode = Keys.Up Then
            ' Tag "Y" marks that the user left upward, which stops LostFocus from redirecting to
            ' TxtCashPaid; nothing here clears it afterwards.
            TxtSod.Tag = "Y"
            DgvPay.Focus()
        ElseIf e.KeyCode = Keys.F3 Then
            ' The search uses the same CA, BA, SD account-type filter that Validating enforces.
            m_SrchAcmas(TxtSod, "(ac_untyp='CA' or ac_untyp='BA' or ac_untyp='SD')")
        End If
    End Sub
    Private Sub TxtSod_LostFocus(sender As Object, e As EventArgs) Handles TxtSod.LostFocus
        ' A blank account skips the settlement lines and jumps to cash paid, unless the user is
        ' moving up to the pay grid.
        If Len(Trim(TxtSod.Text)) = 0 And TxtSod.Tag <> "Y" Then
            TxtCashPaid.Focus()
            Exit Sub
        End If

    End Sub
    Private Sub TxtSod_Validating(sender As Object, e As CancelEventArgs) Handles TxtSod.Validating
        ' Blank is allowed: focus moves on without cancelling, so no account is required.
        If Len(Trim(TxtSod.Text)) = 0 Then
            TxtCashPaid.Focus()
            Exit Sub
        End If
        ' Fills Cusdata, which the rest of this handler reads for existence, type, limit and name.
        CusdataFn.GetAcmas(Trim(TxtSod.Text), Cusdata, DbService1)
        If (Cusdata.AcExists = False) Then

            ' An unknown code keeps focus, opens the account search, then tabs on with whatever
            ' the search returned.
            e.Cancel = True
            TxtSod.Tag = "Y"
            If Len(Trim(TxtSod.Text)) <> 0 Then
                m_SrchAcmas(TxtSod, "(ac_untyp='CA' or ac_untyp='BA' or ac_untyp='SD')")
                SendKeys.Send("{tab}")
            End If

        ElseIf Cusdata.AcUntyp <> "CA" And Cusdata.AcUntyp <> "BA" And Cusdata.AcUntyp <> "SD" Then
            ' An existing account of any other type is refused silently, with no message or
            ' search.
            e.Cancel = True
            Exit Sub
        Else
            ' A zero credit limit means no limit, so the balance lookup is skipped. Otherwise the
            ' outstanding balance for the account in TxtSod, on the current date and branch,
            ' plus this bill's net must stay within the limit. For example, 9,500 outstanding plus
            ' an 800 bill gives 10,300, which is rejected against a 10,000 limit and keeps focus
            ' here.
            If Cusdata.Adcrllimit <> 0 Then
                Dim Cramt As Double
                ' Balance is taken for today's date formatted yyyy-MM-dd and the branch code typed
                ' in txtBranch.
                Cramt = DbService1.fDGetbalance(m_Constring, Trim(TxtSod.Text), Format(m_Date, "yyyy-MM-dd"), Trim(txtBranch.Text), "<SERVICE_USER>", "<SERVICE_PASSWORD>")
                ' Val reads the formatted net label; text it cannot parse counts as 0.
                Cramt += Val(LblNet.Text)
                If Cramt > Cusdata.Adcrllimit Then
                    ' Both figures go through TransformN at width 12 with m_IDecpos decimals
                    ' before trimming.
                    MsgBox("Outsanding Limit Exceeds - Outsanding is " & Trim(TransformN(Cramt, 12, m_IDecpos)) & " Limit is " & Trim(TransformN(Cusdata.Adcrllimit, 12, m_IDecpos)))
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            LblSod.Text = Cusdata.Acnm
            ICardno = ""
            ' Account code "C" needs a card number; the prompt repeats until something non-blank
            ' is entered.
            If UCase(Trim(TxtSod.Text)) = "C" Then
cloop:
                ICardno = InputBox("Card No.")
                If Len(Trim(ICardno)) = 0 Then GoTo cloop

                ' Only the first 20 characters are kept, then trimmed, so a 25-character entry is
                ' stored as its first 20.
                ICardno = Trim(Mid(ICardno, 1, 20))
            End If
            ' Resets quantity to 1 each time an account is accepted, so the rate step multiplies
            ' by 1 unless the user edits it.
            TxtSodqty.Text = 1
        End If

    End Sub

    Private Sub TxtSodqty_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSodqty.GotFocus
        ' Quantity is skipped when no account was chosen.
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
    Private Sub TxtSodqty_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles TxtSodqty.Validating
    End Sub
    Private Sub TxtSodrate_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSodrate.GotFocus
        If Len(Trim(TxtSod.Text)) = 0 Then
            TxtCashPaid.Focus()
            Exit Sub
        End If
        ' A blank or zero rate is prefilled with the remaining balance to pay, so one settlement
        ' line can cover the whole balance.
        If Val(TxtSodrate.Text) = 0 Then
            TxtSodrate.Text = LblBalancetopay.Text
        End If
    End Sub

    Private Sub TxtSodrate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSodrate.KeyDown
        If e.KeyCode = Keys.Up Then
            TxtSod.Tag = "Y"
            DgvPay.Focus()
        End If
    End Sub
    Private Sub TxtSodrate_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles TxtSodrate.Validating
        ' Amount is rate times quantity, for example 250.5 × 2 = 501, formatted to width 10, and
        ' is then added to the pay grid.
        LblSodamt.Text = TransformN(Val(TxtSodrate.Text) * Val(TxtSodqty.Text), 10, m_IDecpos)
        AddtoPayGrid()
    End Sub
    Private Sub TxtCno_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles TxtCno.Validating
        ' Validation is skipped while focus goes to the type combo or the exit button, or once the
        ' copy panel is hidden.
        If ActiveControl Is CmbCtyp Then Exit Sub
        If Me.ActiveControl?.Name = "BtnCopyExit" Or GrpCopy.Visible = False Then Exit Sub
        ' Bill type is the combo index plus one; Str adds a leading space, which Trim removes, so
        ' index 0 becomes "1".
        Billdata.Billno = Trim(TxtCno.Text) : Billdata.Billtype = Trim(Str(CmbCtyp.SelectedIndex + 1))
        BilldataFn.GetBillHead(Billdata, TxtCopybranch.Text)
        If Billdata.BillExists Then
            ' A found bill shows its net amount and date as dd/MM/yyyy; an unknown number keeps
            ' focus in TxtCno.
            LblCopyAmt.Text = TransformN(Billdata.Netamt, 12, m_IDecpos) : LblCopydate.Text = Format(Billdata.BillDate, "dd/MM/yyyy")
        Else
            e.Cancel = True
        End If
    End Sub
    Private Sub BtnCopyOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCopyOk.Click

        GrpCopy.Visible = False
        ' Reprints the bill with the same number, branch and type used in the lookup, captioned as
        ' a duplicate.
        View_Bill(Trim(TxtCno.Text), TxtCopybranch.Text, CmbCtyp.SelectedIndex + 1, "DUPLICATE BILL COPY")
        TxtCrCode.Focus()
    End Sub

    Private Sub txtUserID_Validating(ByVal sender As Object, ByVal e As CancelEventArgs)

    End Sub
    Private Sub txtPassword_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles txtPassword.Validating
        If Len(Trim(txtPassword.Text)) = 0 Then
            e.Cancel = True : Exit Sub
        End If

        ' A blank password, or one that differs from Userdata.UsrPwd after trimming, keeps focus
        ' in the box.
        If Trim(txtPassword.Text) <> Userdata.UsrPwd Then
            e.Cancel = True : Exit Sub

        End If

    End Sub
    Private Sub BtnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRecall.Click
        ' With Resume Next, a failure in any later step is skipped and the following line still
        ' runs.
        On Error Resume Next
        ' Recall is refused once the product grid has more than two rows.
        If KtFlex1.Rows > 2 Then
            MsgBox("Product Exis in Grid") : Exit Sub
        End If
        ListHold.Visible = True
        Get_hold(ListHold)
        ListHold.Focus()
    End Sub
    Private Sub DgStock_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DgStock.KeyDown
        If e.KeyCode = Keys.F12 Then
            If DgStock.CurrentRow Is Nothing Then Exit Sub
            ' F12 keeps the current row's st_id, passed through rnull, and closes the stock panel.
            Stid = rnull(DgStock.Rows(DgStock.CurrentRow.Index).Cells("st_id").Value)
            FraStock.Visible = False
        End If
    End Sub
    Public Sub m_srchpromasBILL(ByVal Pctrl As Control)
        Dim pmArr(6) As String
        Dim pmCaption As String
        Dim FrmNew As New Search_FrmNew
        Dim pmSQLstring As String
        ' Both queries are capped at 200 rows and join stock for the branch id held in
        ' txtBranch.Tag. They leave out products whose pm_inv is 3 or that are marked inactive.
        ' Only column order, caption, search key and form width differ.
        If Sysc.Partno = 0 Then
            pmSQLstring = "SELECT TOP 200 max(pm_nm) pm_nm,max(pm_barcode) pm_barcode,MAX(ISNULL(VST_QTY,0)) Stock,max(str(pm_srt,9,2)) pm_srt,max(str(pm_crt,9,2)) pm_crt,max(VBK_RACKNO) RACK, max(pm_cod) pm_cod FROM promas with (nolock) LEFT JOIN VIEWBRSTOCK ON (PM_ID=VST_PMID AND VST_BRID=" & Val(txtBranch.Tag) & ") where isnull(pm_inv,0)<>3  and isnull(pm_inactive,0)<>1 "
            pmCaption = "Name                                   |Part No           |Stock            |Se.Rate   |C.Price     |Rack         |Code        "
            pmArr(0) = "pm_nm"
            pmArr(1) = "pm_barcode"
            pmArr(2) = "Stock"
            pmArr(3) = "pm_srt"
            pmArr(4) = "pm_crt"
            pmArr(5) = "RACK"
            pmArr(6) = "pm_cod"
            FrmNew.RtnControl = Pctrl
            FrmNew.SearchData(pmSQLstring, "pm_nm", "pm_nm", Pctrl.Text, 6, pmCaption, pmArr, "D", "pm_cod", 2)
        Else
            pmSQLstring = "SELECT TOP 200 max(pm_barcode) pm_barcode,max(pm_nm) pm_nm ,MAX(ISNULL(VST_QTY,0)) Stock,max(str(pm_srt,9,2)) pm_srt,max(str(pm_crt,9,2)) pm_crt,max(VBK_RACKNO) RACK, max(pm_cod) pm_cod FROM promas with (nolock) LEFT JOIN VIEWBRSTOCK ON (PM_ID=VST_PMID AND VST_BRID=" & Val(txtBranch.Tag) & ") where isnull(pm_inv,0)<>3  and isnull(pm_inactive,0)<>1 "
            pmCaption = "Part No                        |Name                                 |Stock            |Se.Rate   |C.Price     |Rack         |Code        "
            pmArr(0) = "pm_barcode"
            pmArr(1) = "pm_nm"
            pmArr(2) = "Stock"
            pmArr(3) = "pm_srt"
            pmArr(4) = "pm_crt"
            pmArr(5) = "RACK"
            pmArr(6) = "pm_cod"
            FrmNew.RtnControl = Pctrl
            FrmNew.Width = Me.Width
            FrmNew.SearchData(pmSQLstring, "pm_barcode", "pm_barcode", Pctrl.Text, 6, pmCaption, pmArr, "D", "pm_cod", 2)

        End If
        ' Modal; the chosen value is returned into Pctrl through RtnControl.
        FrmNew.ShowDialog()
    End Sub

    Private Sub CmdCust_Click(sender As Object, e As EventArgs) Handles CmdCust.Click
        Get_Pending()
    End Sub
    Private Sub BtnCopyExit_Click(sender As Object, e As EventArgs) Handles BtnCopyExit.Click
        GrpCopy.Visible = False
        TxtCrCode.Focus()
    End Sub
    Private Sub TxtPc_TextChanged_1(sender As Object, e As EventArgs) Handles TxtPc.TextChanged

    End Sub
    Private Sub CmdSr_Click(sender As Object, e As EventArgs) Handles CmdSr.Click
        FraSr.Visible = True
        TxtCrno.Focus()
    End Sub
    Private Sub TxtCrno_TextChanged(sender As Object, e As EventArgs) Handles TxtCrno.TextChanged

    End Sub
    Private Sub TxtCrno_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles TxtCrno.Validating
        ' The first four characters are dropped and up to ten follow, so "SR01123456" gives
        ' "123456".
        Dim srno As String = Mid(TxtCrno.Text, 5, 10)
        LblRtn.Text = TransformN(
       BilldataFn.GET_SALESRETURNFORADJUST(Trim(srno), Trim(txtBranch.Text), 1), 10, m_IDecpos)
        ' Cash paid is bill less redeemed and returned amounts: 1,000 − (150 + 200) = 650; pay
        ' totals are then recalculated.
        TxtCashPaid.Text = Val(LblBIllamt.Text) - (Val(Lblredeemed.Text) + Val(LblRtn.Text))
        Calc_PayTotal()
        BtnCashOk.Focus()
    End Sub
    Private Sub BtnRedeem_Click(sender As Object, e As EventArgs) Handles BtnRedeem.Click
        FraRedeem.Visible = True
        TxtRedeem.Focus()

    End Sub
    Private Sub TxtRedeem_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles TxtRedeem.Validating
        Dim srno As String = Mid(TxtRedeem.Text, 5, 10)
        Lblredeemed.Text = TransformN(BilldataFn.GET_REDEEMEDFORADJUST(Trim(srno), Trim(txtBranch.Text), 1), 10, m_IDecpos)
        ' Lets the redeemed label repaint before cash paid is recomputed from it.
        Application.DoEvents()
        TxtCashPaid.Text = Val(LblBIllamt.Text) - (Val(Lblredeemed.Text) + Val(LblRtn.Text))
        Calc_PayTotal()
        BtnCashOk.Focus()
    End Sub
    Private Sub TxtRc_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtRc.KeyDown
        If e.KeyCode = Keys.F3 Then m_srchRepMas(TxtRc)
    End Sub
    Private Sub TxtRc_Validating(sender As Object, e As CancelEventArgs) Handles TxtRc.Validating
        'Validating
        ' A loaded bill calls this with e as Nothing: a refusal then keeps nothing (a POS bill may have no salesman).
        If e Is Nothing Then e = New CancelEventArgs()
        ' No salesman check when the user is heading for exit or the customer button.
        If ActiveControl Is btnexit Or ActiveControl Is CmdCust Then Exit Sub
        Repdatafn.GetRepMas(TxtRc.Text, RepData)
        If RepData.CRM_EXIST = False Then
            e.Cancel = True
            ' An unknown code opens the salesman search and then tabs on; a blank code is refused
            ' without a search.
            If Len(Trim(TxtRc.Text)) <> 0 Then m_srchRepMas(TxtRc) : SendKeys.Send("{tab}")
        Else
            LblRc.Text = RepData.CRM_NM
        End If
    End Sub
    Private Sub txtBranch_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles txtBranch.GiveFeedback
    End Sub
    Private Sub txtBranch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBranch.KeyDown

        Try
            ' The box is cleared before the search so it opens unfiltered.
            If e.KeyCode = Keys.F3 Then txtBranch.Text = "" : m_SrchBranch(txtBranch)
        Catch ex As Exception

        End Try

    End Sub
    Private Sub txtBranch_Validating(sender As Object, e As CancelEventArgs) Handles txtBranch.Validating

        ' Any exception is discarded, leaving e.Cancel as set so far.
        Try


            ' Unlike the settlement account, the branch cannot be left blank.
            If Len(Trim(txtBranch.Text)) = 0 Then e.Cancel = True : Exit Sub
            BRdataFn.GetBrmas(Trim(txtBranch.Text), BRdata, DbService1)
            If BRdata.BrExists = False Then
                e.Cancel = True
                Exit Sub
            End If
            LblBranch.Text = BRdata.Brnm
            ' The branch id stored in Tag is what the product search query joins stock on; the
            ' branch's stock-check flag becomes global.
            txtBranch.Tag = BRdata.Brid
            m_Stockcheck = BRdata.StockCheck
        Catch ex As Exception

        End Try

    End Sub
    Private Sub Txtcancbrcod_KeyDown(sender As Object, e As KeyEventArgs) Handles Txtcancbrcod.KeyDown

        Try
            If e.KeyCode = Keys.F3 Then m_SrchBranch(Txtcancbrcod)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TxtCopybranch_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCopybranch.KeyDown

        Try
            If e.KeyCode = Keys.F3 Then m_SrchBranch(TxtCopybranch)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Txtcancbrcod_Validating(sender As Object, e As CancelEventArgs) Handles Txtcancbrcod.Validating

        Try

            ' Same lookup as the main branch, but it only sets the cancel-branch label and leaves
            ' Tag and m_Stockcheck unchanged.
            If Len(Trim(Txtcancbrcod.Text)) = 0 Then e.Cancel = True : Exit Sub
            BRdataFn.GetBrmas(Trim(Txtcancbrcod.Text), BRdata, DbService1)
            If BRdata.BrExists = False Then
                e.Cancel = True
                Exit Sub
            End If
            Lblcancelbrcod.Text = BRdata.Brnm

        Catch ex As Exception

        End Try

    End Sub
    Private Sub TxtCopybranch_Validating(sender As Object, e As CancelEventArgs) Handles TxtCopybranch.Validating

        Try

            ' This branch code is the one GetBillHead and View_Bill use for duplicate copies.
            If Len(Trim(TxtCopybranch.Text)) = 0 Then e.Cancel = True : Exit Sub
            BRdataFn.GetBrmas(Trim(TxtCopybranch.Text), BRdata, DbService1)
            If BRdata.BrExists = False Then
                e.Cancel = True
                Exit Sub
            End If
            LblCopyBranch.Text = BRdata.Brnm
        Catch ex As Exception

        End Try
    End Sub

End Class
End Namespace
