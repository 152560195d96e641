' Handles the save, hold and print steps of the bill entry form. Btnsave writes the open bill to
' an XML file in the hold folder; Get_hold lists these files, and BtnCashOk_Click deletes one once
' its bill is saved. BtnPrint_Click checks the bill, then either opens the cash panel for
' tendering or posts one full payment row and calls BtnCashOk_Click itself. That handler saves
' through BilldataFn.UpdateOFFERBill, prints or shows the bill with View_Bill and clears the form.
' TxtCrCode_Validating checks the customer, or the receiving branch for bill type 1, including the
' credit limit.
Imports System.ComponentModel
Imports System.IO
Imports System.Xml
Imports CrystalDecisions.CrystalReports.Engine

Namespace allaNia
Partial Public Class BillEdit
    Inherits System.Windows.Forms.Form

    Dim Tstock As Double
    Dim Multirate As Boolean
    ''' <summary>
    ''' Set in TxtCrCode_Validating: True when the customer's Adftyp is 2.
    ''' </summary>
    Dim Export As Boolean

    ''' <summary>
    ''' Opens the cancel panel with both type lists reset and the bill flag and user credentials
    ''' cleared, so the password must be entered again.
    ''' </summary>
    Private Sub BtnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        GrpCancel.Visible = True
        CmbCtype.SelectedIndex = 0
        CmbCtyp.SelectedIndex = 0
        Billdata.BillExists = False
        txtPassword.Text = ""
        Userdata.UsrName = ""
        Userdata.UsrPwd = ""

        CmbCtype.Focus()
    End Sub

    Private Sub BtnCashOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCashOk.Click
        Dim ERRMESSAGE As String = ""
        ' Any unpaid balance blocks saving; a balance of zero or an overpayment passes.
        If Val(LblBalancetopay.Text) > 0 Then
            MsgBox("Payment Not Tallying")
            TxtCashPaid.Focus()
            Exit Sub
        End If
        Cunm = LblCrcode.Text
        ' When there is no customer name, the cashier is asked for one.
        If Len(Trim(Cunm)) = 0 Then Cunm = InputBox("Customer Name", "")
        TxtPc.Enabled = True
        If Setdata() Then
            BilldataFn.UpdateOFFERBill(Billdata, ERRMESSAGE)
            AltCash.Visible = False
            ' A bill number whose first two characters are blank means UpdateOFFERBill did not
            ' save, so its message is shown.
            If Len(Trim(Mid(Billdata.Billno, 1, 2))) = 0 Then
                MsgBox(ERRMESSAGE)
                Exit Sub
            End If
            ' Once the bill is saved, a bill that came from the hold list has its hold file
            ' removed; a failed delete is ignored.
            If Len(Trim(Hfil)) <> 0 Then
                Try
                    Kill(Application.StartupPath & "\hold\" & Hfil)
                Catch ex As Exception
                End Try
            End If
            ' View_Bill reads CmbCopyFormat and OptPrint, so it runs before the form is cleared.
            View_Bill(Billdata.Billno, Trim(txtBranch.Text), CmbBtyp.SelectedIndex + 1, "BILL", Hd)

            ClearAll()
            ClearFlex()
            ClearItems()
            TxtCrCode.Focus()
            ' The pole display gets two 20-character lines; each text is padded with spaces and
            ' cut to 20.
            PoleDisplay(Mid("        NEXT" & StrDup(20, " "), 1, 20) & Mid("  CUSTOMER PLEASE" & StrDup(20, " "), 1, 20), 0)
        End If

    End Sub

    ''' <summary>
    ''' Opens the copy panel prefilled with the current bill number and with the type lists, amount
    ''' and date cleared.
    ''' </summary>
    Private Sub BtnCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCopy.Click
        GrpCopy.Visible = True
        TxtCno.Text = Billdata.Billno
        CmbCtyp.SelectedIndex = 0
        CmbCtype.SelectedIndex = 0
        LblCopyAmt.Text = ""
        LblCopydate.Text = ""
        Billdata.BillExists = False
        If TxtCopybranch.Visible Then
            TxtCopybranch.Focus()
        Else
            TxtCno.Focus()
        End If
    End Sub

    Private Sub Btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnsave.Click
        ' Holds the bill: the grid lines go into an XML file in the hold folder, which the hold
        ' list reads back, and the screen is cleared for the next bill.
        If Val(LblNet.Text) = 0 Then KtFlex1.Focus() : Exit Sub
        SetGrid()
        SpDt.TableName = "Table"
        Directory.CreateDirectory(Application.StartupPath & "\hold")
        ' A bill recalled from the hold list is written back under its own file name.
        If Len(Trim(Hfil)) = 0 Then Hfil = Trim(txtBranch.Text) & Format(Now, "ddMMyyHHmmss") & ".xml"
        SpDt.WriteXml(Application.StartupPath & "\hold\" & Hfil)
        ClearAll()
        ClearFlex()
        ClearItems()
    End Sub

    ''' <summary>
    ''' Payment totals are recomputed after each cell edit, and also on every change to TxtCashPaid
    ''' and when it loses focus.
    ''' </summary>
    Private Sub DgvPay_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvPay.CellEndEdit
        Calc_PayTotal()
    End Sub

    Private Sub DgvPay_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DgvPay.CellValidating

    End Sub

    Private Sub DgvPay_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DgvPay.GotFocus
        TxtSod.Tag = ""
    End Sub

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

    Private Sub btnexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexit.Click
        Me.Close()
    End Sub

    Private Sub Get_Rpt(ByRef Ctl As ComboBox)
        Dim fils() As String
        Dim bmax As Integer
        Dim iLen As Integer
        Dim Typ As String = "BILL"
        ' Only layouts whose names start with BILL are listed. The folder prefix is removed
        ' from each name.
        fils = System.IO.Directory.GetFiles(Application.StartupPath & "\Reports", Typ & "*.RPT")
        Ctl.Items.Clear()
        For Each iFName In fils

            If System.IO.File.Exists(iFName) = True Then
                iLen = Len(iFName)
                ' bmax is the length of the folder prefix, so Mid keeps only the file name:
                ' StartupPath\Reports\BILLX.RPT is listed as BILLX.RPT.
                bmax = Len(Application.StartupPath & "\Reports\")
                Ctl.Items.Add(Mid(iFName, bmax + 1, iLen - bmax))

            End If
        Next
    End Sub

    ''' <summary>
    ''' Checks the bill, then settles payment either through the cash panel or directly.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Dim I As Integer
        ' An empty net total is refused only for bill type 0.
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
        ' A blank customer code is refused only when BRdata.Brcashier is 0.
        If Len(Trim(TxtCrCode.Text)) = 0 And (BRdata.Brcashier = 0) Then
            MsgBox("Customer Code Not Entered")
            TxtCrCode.Focus()
            Exit Sub
        End If
        ' CHECK COST RATE
        For I = 1 To KtFlex1.Rows - 1
            If Len(Trim(RnullS(KtFlex1.TextMatrix(I, 1)))) <> 0 Then
                ' A line with column 3 above zero is refused when column 6 / column 4 × column 24,
                ' rounded to 2 places, is below a nonzero column 16. Example: 500 / 5 × 1 = 100
                ' against 120 stops the print.
                If rnull(KtFlex1.TextMatrix(I, 3)) > 0 And (Math.Round(rnull(KtFlex1.TextMatrix(I, 6)) / rnull(KtFlex1.TextMatrix(I, 4)) * rnull(KtFlex1.TextMatrix(I, 24)), 2) < Math.Round(rnull(KtFlex1.TextMatrix(I, 16)), 2) And rnull(KtFlex1.TextMatrix(I, 16)) <> 0) Then
                    MsgBox("Selling Rate less than Cost  " & RnullS(KtFlex1.TextMatrix(I, 1)) & " " & RnullS(KtFlex1.TextMatrix(I, 2)))
                    KtFlex1.Focus()
                    Exit Sub
                End If
            End If

        Next


        ' On a Brcashier 1 branch with bill type 0, the cash panel opens with the whole net as the
        ' balance to pay, and the bill is saved later from BtnCashOk_Click.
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
        ' Otherwise one payment row covers the whole net under the customer code. The balance
        ' label is blanked so that the Val check in BtnCashOk_Click reads 0 and passes.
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

    ''' <summary>
    ''' Loads the layout chosen in CmbCopyFormat and binds the bill lines, the offer table to
    ''' subreport 0 and the RPT_BILLADDLESS table to subreport 1. It then prints or shows the
    ''' report. Under On Error Resume Next, a failing step is passed over and the next statement
    ''' runs.
    ''' </summary>
    Private Sub View_Bill(ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal Opt As String, Optional ByVal Hd As String = "")
        On Error Resume Next


        Dim reportForm As New Rpt_Viewer
        Dim LP As Object
        Dim Rct As New ReportDocument
        Dim TbillDet, TPayment, Toffer, Tadj As New DataTable
        TbillDet = BilldataFn.RPT_BILL(Billno, Brcod, Typ)

        TPayment = BilldataFn.RPT_BILLPAY(Billno, Brcod, Typ)
        Toffer = BilldataFn.RPT_BILLOFFER(Billno, Brcod)
        Tadj = BilldataFn.RPT_BILLADDLESS(Billno, Brcod, Typ)

        Rct.Load(Application.StartupPath & "\Reports\" & CmbCopyFormat.Text)
        Rct.SetDataSource(TbillDet)
        Rct.SetParameterValue("cpy", Trim(Opt))
        Rct.SetParameterValue("HD", Trim(Hd))


        Rct.Subreports(0).SetDataSource(Toffer)
        Rct.Subreports(1).SetDataSource(Tadj)
        If OptPrint.Checked = True Then
            'Print
            For LP = 1 To IIf(Sysc.TopMargin = 0, 1, Sysc.TopMargin)
                Rct.PrintToPrinter(1, False, 1, 999)
            Next LP

        Else
            reportForm.CrptV.ReportSource = Rct
            reportForm.Show()
        End If


    End Sub

    Private Sub TxtCrCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCrCode.Validating
        ' A loaded bill calls this with e as Nothing: a refusal then keeps nothing (a POS bill has no customer account).
        If e Is Nothing Then e = New System.ComponentModel.CancelEventArgs()
        ' Moving to Cancel, Exit, Copy or the bill type list skips the check so those controls
        ' stay reachable.
        If ActiveControl Is BtnCancel Or ActiveControl Is btnexit Or ActiveControl Is BtnCopy Or ActiveControl Is CmbBtyp Then Exit Sub
        If Len(Trim(TxtCrCode.Text)) = 0 And (BRdata.Brcashier = 1) Then Exit Sub
        If Me.ActiveControl?.Name = "BtnPayexit" Then Exit Sub
        ' For bill type 1, the code names another branch. The own branch is refused, an unknown
        ' branch is refused too, and a found branch is replaced by its account code. BRdata is
        ' then reloaded for the own branch, since GetBrmas filled it with the other one.
        If CmbBtyp.SelectedIndex = 1 Then
            If Trim(TxtCrCode.Text) = Trim(txtBranch.Text) Then
                e.Cancel = True
                Exit Sub
            End If
            BRdataFn.GetBrmas(TxtCrCode.Text, BRdata, DbService1)
            If Not BRdata.BrExists Then
                e.Cancel = True
                Exit Sub
            End If
            TxtCrCode.Text = BRdata.BrAcCode
            BRdataFn.GetBrmas(Trim(txtBranch.Text), BRdata, DbService1)
        End If
        CusdataFn.GetAcmas(TxtCrCode.Text, Cusdata, DbService1)
        If Cusdata.AcExists Then
            ' Only accounts of type "1" may be billed, and bill type 0 also needs AcUntyp CA, BA
            ' or SD.
            If Cusdata.Actyp <> "1" Then
                e.Cancel = True
                Exit Sub
            End If
            If CmbBtyp.SelectedIndex = 0 Then
                If Cusdata.AcUntyp <> "CA" And Cusdata.AcUntyp <> "BA" And Cusdata.AcUntyp <> "SD" Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            If Cusdata.Adftyp = 2 Then Export = True Else Export = False

            lblDisvoucher.Text = 0
            LblCrcode.Text = Cusdata.Acnm
            TxtCrCode.Tag = Cusdata.Acid
            If Trim(TxtRc.Text) = "" Then TxtRc.Text = Cusdata.Adrc
            If Trim(Cusdata.AdPh) <> "" Then TxtMob.Text = Cusdata.AdPh
            ' A nonzero limit is compared with the outstanding balance plus this bill's net.
            ' Example: 8000 + 2500 = 10500 against a limit of 10000 refuses the code with a
            ' message.
            If Cusdata.Adcrllimit <> 0 Then
                Dim AMT As Double = DbService1.fDGetbalance(m_Constring, Trim(TxtCrCode.Text), Format(m_Date, "yyyy-MM-dd"), Trim(txtBranch.Text), "CRYPTO_NAME_PLACEHOLDER", "CRYPTO_KEY_PLACEHOLDER")
                AMT = AMT + Val(LblNet.Text)
                If AMT > Cusdata.Adcrllimit Then
                    MsgBox("Outsanding Limit Exceeds - Outsanding is " & Trim(TransformN(AMT, 12, m_IDecpos, True, "")) & " Limit is " & Trim(TransformN(Cusdata.Adcrllimit, 12, m_IDecpos, True, "")))
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            CmbRtyp.SelectedIndex = 0

        Else
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Lists the held bills by file name only, stripping the hold folder prefix the same way
    ''' Get_Rpt does for layouts.
    ''' </summary>
    Private Sub Get_hold(ByRef Ctl As ListBox)
        Dim fils() As String
        Dim bmax As Integer
        Dim iLen As Integer
        fils = System.IO.Directory.GetFiles(Application.StartupPath & "\hold", "*.xml")
        Ctl.Items.Clear()
        For Each iFName In fils

            If System.IO.File.Exists(iFName) = True Then
                iLen = Len(iFName)
                bmax = Len(Application.StartupPath & "\hold\")
                Ctl.Items.Add(Mid(iFName, bmax + 1, iLen - bmax))
            End If
        Next
    End Sub
End Class
End Namespace
