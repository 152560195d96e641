' Runs the bill form's side panels: cancelling and reprinting bills, paying through an account
' with a credit-limit check, sales-return and redeem adjustments to the cash due, branch lookups,
' product search and pack or stock picks for the item grid. Button handlers show a panel and reset
' the shared Billdata or Userdata. Validating handlers then look up records and either fill labels
' or set e.Cancel to keep focus until the input is valid. TxtSod.Tag "Y" marks a deliberate move
' back to DgvPay, and txtBranch.Tag carries the branch id into the product query. Payment changes
' end in Calc_PayTotal, and item changes end in Calc_Total.
Imports DevExpress.XtraReports.UI
Imports allaNia.Module1
Imports allaNia.ModuleSrch
Imports allaNia.ModuleSaveMaster
Imports allaNia.BillModule
Imports System.Runtime.InteropServices
Imports System.IO
Imports CrystalDecisions.[Shared]
Imports CrystalDecisions.CrystalReports.Engine
Imports DevExpress.XtraEditors
Imports allaNia.CLS
Imports Ionic.Zip
Imports System.Data.SqlClient
Imports allaNia.Billing
Imports System.Drawing.Printing
Imports System.Xml
Imports DevExpress.XtraEditors.Controls

Namespace allaNia
Partial Public Class JOBISSUE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the cancel panel from a clean state. Clearing BillExists makes BtnCancelOk do nothing
    ''' until a lookup sets it true again. Once UsrPwd is blanked, txtPassword_Validating rejects
    ''' every password until Userdata is filled again.
    ''' </summary>
    Private Sub BtnCancel_Click(sender As Object, e As EventArgs)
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

    ''' <summary>
    ''' Lists the report files in the Reports folder as bare file names. cBegin is the length of the
    ''' folder path plus its trailing backslash, and Mid keeps what follows. For example, with
    ''' startup "C:\App" the prefix has 15 characters, so "C:\App\Reports\Sale.RPT" (23 characters)
    ''' yields the last 8, "Sale.RPT".
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As ComboBox)
        Dim sFiles() As String
        Dim cFile, Ex As String
        Dim cBegin As Integer
        Dim cLen As Integer
        sFiles = IO.Directory.GetFiles(Application.StartupPath & "\Reports", Ex & "*.RPT")
        Ctl.Items.Clear()
        For Each cFile In sFiles
            If IO.File.Exists(cFile) Then
                cLen = Len(cFile)
                cBegin = Len(Application.StartupPath & "\Reports\")
                Ctl.Items.Add(Mid(cFile, cBegin + 1, cLen - cBegin))
            End If
        Next
    End Sub
    ''' <summary>
    ''' Uses the same prefix trimming as Get_Rpt, for the .xml files in the hold folder.
    ''' Directory.GetFiles throws if that folder does not exist.
    ''' </summary>
    Private Sub Get_hold(ByRef Ctl As ListBox)
        Dim sFiles() As String
        Dim cFile As String
        Dim cBegin As Integer
        Dim cLen As Integer
        sFiles = IO.Directory.GetFiles(Application.StartupPath & "\hold", "*.xml")
        Ctl.Items.Clear()
        For Each cFile In sFiles
            If IO.File.Exists(cFile) Then
                cLen = Len(cFile)
                cBegin = Len(Application.StartupPath & "\hold\")
                Ctl.Items.Add(Mid(cFile, cBegin + 1, cLen - cBegin))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Leaves the panel open and does nothing unless a bill lookup has set BillExists. Style
    ''' Question+4+256 is a Yes/No box with No as the default button, and 6 is the Yes result, so
    ''' only Yes cancels. After the prompt the panel closes whether or not CancelBill ran.
    ''' </summary>
    Private Sub BtnCancelOk_Click(sender As Object, e As EventArgs) Handles BtnCancelOk.Click
        Dim Msg As String
        If Billdata.BillExists = False Then
            Exit Sub
        End If
        If MsgBox("Do you want to Cancel this bill", MsgBoxStyle.Question + 4 + 256) = 6 Then


            ' The bill type is the 1-based position in CmbCtype. For example, the second entry
            ' gives type 2.
            Billdata.Billtype = CmbCtype.SelectedIndex + 1
            Msg = BilldataFn.CancelBill(Billdata, Trim$(txtUserID.Text), Txtcancbrcod.Text)
            MsgBox(Msg)
        End If
        GrpCancel.Visible = False
        TxtJob.Focus()
    End Sub

    ''' <summary>
    ''' Prefills the current bill number and clears BillExists, so TxtCno_Validating must load the
    ''' bill again. Focus starts on the branch box when that box is shown, because the lookup needs
    ''' the branch.
    ''' </summary>
    Private Sub BtnCopy_Click(sender As Object, e As EventArgs)
        GrpCopy.Visible = True
        TxtCno.Text = Billdata.Billno
        CmbCtyp.SelectedIndex = 0
        CmbCtype.SelectedIndex = 0
        LblCopyAmt.Text = ""
        LblCopydate.Text = ""
        Billdata.BillExists = False

        If TxtCopybranch.Visible = True Then
            TxtCopybranch.Focus()
        Else
            TxtCno.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Any edited payment cell recomputes the payment totals.
    ''' </summary>
    Private Sub DgvPay_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DgvPay.CellEndEdit
        Calc_PayTotal()
    End Sub

    Private Sub DgvPay_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles DgvPay.CellValidating
    End Sub

    ''' <summary>
    ''' Clears the marker set by Up-arrow in the payment fields. TxtSod_LostFocus runs before this
    ''' handler, so it has already read the marker.
    ''' </summary>
    Private Sub DgvPay_GotFocus(sender As Object, e As EventArgs) Handles DgvPay.GotFocus
        TxtSod.Tag = ""
    End Sub

    ''' <summary>
    ''' Enter acts as Tab. The key is not marked handled, so the grid also receives it.
    ''' </summary>
    Private Sub DgvPay_KeyDown(sender As Object, e As KeyEventArgs) Handles DgvPay.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{Tab}")
        End If
        Return
    End Sub


    Private Sub BtnWeight_Click(sender As Object, e As EventArgs)
        ' No recalculation while lblDisvoucher holds a non-zero value.
        If Val(lblDisvoucher.Text) <> 0 Then Exit Sub
        Calc_Total()
        Return
    End Sub


    ''' <summary>
    ''' Up sets Tag "Y" before moving focus. That way TxtSod_LostFocus, which fires first, does not
    ''' send focus on to TxtCashPaid. F3 opens the account search limited to types CA, BA and SD.
    ''' </summary>
    Private Sub TxtSod_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtSod.KeyDown
        If e.KeyCode = Keys.Up Then
            TxtSod.Tag = "Y"
            DgvPay.Focus()
        ElseIf e.KeyCode = Keys.F3 Then
            ModuleSrch.m_SrchAcmas(TxtSod, "(ac_untyp='CA' or ac_untyp='BA' or ac_untyp='SD')")
        End If
    End Sub

    Private Sub TxtSod_LostFocus(sender As Object, e As EventArgs) Handles TxtSod.LostFocus
        ' A blank account means no account payment, so focus jumps to TxtCashPaid. Up-arrow
        ' navigation, flagged by Tag "Y", is exempt.
        If Len(Trim(TxtSod.Text)) = 0 And TxtSod.Tag <> "Y" Then
            TxtCashPaid.Focus()
        Else

            Return
        End If
    End Sub

    ''' <summary>
    ''' Accepts only an existing account of type CA, BA or SD. An unknown code keeps focus and opens
    ''' the search. If the search filled the box, a Tab moves on, which runs validation again. A
    ''' known account of another type is simply refused.
    ''' </summary>
    Private Sub TxtSod_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtSod.Validating
        Dim newbal As Double

        If ActiveControl Is btnexit Then Exit Sub
        If Len(Trim(TxtSod.Text)) = 0 Then
            TxtCashPaid.Focus()
            Exit Sub
        End If
        CusdataFn.GetAcmas(Trim(TxtSod.Text), Cusdata, DbService1)
        If Cusdata.AcExists = False Then
            e.Cancel = True
            TxtSod.Tag = "Y"
            If Len(Trim(TxtSod.Text)) <> 0 Then
                ModuleSrch.m_SrchAcmas(TxtSod, "(ac_untyp='CA' or ac_untyp='BA' or ac_untyp='SD')")
                SendKeys.Send("{tab}")
            End If
            Exit Sub
        Else
            If Cusdata.AcUntyp <> "CA" And Cusdata.AcUntyp <> "BA" And Cusdata.AcUntyp <> "SD" Then
                e.Cancel = True
                Exit Sub
            End If
            ' Only SD accounts with a non-zero limit are checked. A limit of 0 means no check.
            If Cusdata.AcUntyp = "SD" Then
                If Cusdata.Adcrllimit <> 0 Then
                    ' The check uses the balance as at m_Date for the current branch plus this
                    ' bill's net. For example, balance 4,000 plus net 1,500 gives 5,500, which
                    ' exceeds a 5,000 limit, so the entry is refused with both figures shown.
                    newbal = DbService1.fDGetbalance(m_Constring, Trim$(TxtSod.Text), Format(m_Date, "yyyy-MM-dd"), Trim$(txtBranch.Text), "YOUR_SERVICE_USER", "YOUR_SERVICE_PASSWORD")
                    newbal = newbal + Val(LblNet.Text)
                    If newbal > Cusdata.Adcrllimit Then
                        MsgBox("Outstanding Limit Exceeds - Outstanding is " & Trim$(TransformN(newbal, 12, m_IDecpos, True)) & " " & "Limit is " & Trim$(TransformN(Cusdata.Adcrllimit, 12, m_IDecpos, True)))
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
            End If
            LblSod.Text = Cusdata.Acnm
            ICardno = ""
            ' Code "C" needs a card number. InputBox returns an empty string on Cancel, so the
            ' loop repeats until something non-blank is typed. Input longer than 20 characters is
            ' cut to 20.
            If UCase(Trim$(TxtSod.Text)) = "C" Then
                While Len(Trim(ICardno)) = 0
                    ICardno = InputBox("Card No.", "")
                End While
                ICardno = Trim(Mid(ICardno, 1, 20))
            End If
            ' The quantity defaults to 1 for each accepted account.
            TxtSodqty.Text = 1
        End If
    End Sub

    Private Sub TxtSodqty_GotFocus(sender As Object, e As EventArgs) Handles TxtSodqty.GotFocus
        ' With no account entered, the quantity field is skipped.
        If Len(Trim(TxtSod.Text)) = 0 Then
            TxtCashPaid.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub TxtSodqty_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtSodqty.KeyDown
        If e.KeyCode = Keys.Up Then
            DgvPay.Focus()
        End If
    End Sub

    Private Sub TxtSodqty_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtSodqty.Validating

    End Sub

    Private Sub TxtSodrate_GotFocus(sender As Object, e As EventArgs) Handles TxtSodrate.GotFocus
        ' Without an account the rate is skipped too. An empty or zero rate is prefilled with the
        ' balance still to pay.
        If Len(Trim(TxtSod.Text)) = 0 Then
            TxtCashPaid.Focus()
            Exit Sub
        End If
        If Val(TxtSodrate.Text) = 0 Then TxtSodrate.Text = LblBalancetopay.Text
    End Sub

    Private Sub TxtSodrate_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtSodrate.KeyDown
        If e.KeyCode = Keys.Up Then
            TxtSod.Tag = "Y"
            DgvPay.Focus()
        End If
    End Sub


    Private Sub TxtSodrate_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtSodrate.Validating
        ' The amount is rate times quantity, formatted to m_IDecpos decimals; for example, 250 × 2
        ' gives 500. The line is then pushed to the payment grid. This runs on every validation
        ' and never cancels.
        LblSodamt.Text = TransformN(Val(TxtSodrate.Text) * Val(TxtSodqty.Text), 10, m_IDecpos, True)
        AddtoPayGrid()
    End Sub

    Private Sub TxtCno_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtCno.Validating
        ' Skips the lookup when moving to the copy-type combo or the copy exit button, or when the
        ' copy panel is hidden.
        If ActiveControl Is CmbCtyp Then Exit Sub
        If Me.ActiveControl?.Name = "BtnCopyExit" Or GrpCopy.Visible = False Then Exit Sub
        Billdata.Billno = Trim$(TxtCno.Text)
        ' Billtype is stored as the text of the 1-based combo index. GetBillHead searches within
        ' the branch in TxtCopybranch and sets BillExists.
        Billdata.Billtype = Trim$(Str(CmbCtyp.SelectedIndex + 1))
        BilldataFn.GetBillHead(Billdata, TxtCopybranch.Text)
        If Billdata.BillExists = True Then
            LblCopyAmt.Text = TransformN(Billdata.Netamt, 12, m_IDecpos, True)
            LblCopydate.Text = Format(Billdata.BillDate, "dd/MM/yyyy")
        Else
            ' An unknown bill keeps focus in the number box.
            e.Cancel = True
            Return
        End If

    End Sub

    Private Sub txtUserID_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtUserID.Validating

    End Sub

    Private Sub txtPassword_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtPassword.Validating
        ' A blank password, or one that differs from Userdata.UsrPwd, keeps focus in the box.
        If Len(Trim$(txtPassword.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        If Trim$(txtPassword.Text) <> Userdata.UsrPwd Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub


    Private Sub DgStock_KeyDown(sender As Object, e As KeyEventArgs) Handles DgStock.KeyDown
        ' Enter copies the chosen stock row's st_id into column 11 and its st_nrt into column 16
        ' of the current item row. It then hides the stock frame.
        If e.KeyCode = Keys.Enter Then
            Stid = rnull(DgStock.Rows(DgStock.CurrentRow.Index).Cells("st_id").Value)
            KtFlex1.set_TextMatrix(KtFlex1.Row, 11, Stid)
            KtFlex1.set_TextMatrix(KtFlex1.Row, 16, rnull(DgStock.Rows(DgStock.CurrentRow.Index).Cells("st_nrt").Value))
            FraStock.Visible = False
            KtFlex1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opens the product search in one of two layouts. With Sysc.Partno 0 it searches by name and
    ''' shows company, rates and barcode. Otherwise it searches by barcode and shows branch stock
    ''' and rack. Both layouts exclude pm_inv 3 and inactive products and cap the list at 200 rows.
    ''' The sSearch entries name the columns in the same order as the header segments.
    ''' </summary>
    Sub m_srchpromasBILL(ByVal Pctrl As Control)
        Dim sSearch(6) As String
        Dim Strhead As String
        Dim sqlstr As String
        Dim objSrch As New Search_FrmNew
        If Sysc.Partno = 0 Then
            sqlstr = "SELECT TOP 200 max(pm_nm) pm_nm ,max(cm_nm) cm_nm,max(str(pm_srt,9,2)) pm_srt,max(str(pm_mrp,9,2)) pm_mrp,max(pm_barcode) pm_mbcod, max(pm_cod) pm_cod " & _
                     " FROM promas with (nolock) LEFT JOIN commas ON (PM_CC=CM_COD) where isnull(pm_inv,0)<>3 and isnull(pm_inactive,0)<>1 "
            Strhead = "Name                                 |Company                             |Se.Rate   |M.R.P     |M.Barcode       |Code        "

            sSearch(0) = "pm_nm"
            sSearch(1) = "cm_nm"
            sSearch(2) = "pm_srt"
            sSearch(3) = "pm_mrp"
            sSearch(4) = "pm_mbcod"
            sSearch(5) = "pm_cod"

            objSrch.RtnControl = Pctrl
            objSrch.SearchData(sqlstr, "pm_nm", "pm_nm", Pctrl.Text, 5, _
                                       Strhead, sSearch, "D", "pm_cod")

        Else
            ' The branch id comes from txtBranch.Tag through Val, so only a number enters the SQL
            ' text. If the tag is empty, Val gives 0. ISNULL shows stock 0 where no view row
            ' joins.
            sqlstr = "SELECT TOP 200 max(pm_barcode) pm_barcode,max(pm_nm) pm_nm ,MAX(ISNULL(VST_QTY,0)) Stock,max(str(pm_srt,9,2)) pm_srt,max(str(pm_crt,9,2)) pm_crt,max(VBK_RACKNO) RACK, max(pm_cod) pm_cod" & _
                     " FROM promas with (nolock) LEFT JOIN VIEWBRSTOCK ON (PM_ID=VST_PMID AND VST_BRID=" & Val(txtBranch.Tag) & ")" & _
                     " where isnull(pm_inv,0)<>3  and isnull(pm_inactive,0)<>1 "

            Strhead = "Part No                        |Name                                 |Stock            |Se.Rate   |C.Price     |Rack         |Code        "
            sSearch(0) = "pm_barcode"
            sSearch(1) = "pm_nm"
            sSearch(2) = "Stock"
            sSearch(3) = "pm_srt"
            sSearch(4) = "pm_crt"
            sSearch(5) = "RACK"
            sSearch(6) = "pm_cod"


            objSrch.RtnControl = Pctrl
            ' The barcode layout is widened to this form's width to fit its seven columns.
            objSrch.Width = Width
            objSrch.SearchData(sqlstr, "pm_barcode", "pm_barcode", Pctrl.Text, 6, _
                                       Strhead, sSearch, "D", "pm_cod", 2)
        End If
        objSrch.ShowDialog()

    End Sub

    Private Sub BtnCopyExit_Click(sender As Object, e As EventArgs) Handles BtnCopyExit.Click
        GrpCopy.Visible = False
        TxtJob.Focus()
    End Sub


    Private Sub TxtPc_TextChanged_1(sender As Object, e As EventArgs) Handles TxtPc.TextChanged

    End Sub


    Private Sub CmdSr_Click(sender As Object, e As EventArgs) Handles CmdSr.Click
        FraSr.Visible = True
        TxtCrno.Focus()

    End Sub

    Private Sub TxtCrno_TextChanged(sender As Object, e As EventArgs) Handles TxtCrno.TextChanged

    End Sub

    Private Sub TxtCrno_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtCrno.Validating
        Dim cbills As String
        ' Characters 5 to 14 of the entered number are the bill reference. Cash due is the bill
        ' amount minus redeemed and returned amounts; for example, 1,000 − (100 + 250) = 650.
        cbills = Mid$(Me.TxtCrno.Text, 5, 10)
        LblRtn.Text = TransformN(BilldataFn.GET_SALESRETURNFORADJUST(Trim$(cbills), Trim$(txtBranch.Text)), 10, m_IDecpos, True)
        Me.TxtCashPaid.Text = Val(LblBIllamt.Text) - (Val(Lblredeemed.Text) + Val(LblRtn.Text))
        Calc_PayTotal()
        BtnCashOk.Focus()
    End Sub

    Private Sub BtnRedeem_Click(sender As Object, e As EventArgs) Handles BtnRedeem.Click
        FraRedeem.Visible = True
        TxtRedeem.Focus()
    End Sub

    Private Sub TxtRedeem_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtRedeem.Validating
        Dim cbills As String
        cbills = Mid$(Me.TxtRedeem.Text, 5, 10)
        Lblredeemed.Text = TransformN(BilldataFn.GET_REDEEMEDFORADJUST(Trim$(cbills), Trim$(txtBranch.Text)), 10, m_IDecpos, True)
        ' Lets the redeemed label repaint before the cash due is recomputed with the same formula
        ' as TxtCrno_Validating.
        Application.DoEvents()
        Me.TxtCashPaid.Text = Val(LblBIllamt.Text) - (Val(Lblredeemed.Text) + Val(LblRtn.Text))
        Calc_PayTotal()
        BtnCashOk.Focus()
    End Sub

    Private Sub TxtRc_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtRc.KeyDown
        If e.KeyCode = Keys.F3 Then
            m_srchRepMas(TxtRc)
        End If
    End Sub

    Private Sub TxtRc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtRc.Validating
        ' An unknown rep code keeps focus and opens the search. When the search fills the box, a
        ' Tab moves on and validation runs again.
        If ActiveControl Is btnexit Then Exit Sub
        Repdatafn.GetRepMas(TxtRc.Text, RepData)
        If RepData.CRM_EXIST = False Then
            e.Cancel = True
            m_srchRepMas(TxtRc)
            If Len(Trim(TxtRc.Text)) <> 0 Then
                SendKeys.Send("{tab}")
            End If

            Return
        Else
            LblRc.Text = RepData.CRM_NM
        End If
    End Sub



    Private Sub txtBranch_GiveFeedback(sender As Object, e As GiveFeedbackEventArgs) Handles txtBranch.GiveFeedback

    End Sub

    Private Sub txtBranch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBranch.KeyDown
        Try
            ' F3 clears the box before opening the branch search. Exceptions here are swallowed.
            If e.KeyCode = Keys.F3 Then
                txtBranch.Text = ""
                ModuleSrch.m_SrchBranch(txtBranch)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A blank or unknown branch keeps focus. An accepted branch stores its id in txtBranch.Tag for
    ''' the product query and sets m_Stockcheck. Because exceptions are caught, a failed lookup
    ''' leaves e.Cancel unset.
    ''' </summary>
    Private Sub txtBranch_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtBranch.Validating

        Try
            If Len(Trim(txtBranch.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If

            BRdataFn.GetBrmas(Trim$(txtBranch.Text), BRdata, DbService1)
            If BRdata.BrExists = False Then
                e.Cancel = True
                Exit Sub
            End If
            LblBranch.Text = BRdata.Brnm
            txtBranch.Tag = BRdata.Brid
            m_Stockcheck = BRdata.StockCheck
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Txtcancbrcod_KeyDown(sender As Object, e As KeyEventArgs) Handles Txtcancbrcod.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                ModuleSrch.m_SrchBranch(Txtcancbrcod)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TxtCopybranch_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCopybranch.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                ModuleSrch.m_SrchBranch(TxtCopybranch)
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Validates the branch that is passed to CancelBill when a bill is cancelled.
    ''' </summary>
    Private Sub Txtcancbrcod_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Txtcancbrcod.Validating


        Try
            If Len(Trim(Txtcancbrcod.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If

            BRdataFn.GetBrmas(Trim$(Txtcancbrcod.Text), BRdata, DbService1)
            If BRdata.BrExists = False Then
                e.Cancel = True
                Exit Sub
            End If
            Lblcancelbrcod.Text = BRdata.Brnm
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Validates the branch that GetBillHead searches when TxtCno is validated.
    ''' </summary>
    Private Sub TxtCopybranch_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtCopybranch.Validating
        Try
            If Len(Trim(TxtCopybranch.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If

            BRdataFn.GetBrmas(Trim$(TxtCopybranch.Text), BRdata, DbService1)
            If BRdata.BrExists = False Then
                e.Cancel = True
                Exit Sub
            End If
            LblCopyBranch.Text = BRdata.Brnm
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnHeaderMin_Click(sender As Object, e As EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub BtnHeaderMax_Click(sender As Object, e As EventArgs) Handles BtnHeaderMax.Click
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub BtnHeaderClose_Click(sender As Object, e As EventArgs) Handles BtnHeaderClose.Click
        ' Disposes the form right after closing it.
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Stores the cursor's offset from the form's top-left corner so the form keeps the grab point
    ''' while dragging. For example, Left 100 with cursor X 130 gives mousex 30; moving the cursor
    ''' to 200 sets Left to 170.
    ''' </summary>
    Private Sub PnlAcMas_MouseDown(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub PnlAcMas_MouseMove(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseMove
        If drag = True Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PnlAcMas_MouseUp(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub


    ''' <summary>
    ''' Applies the chosen pack to the current item row. On Error Resume Next skips any failing step
    ''' and carries on.
    ''' </summary>
    Private Sub DgvPack_KeyDown(sender As Object, e As KeyEventArgs) Handles DgvPack.KeyDown
        Dim iStock As Double
        On Error Resume Next
        If e.KeyCode = Keys.Enter Then
            ' A changed pack value (cell 0) replaces column 4. The pack's rate (cell 3) replaces
            ' column 6 only when ProData.Conprice is 0.
            If rnull(KtFlex1.get_TextMatrix(KtFlex1.Row, 4)) <> rnull(DgvPack.Rows(DgvPack.CurrentRow.Index).Cells(0).Value) Then
                KtFlex1.set_TextMatrix(KtFlex1.Row, 4, rnull(DgvPack.Rows(DgvPack.CurrentRow.Index).Cells(0).Value))
                If ProData.Conprice = 0 Then
                    KtFlex1.set_TextMatrix(KtFlex1.Row, 6, rnull(DgvPack.Rows(DgvPack.CurrentRow.Index).Cells(3).Value))
                End If
            End If
            KtFlex1.set_TextMatrix(KtFlex1.Row, 26, RnullS(DgvPack.Rows(DgvPack.CurrentRow.Index).Cells(1).Value))
            ' The required stock is quantity times pack value; for example, 3 × 12 = 36, compared
            ' with TUstock. The check applies only when CPm_Inv is 0. With Sysc.Adhoc 0 the
            ' quantity is also zeroed and the cursor returns to column 3.
            iStock = rnull(KtFlex1.get_TextMatrix(KtFlex1.Row, 3)) * rnull(KtFlex1.get_TextMatrix(KtFlex1.Row, 4))
            If iStock > TUstock And ProData.CPm_Inv = 0 Then
                MsgBox("Insufficient Stock")
                If Sysc.Adhoc = 0 Then
                    KtFlex1.set_TextMatrix(KtFlex1.Row, 3, 0)
                    KtFlex1.CtlText = ""
                    KtFlex1.Col = 3
                End If
            End If
            DgvPack.Visible = False
            Calc_Total()
            KtFlex1.Focus()
        End If
        Return
    End Sub

    Private Sub DgvAddLess_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
        On Error Resume Next
        ' Sends keystrokes after each edit to steer the cursor. Columns 1 and 2 send Tab then Up,
        ' column 3 sends Home, and column 0 sends Up then two Rights.
        If e.ColumnIndex >= 1 And e.ColumnIndex < 3 Then
            SendKeys.Send("{TAB}")
            SendKeys.Send("{UP}")
        ElseIf e.ColumnIndex = 3 Then
            SendKeys.Send("{home}")
        ElseIf e.ColumnIndex = 0 Then
            SendKeys.Send("{Up}")
            SendKeys.Send("{RIGHT}")
            SendKeys.Send("{RIGHT}")

        End If
    End Sub
    Private Sub KtFlex1_RowColChange(sender As Object, e As EventArgs) Handles KtFlex1.RowColChange
        ' Keeps the cursor in column 1 until the row has a product code. A filled code is kept in
        ' m_globalPmcod.
        If KtFlex1.Col >= 1 And Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1)))) = 0 Then KtFlex1.Col = 1
        If Len(Trim(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1)))) <> 0 Then m_globalPmcod = Trim$(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 1)))
        If KtFlex1.Col = 1 Then LblWar.Visible = False

        ' Column 25 holds the pack text, shown red when it reads "NIL" and green otherwise.
        LblPack1.Text = Trim$(RnullS(KtFlex1.get_TextMatrix(KtFlex1.Row, 25)))
        If Trim$(LblPack1.Text) = "NIL" Then
            LblPack1.ForeColor = Color.Red
        Else
            LblPack1.ForeColor = Color.Green
        End If

    End Sub

    Private Sub BtnRate_Click(sender As Object, e As EventArgs) Handles BtnRate.Click
        ' Closes the customer rate panel, re-enables the main panel and returns focus to the item
        ' grid.
        GrpCusrate.Visible = False
        PanelMain.Enabled = True
        KtFlex1.Focus()
    End Sub

    Private Sub DgvAddLess_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    Private Sub TxtCrCode_TextChanged(sender As Object, e As EventArgs) Handles TxtCrCode.TextChanged

    End Sub

    Private Sub lblOffer_GotFocus(sender As Object, e As EventArgs) Handles lblOffer.GotFocus
        ' Selects the whole offer text on focus so that typing replaces it.
        lblOffer.SelectAll()
    End Sub


End Class
End Namespace
