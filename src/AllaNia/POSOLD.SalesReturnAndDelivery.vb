' Handles the touch-keypad entry fields and sub-panels of the POS form: SOD payment lines,
' duplicate bill copies, password checks, held bills, sales-return adjustment and payout, and Hd
' bill balance collection. Each text box's GotFocus stores itself in the shared Tbxt and sets
' cmdA.Tag, so SETKEY sends on-screen keypad presses into the box that last had focus. Validating
' handlers look records up through CusdataFn or BilldataFn, fill labels from the result, and set
' e.Cancel to keep focus when the lookup fails. Opening a sub-panel hides PnlSub and shows
' PnlSub2; the exit paths shown reverse this and return focus to TxtPc.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Math
Imports System.Xml
Imports Ionic.Zip
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.[Shared]

Namespace allaNia
Partial Public Class POSOLD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A blank or zero quantity passes with no check. Above 100 the user must confirm, and No is
    ''' the default button, so pressing Enter cancels and keeps focus (e.g. 150 prompts, 100 does
    ''' not). QtyEdit then runs with the stock id, the quantity and the current grid row count.
    ''' </summary>
    Private Sub TxtQty_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If Val(TxtQty.Text) = 0 Then
            Exit Sub
        End If
        If Val(TxtQty.Text) > 100 Then
            If MsgBox("Check Qty", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        If QtyEdit(Stid, Val(TxtQty.Text), ProData.CPm_Inv, Me.DgvItem.Rows.Count) = False Then
        Else
        End If
    End Sub

    ''' <summary>
    ''' Registers this box as the keypad target; cmdA.Tag records which field is active.
    ''' </summary>
    Private Sub TxtSod_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Tbxt = Me.TxtSod
        cmdA.Tag = "SOD"
    End Sub

    ''' <summary>
    ''' Up arrow sets Tag to "Y" before moving to DgvPay, so TxtSod_LostFocus does not pull focus on
    ''' to TxtCashPaid.
    ''' </summary>
    Private Sub TxtSod_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Up Then
            TxtSod.Tag = "Y"
            Me.DgvPay.Focus()
        End If
    End Sub

    ''' <summary>
    ''' An empty SOD field jumps straight to cash entry, unless Tag "Y" says the user is moving
    ''' elsewhere on purpose.
    ''' </summary>
    Private Sub TxtSod_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        If Len(Trim(TxtSod.Text)) = 0 And TxtSod.Tag <> "Y" Then
            Me.TxtCashPaid.Focus()
        End If
    End Sub

    Private Sub TxtSod_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' Skips the account lookup when focus is moving to a payment button, the pay grid or the
        ' cash field, so the user can leave an empty or partial SOD code without being blocked.
        If ActiveControl Is Me.TxtCashPaid Or ActiveControl Is Me.BtnCash Or ActiveControl Is Me.BtnHome Or ActiveControl Is Me.BtnCard Or ActiveControl Is Me.BtnPinelab Or ActiveControl Is Me.DgvPay Or ActiveControl Is Me.BtnDis Or ActiveControl Is Me.BtnCashOk Or ActiveControl Is Me.BtnRedeem Or ActiveControl Is Me.CmdSr Or ActiveControl Is Me.BtnCashExit Then
            Exit Sub
        End If
        ' GetAcmas fills the shared Cusdata for the trimmed code; AcExists decides the branch
        ' below.
        CusdataFn.GetAcmas(Trim(TxtSod.Text), Cusdata, Srv)
        ' On an unknown code, focus is held and Tag is set to "Y" to stop the LostFocus redirect.
        ' When text was typed, the account search opens with it, and the queued Tab moves on once
        ' a selection has been made.
        If Not Cusdata.AcExists Then
            e.Cancel = True
            TxtSod.Tag = "Y"
            If Len(Trim(TxtSod.Text)) <> 0 Then
                m_SrchAcmas(TxtSod, "")
                SendKeys.Send("{tab}")
            End If
        Else
            LblSod.Text = Cusdata.Cunm
            ICardno = ""
            ' Code "C" (any case) asks for a card number and repeats until the entry is non-blank,
            ' then keeps at most 20 characters.
            If UCase(Trim(TxtSod.Text)) = "C" Then
                Do While True
                    ICardno = InputBox("Card No.")
                    If Len(Trim(ICardno)) <> 0 Then Exit Do
                Loop
                ICardno = Trim(Mid(ICardno, 1, 20))
            End If
            ' A valid account starts with quantity 1, so the amount is rate × 1 unless the user
            ' changes it.
            TxtSodqty.Text = 1
        End If
    End Sub

    Private Sub TxtSodqty_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Tbxt = Me.TxtSodqty
        cmdA.Tag = "SODQTY"
        If Len(Trim(TxtSod.Text)) = 0 Then Me.TxtSod.Focus()
    End Sub

    Private Sub TxtSodqty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Up Then
            Me.DgvPay.Focus()
        End If
    End Sub

    Private Sub TxtSodqty_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' The amount is rate × quantity, formatted to m_IDecpos decimals (rate 25.5, qty 2 gives
        ' 51.00 when m_IDecpos is 2). Val reads non-numeric text as 0. Only this quantity step
        ' adds the line to the pay grid.
        LblSodamt.Text = TransformN(Val(TxtSodrate.Text) * Val(TxtSodqty.Text), 10, m_IDecpos, True, "")
        AddtoPayGrid()
    End Sub

    Private Sub TxtSodrate_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Tbxt = Me.TxtSodrate
        cmdA.Tag = "SODRATE"
        If Len(Trim(TxtSod.Text)) = 0 Then Me.TxtSod.Focus()
    End Sub

    Private Sub TxtSodrate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Up Then
            TxtSod.Tag = "Y"
            Me.DgvPay.Focus()
        End If
    End Sub

    Private Sub TxtSodrate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' Refreshes the displayed amount only; no pay-grid row is added from the rate field.
        LblSodamt.Text = TransformN(Val(TxtSodrate.Text) * Val(TxtSodqty.Text), 10, m_IDecpos, True, "")
    End Sub

    Private Sub DgvItem_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub TxtCno_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Does nothing unless the box really holds focus, so a GotFocus raised without focus does
        ' not redirect the keypad.
        If Not Me.TxtCno.Focused Then Exit Sub
        Tbxt = Me.TxtCno
        cmdA.Tag = "CNO"
    End Sub

    Private Sub TxtCno_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' The lookup is skipped when focus moves to the type combo, to the exit button, or to a
        ' keypad button, or while the copy group is hidden, so typing digits on the keypad does
        ' not validate a partial number.
        If ActiveControl Is Me.CmbCtyp Then Exit Sub
        If Me.ActiveControl?.Name = "BtnCopyExit" Or GrpCopy.Visible = False Then Exit Sub
        If ActiveControl Is Me.CmdOk Or ActiveControl Is Me.CmdPoint Or ActiveControl Is Me.Cmd0 Or ActiveControl Is Me.Cmd00 Or ActiveControl Is Me.cmd1 Or ActiveControl Is Me.Cmd2 Or ActiveControl Is Me.Cmd3 Or ActiveControl Is Me.cmd4 Or ActiveControl Is Me.Cmd5 Or ActiveControl Is Me.Cmd6 Or ActiveControl Is Me.Cmd7 Or ActiveControl Is Me.cmd8 Or ActiveControl Is Me.cmd9 Or ActiveControl Is Me.CmdClear Then Exit Sub
        Billdata.Billno = Trim(Me.TxtCno.Text)
        ' The combo index is 0-based and the bill type is 1-based; index 1 becomes "2" (Str adds a
        ' leading space, which Trim removes).
        Billdata.Billtype = Trim(Str(Me.CmbCtyp.SelectedIndex + 1))
        BilldataFn.GetBillHeadPOS(Billdata)
        If Billdata.BillExists Then
            LblCopyAmt.Text = TransformN(Billdata.Netamt, 12, m_IDecpos, True, "")
            LblCopydate.Text = Format(Billdata.BillDate, "dd/MM/yyyy")
        Else
            ' An unknown bill number keeps focus in the field.
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' S is "BACK", "ENTER" or text to append. BACK removes the last character of the trimmed text
    ''' ("123 " becomes "12"); on empty text it does nothing.
    ''' </summary>
    Private Sub SETKEY(ByVal S As String)
        If S = "BACK" Then
            If Len(Trim(Tbxt.Text)) <> 0 Then
                Tbxt.Text = Mid(Trim(Tbxt.Text), 1, Len(Trim(Tbxt.Text)) - 1)
            End If
        ElseIf S = "ENTER" Then
            ' With the hold list open, Enter goes to whatever has focus, which is normally the
            ' list. Otherwise the target box gets focus back first, so its own Enter handling and
            ' validation run.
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
    ''' Prints the duplicate copy for the bill number and type chosen in the copy group, then
    ''' restores the main panel and the payment buttons.
    ''' </summary>
    Private Sub BtnCopyOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GrpCopy.Visible = False
        PnlSub2.Visible = False
        Panelpaybuttons.Enabled = True
        View_Bill(Trim(TxtCno.Text), m_DefaultBranch, Me.CmbCtyp.SelectedIndex + 1, "DUPLICATE BILL COPY", "")
        PnlSub.Visible = True
        TxtPc.Focus()
    End Sub

    Private Sub txtUserID_GotFocus(sender As Object, e As EventArgs)
        Tbxt = txtUserID
        cmdA.Tag = "USERID"
        BtnCancelOk.Enabled = True
    End Sub

    Private Sub txtUserID_Validating(sender As Object, e As CancelEventArgs)

    End Sub

    Private Sub txtPassword_GotFocus(sender As Object, e As EventArgs)
        Tbxt = txtPassword
        cmdA.Tag = "PASSWORD"
    End Sub

    ''' <summary>
    ''' An empty password, or one that differs from Userdata.UsrPwd after trimming, keeps focus in
    ''' the field.
    ''' </summary>
    Private Sub txtPassword_Validating(sender As Object, e As CancelEventArgs)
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
    ''' Fills the list with the names of the .xml files in the hold folder under the startup path,
    ''' with the folder prefix cut off. With a 12-character prefix and a 20-character path, Mid(s,
    ''' 13, 8) leaves the 8-character file name. Directory.GetFiles throws if the folder does not
    ''' exist.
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

    ''' <summary>
    ''' Held bills can be listed only when the item grid is empty, so a held bill is never merged
    ''' with items already being billed.
    ''' </summary>
    Private Sub BtnUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnUpdate.Click
        Dim doc As New XmlDocument()
        If DgvItem.Rows.Count > 0 Then
            MsgBox("Product Exist in Grid")
            Exit Sub
        End If
        ListHold.Visible = True
        Get_hold(ListHold)
        ListHold.Focus()
    End Sub

    Private Sub DgvItem_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs)
        Try

            ' Only edits in columns after index 2 recalculate totals. Any exception from the edit
            ' or the recalculation is discarded.
            If e.ColumnIndex > 2 Then
                Calc_Total()
            End If


        Catch ex As Exception

        End Try
    End Sub

    Private Sub DgvItem_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)
        Try

            Call Enablefields()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub DgStock_DoubleClick(sender As Object, e As EventArgs)
        ' The st_id of the current stock row becomes Stid, then one unit is added to the item
        ' grid.
        Stid = Module1.rnull(DgStock.Rows(DgStock.CurrentRow.Index).Cells("st_id").Value)
        FraStock.Visible = False
        AddtoGrid(1)
    End Sub

    Private Sub DgStock_KeyDown(sender As Object, e As KeyEventArgs)
        ' F12 does the same as a double-click on the stock grid.
        If e.KeyCode = Keys.F12 Then
            Stid = Module1.rnull(DgStock.Rows(DgStock.CurrentRow.Index).Cells("st_id").Value)
            FraStock.Visible = False
            AddtoGrid(1)
        End If
    End Sub

    ''' <summary>
    ''' Opens a product search over promas joined to commas, returning name, company, sale rate,
    ''' MRP, barcode and code. The result goes back into Pctrl through RtnControl, and the dialog is
    ''' modal.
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
        ' Each column is wrapped in max() with the alias named in search_arr, and the header text
        ' is padded so its segments line up with those columns.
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

    Private Sub CmdCust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCust.Click
        PnlSub.Visible = False
        PnlSub2.Visible = True
        AltPayment.Visible = True
        TxtCrCode.Focus()
    End Sub
    Private Sub BtnCopyExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GrpCopy.Visible = False
        PnlSub2.Visible = False
        Panelpaybuttons.Enabled = True
        PnlSub.Visible = True
        TxtPc.Focus()
    End Sub

    Private Sub CmdSr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FraSr.Visible = True
        TxtCrno.Focus()
    End Sub
    Private Sub TxtCrno_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Me.TxtCrno.Focused Then Exit Sub
        Tbxt = Me.TxtCrno
        cmdA.Tag = "CRNO"
    End Sub

    ''' <summary>
    ''' Characters 5 to 14 of the scanned text are taken as the return number ("ABCD000123" gives
    ''' "000123"). Its adjustable amount is shown in LblRtn.
    ''' </summary>
    Private Sub TxtCrno_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim tempst As String
        tempst = Mid(TxtCrno.Text, 5, 10)
        LblRtn.Text = TransformN(BilldataFn.GET_SALESRETURNFORADJUST(Trim(tempst), m_DefaultBranch, 1), 10, m_IDecpos, True, "")
        ' When m_Counter is "NO", cash paid becomes bill minus redeemed, return and
        ' discount-voucher amounts: 1000 − (100 + 250 + 50) = 600.
        If m_Counter = "NO" Then
            TxtCashPaid.Text = Val(LblBillamt.Text) - (Val(Lblredeemed.Text) + Val(LblRtn.Text) + Val(LblDisvouamt.Text))
            Calc_PayTotal()
            BtnCashOk.Focus()
        Else
            Calc_PayTotal()
        End If
    End Sub

    Private Sub CmdSrpayExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FrSrpay.Visible = False
        PnlSub2.Visible = False
        Panelpaybuttons.Enabled = True
        PnlSub.Visible = True
        TxtPc.Focus()
    End Sub

    Private Sub CmdSrpay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSrpay.Click
        PnlSub.Visible = False
        PnlSub2.Visible = True
        FrSrpay.Visible = True
        TxtSrpaycardno.Focus()
    End Sub
    Private Sub TxtSrpaycardno_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Tbxt = Me.TxtSrpaycardno
        cmdA.Tag = "SRPAYCARDNO"
    End Sub
    ''' <summary>
    ''' Uses the same 5-to-14 character slice. The amount found is kept in Tag for
    ''' CmdSrpayPrint_Click, and a zero amount closes the panel at once.
    ''' </summary>
    Private Sub TxtSrpaycardno_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim tempst As String
        tempst = Mid(TxtSrpaycardno.Text, 5, 10)
        TxtSrpaycardno.Tag = TransformN(BilldataFn.GET_SALESRETURNFORADJUST(Trim(tempst), m_DefaultBranch, 1), 10, m_IDecpos, True, "")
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

    ''' <summary>
    ''' Loads srpayment.rpt, fills its four parameters and sends pages 1 to 999 of one uncollated
    ''' copy to the default printer.
    ''' </summary>
    Private Sub View_srpay(ByVal Billno As String, ByVal Amt As Double, ByVal Crno As String, ByVal Dt As String)

        Dim v As Rpt_Viewer = New Rpt_Viewer
        Dim cryRpt As New ReportDocument
        cryRpt.Load(Application.StartupPath + "\Reports\srpayment.rpt")
        cryRpt.SetParameterValue("No", Trim(Billno))
        cryRpt.SetParameterValue("Amt", Trim(TransformN(Amt, 12, m_IDecpos, True, "")))
        cryRpt.SetParameterValue("Crno", Trim(Crno))
        cryRpt.SetParameterValue("Date", Trim(Dt))
        cryRpt.PrintToPrinter(1, False, 1, 999)
        cryRpt.Close()
        cryRpt.Dispose()

    End Sub

    ''' <summary>
    ''' Needs a non-blank return number and a non-zero amount in Tag from validation. AddPAYMENTPOS
    ''' records an "SR" payment for the logged-in user and counter, and its reference is printed on
    ''' the slip.
    ''' </summary>
    Private Sub CmdSrpayPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim tempst As String
        Dim RefNo As String
        tempst = Mid(TxtSrpaycardno.Text, 5, 10)
        If Len(Trim(tempst)) = 0 Then Exit Sub
        If Val(TxtSrpaycardno.Tag) = 0 Then
            MsgBox("Not found")
            Exit Sub
        End If
        RefNo = BilldataFn.AddPAYMENTPOS(tempst, Val(TxtSrpaycardno.Tag), "SR", m_LogedinUser, m_couid)

        ' The panel closes before printing. A zero reference skips the print and leaves focus
        ' where it is.
        FrSrpay.Visible = False
        PnlSub2.Visible = False
        Panelpaybuttons.Enabled = True
        PnlSub.Visible = True
        If RefNo = 0 Then Exit Sub
        View_srpay(RefNo, Val(TxtSrpaycardno.Tag), tempst, Format(m_Date, "dd/MM/yyyy"))
        TxtPc.Focus()
    End Sub

    Private Sub TxtHdBillno_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Tbxt = Me.TxtHdBillno
        cmdA.Tag = "HDBILLNO"
    End Sub

    Private Sub TxtHdBillno_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' Keypad and close-button focus changes skip the balance lookup, as in TxtCno_Validating.
        If ActiveControl Is Me.CmdOk Or ActiveControl Is Me.CmdPoint Or ActiveControl Is Me.Cmd0 Or ActiveControl Is Me.Cmd00 Or ActiveControl Is Me.cmd1 Or ActiveControl Is Me.Cmd2 Or ActiveControl Is Me.Cmd3 Or ActiveControl Is Me.cmd4 Or ActiveControl Is Me.Cmd5 Or ActiveControl Is Me.Cmd6 Or ActiveControl Is Me.Cmd7 Or ActiveControl Is Me.cmd8 Or ActiveControl Is Me.cmd9 Or ActiveControl Is Me.CmdClear Then Exit Sub
        If Me.ActiveControl?.Name = "CmdCloseHd" Then Exit Sub
        ' Looks up the outstanding balance of the Hd bill for the logged-in user. A missing bill
        ' or a zero balance shows a message and closes the panel through CmdCloseHd_Click.
        BilldataFn.GetHdBalance(Trim(TxtHdBillno.Text), m_LogedinUser, Billdata)
        If Not Billdata.BillExists Then
            MsgBox("No pending")
            CmdCloseHd_Click(Me, e)
            Exit Sub
        Else
            LblNmHd.Text = Billdata.Cuname
            LblBalancetopayHd.Text = TransformN(Billdata.Netamt, 12, m_IDecpos, True, "")
            LblHdAmount.Text = TransformN(Billdata.Netamt, 12, m_IDecpos, True, "")
            If Val(LblHdAmount.Text) = 0 Then
                MsgBox("No pending")
                CmdCloseHd_Click(Me, e)
                Exit Sub
            End If

        End If
    End Sub

    ''' <summary>
    ''' Builds a new DataTable with six string columns and binds it to DgvHd, replacing any earlier
    ''' table and its rows. Rate and amount use the format "N" plus m_IDecpos ("N2" for 2), quantity
    ''' uses "N0", and the card number column is hidden.
    ''' </summary>
    Private Sub ClearHDFlex()
        Paydt = New DataTable
        Paydt.Clear()
        Paydt.Columns.Add(New DataColumn("PAY_COD", GetType(String)))
        Paydt.Columns.Add(New DataColumn("PAY_NM", GetType(String)))
        Paydt.Columns.Add(New DataColumn("PAY_RATE", GetType(String)))
        Paydt.Columns.Add(New DataColumn("PAY_QTY", GetType(String)))
        Paydt.Columns.Add(New DataColumn("PAY_AMT", GetType(String)))
        Paydt.Columns.Add(New DataColumn("PAY_CARDNO", GetType(String)))
        DgvHd.DataSource = Paydt
        DgvHd.EnableHeadersVisualStyles = False
        DgvHd.ColumnHeadersDefaultCellStyle.BackColor = Color.DarkSlateGray
        DgvHd.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        With DgvHd.Columns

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
    ''' <summary>
    ''' Opens the Hd panel with a fresh grid and all totals and inputs blanked, then starts at the
    ''' bill number.
    ''' </summary>
    Private Sub BtnHd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHd.Click
        PnlSub.Visible = False
        PnlSub2.Visible = True
        FraHd.Visible = True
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
    Private Sub TxtSodHd_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Tbxt = Me.TxtSodHd
        cmdA.Tag = "SODHD"
    End Sub


    ''' <summary>
    ''' Same redirect rule as TxtSod_LostFocus, using this box's own Tag.
    ''' </summary>
    Private Sub TxtSodHd_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        If Len(Trim(TxtSodHd.Text)) = 0 And TxtSodHd.Tag <> "Y" Then
            Me.TxtCashPaidHd.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Keypad buttons, close, print, cash field and grid focus skip the lookup, so the user can
    ''' leave the field without a valid account.
    ''' </summary>
    Private Sub TxtSodHd_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If ActiveControl Is Me.CmdOk Or ActiveControl Is Me.CmdPoint Or ActiveControl Is Me.Cmd0 Or ActiveControl Is Me.Cmd00 Or ActiveControl Is Me.cmd1 Or ActiveControl Is Me.Cmd2 Or ActiveControl Is Me.Cmd3 Or ActiveControl Is Me.cmd4 Or ActiveControl Is Me.Cmd5 Or ActiveControl Is Me.Cmd6 Or ActiveControl Is Me.Cmd7 Or ActiveControl Is Me.cmd8 Or ActiveControl Is Me.cmd9 Or ActiveControl Is Me.CmdClear Then Exit Sub
        If ActiveControl Is Me.CmdCloseHd Or ActiveControl Is Me.CmdPrintHd Or ActiveControl Is Me.TxtCashPaidHd Or ActiveControl Is Me.DgvHd Then Exit Sub
        CusdataFn.GetAcmas(Trim(TxtSodHd.Text), Cusdata, Srv)
        ' An unknown code holds focus and opens the account search, as in TxtSod_Validating. A
        ' known code sets quantity 1.
        If Not Cusdata.Cuexists Then
            e.Cancel = True
            TxtSodHd.Tag = "Y"
            If Len(Trim(TxtSodHd.Text)) <> 0 Then
                m_SrchAcmas(TxtSodHd, "")
                SendKeys.Send("{tab}")
            End If

        Else
            LblSodHd.Text = Cusdata.Cunm
            TxtSodQtyHd.Text = 1

        End If
    End Sub

    Private Sub TxtSodRateHd_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Tbxt = Me.TxtSodRateHd
        cmdA.Tag = "SODRATEHD"
        If Len(Trim(TxtSodHd.Text)) = 0 Then Me.TxtSodHd.Focus()
    End Sub

    Private Sub TxtSodRateHd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Up Then
            TxtSodHd.Tag = "Y"
            Me.DgvHd.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Amount = rate × quantity, shown only; the row is added from the quantity field.
    ''' </summary>
    Private Sub TxtSodRateHd_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        LblSodAmtHd.Text = TransformN(Val(TxtSodRateHd.Text) * Val(TxtSodQtyHd.Text), 10, m_IDecpos, True, "")

    End Sub

    Private Sub TxtSodQtyHd_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Tbxt = Me.TxtSodQtyHd
        If Len(Trim(TxtSodHd.Text)) = 0 Then Me.TxtSodHd.Focus()
    End Sub

    Private Sub TxtSodQtyHd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Up Then
            Me.DgvHd.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the amount and then adds the line to the Hd grid, so the amount label is current
    ''' when AddtoHDGrid runs.
    ''' </summary>
    Private Sub TxtSodQtyHd_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        LblSodAmtHd.Text = TransformN(Val(TxtSodRateHd.Text) * Val(TxtSodQtyHd.Text), 10, m_IDecpos, True, "")
        AddtoHDGrid()
    End Sub

    ''' <summary>
    ''' Any cell edit recalculates the Hd payment totals.
    ''' </summary>
    Private Sub DgvHd_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs)
        Calc_PayTotalHd()


    End Sub

    ''' <summary>
    ''' Clears the "Y" flag set by the Up-arrow handlers, so TxtSodHd_LostFocus redirects empty
    ''' entries again.
    ''' </summary>
    Private Sub DgvHd_GotFocus(sender As Object, e As EventArgs)
        TxtSodHd.Tag = ""

    End Sub

    ''' <summary>
    ''' Enter sends a Tab, moving on to the next cell or control.
    ''' </summary>
    Private Sub DgvHd_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{Tab}")
        End If
    End Sub
End Class
End Namespace
