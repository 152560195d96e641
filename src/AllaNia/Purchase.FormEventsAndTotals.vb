' Runs the goods-receipt entry form: it loads branch, settings and privileges, validates the
' voucher, branch, supplier and bill fields, maps keyboard shortcuts, and recomputes line and
' footer totals. Loading a voucher number fills RctData and then calls Ac_Scatter, AddLess_Scatter
' and Scatter. Calc_Total walks the KtFlex1 grid and writes computed columns back into each row.
' It adds each row into six shared tax-rate buckets and fills the footer labels from them. The
' add/less handlers rebuild LblNet from the labels Calc_Total wrote, so they rely on it having
' run, and the tax split relies on the supplier last loaded into Acdata.
Namespace allaNia
Partial Public Class Purchase
    Inherits System.Windows.Forms.Form
#Region "txtVouNo_Validating"
    Private Sub txtVouNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVouNo.Validating
        ' On Error Resume Next means a failing lookup or scatter call does not stop the handler;
        ' execution carries on with the next statement.
        On Error Resume Next
        ' Mono validates this box again when a selling rate's edit ends in DgBarcode; the voucher
        ' shown is loaded already, and loading it anew cleared the GRN's lines.
        If ActiveControl Is DgBarcode Then Exit Sub
        ' A blank voucher number holds focus here, so the user cannot leave the box empty.
        If Len(Trim(txtVouNo.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        ' Val reads leading digits, so "12a" stays voucher 12, while "0" or "abc" gives 0 and
        ' becomes voucher 1.
        If Val(txtVouNo.Text) = 0 Then
            txtVouNo.Text = "1"
        End If
        ' The lookup fills RctData and Dt; TrhExists decides whether the form is in edit mode or
        ' new-entry mode.
        RctdataFn.GetTRct(Val(txtVouNo.Text), RctData, Dt)
        If Not RctData.TrhExists Then
            Editing = False
        Else
            ' A voucher saved under another branch is refused and focus stays, and the scatter
            ' calls below are skipped, so the form keeps what it showed.
            If Trim(txtBranch.Text) <> Trim(RctData.Trhbc) Then
                MessageBox.Show("This voucher does not belongs to Default Branch")
                e.Cancel = True
                Exit Sub
            End If
            Editing = True
        End If

        ' These three run for new and existing vouchers alike, so typing an unused number also
        ' refreshes the form through them.
        Ac_Scatter()
        AddLess_Scatter()
        Scatter()
    End Sub
#End Region
#Region "Purchase_Activated"
    Private Sub Purchase_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Each activation restores normal size, so a minimized or maximized form comes back at its
        ' normal size.
        WindowState = FormWindowState.Normal
    End Sub
#End Region
#Region "FrmTrn7_FormClosing"
    Private Sub SpRct_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' With validation disabled, Validating handlers that set e.Cancel, such as the voucher or
        ' bill-number checks, cannot block the close.
        AutoValidate = Windows.Forms.AutoValidate.Disable

        m_globalPmcod = ""
        e.Cancel = False
    End Sub
#End Region
#Region "SpRct_KeyDown"
    Private Sub SpRct_KeyDown(ByVal sender As Object, _
      ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        Dim Result As Integer
        ' Escape does nothing while PnlTrn or PnlBrstock is shown.
        If e.KeyCode = Windows.Forms.Keys.Escape Then
            If PnlTrn.Visible Then Exit Sub
            If PnlBrstock.Visible Then Exit Sub
            ' DefaultButton2 makes No the default, so a stray Enter does not exit.
            Result = MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2)
            Select Case Result
                Case MsgBoxResult.Yes
                    ' Row 0 is the header, so a grid with Rows = 2 closes without saving; a save
                    ' happens only from three rows up.
                    If KtFlex1.Rows > 2 Then
                        SaveData()
                    End If
                    Me.Close()
                    Exit Sub
                ' DialogResult.No has the same value as MsgBoxResult.No, so this branch matches
                ' the No answer.
                Case Windows.Forms.DialogResult.No
                    Exit Sub
            End Select
        ElseIf e.KeyCode = Windows.Forms.Keys.Enter Then
            ' Enter acts as Tab, except on buttons and grids, where Enter keeps its own action.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then
                Exit Sub
            End If
            SendKeys.Send("{tab}")
        ElseIf e.KeyCode = Windows.Forms.Keys.F2 Then
            Dim fNew As New ProctMaster
            fNew.ShowDialog()
        ElseIf e.KeyCode = Windows.Forms.Keys.F1 Then
            ' F1 turns a discount amount into a percentage of LblTot. For example, 50 on a total
            ' of 1000 gives 5. A total of 0 divides by 1, so the percentage equals the amount.
            ' Non-numeric or empty input leaves the percentage unchanged.
            Dim DiscountText As String = InputBox("Enter Discount Amount", "")
            If Not IsNumeric(DiscountText) Then Exit Sub
            Dim Discount As Double = CDbl(DiscountText)
            Txtdisper.Text = Discount / IIf(Val(LblTot.Text) = 0, 1, Val(LblTot.Text)) * 100
            ' Recomputing applies the new percentage to every row.
            Calc_Total()
            Exit Sub
        End If
    End Sub
#End Region

#Region "SpRct_KeyPress"
    Private Sub SpRct_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        On Error Resume Next
        ' Any semicolon that reaches this handler is replaced before it is used.
        If e.KeyChar = ";" Then e.KeyChar = ""
    End Sub
#End Region
#Region "SpRct_Load"
    Private Sub SpRct_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ws As New allaNia.DBService.DBService
        On Error Resume Next
        Akdumfirst = True
        DtpDt.Value = m_Date
        ws.Url = m_URL
        ' The branch and settings lookups below go through DbService1, so its Url must be set
        ' before them.
        DbService1.Url = m_URL
        FraImport.BringToFront()
        ' Branch precedence: m_DefaultBranch first, then a non-blank m_BranchCode overrides it and
        ' locks the box. Without branch accounting the box and labels are hidden; with it, a
        ' non-blank m_UserBranch disables the box.
        txtBranch.Text = m_DefaultBranch
        If Not m_Sysc.BranchAccounting Then
            txtBranch.Text = m_DefaultBranch
            txtBranch.Visible = False
            LblBranch.Visible = False
            LblBranchCap.Visible = False
        Else
            If Len(Trim(m_UserBranch)) <> 0 Then
                txtBranch.Enabled = False
            End If
        End If
        If Len(Trim(m_BranchCode)) <> 0 Then
            txtBranch.Text = m_BranchCode
            txtBranch.TabStop = False
            txtBranch.ReadOnly = True
        End If
        ' On a known branch the name goes to the label, the account code to LblBranch.Tag and the
        ' id to txtBranch.Tag and m_Branchid.
        BrdataFn.GetBrmas(Trim(txtBranch.Text), Brdata, DbService1)
        If Brdata.BrExists Then
            LblBranch.Text = Brdata.Brnm
            LblBranch.Tag = Brdata.BrAcCode
            txtBranch.Tag = Brdata.Brid
            m_Branchid = Brdata.Brid
        End If
        ' Sysc is filled here and is separate from the m_Sysc used above. Only Backdatepurchase =
        ' 1 reveals the date picker; other values leave its visibility as designed.
        syscFn.GET_SETTINGS(Sysc, DbService1)
        If Sysc.Backdatepurchase = 1 Then
            LblDate.Visible = True
            DtpDt.Visible = True
        End If
        ClearFlex()
        ClearAll()
        If Sysc.Tax = 0 Then
            LblTax.Visible = False
            lbltaxCaption.Visible = False
        End If
        ' User type 0 gets all four rights. Other users load the "Grn Entry" rights from INVTRN,
        ' and BtnUpdate follows the Add right.
        If m_UserTyp = 0 Then
            Userdata.Add = True
            Userdata.Edit = True
            Userdata.Delete = True
            Userdata.View = True
        Else
            Call UserdataFn.LoadPrivileges(m_LogedinUser, "Grn Entry", "INVTRN", Userdata)
        End If
        If Userdata.Add Then
            BtnUpdate.Enabled = True
        Else
            BtnUpdate.Enabled = False
        End If
        ' Each BringToFront puts the control on top, so PnlBrstock ends uppermost and FraImport's
        ' earlier call is outranked by the later ones.
        AlpnlStock.BringToFront()
        FraBarcode.BringToFront()
        FraImport.BringToFront()
        PnlExpense.BringToFront()
        PnlTrn.BringToFront()
        PanelAddLess.BringToFront()
        PnlBrstock.BringToFront()
        ClearAll()
        ' The next voucher number is set after the final ClearAll.
        txtVouNo.Text = RctdataFn.GetVouno
    End Sub
#End Region

#Region "DtpBdt_Validating"
    Private Sub DtpBdt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DtpBdt.Validating
        On Error Resume Next
        Dim CurDate = Format(m_Date, "yyyy-MM-dd").ToString
        Dim EntDate = Format(DtpBdt.Value, "yyyy-MM-dd").ToString
    End Sub
#End Region
#Region "txtBranch_KeyDown"
    Private Sub txtBranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranch.KeyDown
        On Error Resume Next
        ' F3 empties the box and opens the branch search with no filter.
        If e.KeyCode = Windows.Forms.Keys.F3 Then
            txtBranch.Text = ""
            m_SrchBranch(txtBranch, "")
        End If
    End Sub
#End Region
#Region "txtBranch_Validating"
    Private Sub txtBranch_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBranch.Validating
        On Error Resume Next
        ' An unknown branch holds focus. A known one refreshes the label and tags; unlike load,
        ' m_Branchid is left as it was.
        BrdataFn.GetBrmas(Trim(txtBranch.Text), Brdata, DbService1)
        If Not Brdata.BrExists Then
            e.Cancel = True
        Else
            LblBranch.Text = Brdata.Brnm
            LblBranch.Tag = Brdata.BrAcCode
            txtBranch.Tag = Brdata.Brid
        End If
    End Sub
#End Region
#Region "txtSupCode_KeyDown"
    Private Sub txtSupCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSupCode.KeyDown
        On Error Resume Next
        If e.KeyCode = Windows.Forms.Keys.F3 Then
            ' The F3 search lists only accounts whose ac_untyp is SC or CA.
            m_SrchAcmas(txtSupCode, "ac_untyp in ('SC','CA')")
        End If
    End Sub
#End Region
#Region "txtSupCode_Validating"
    Private Sub txtSupCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSupCode.Validating
        On Error Resume Next
        ' Moving to the bill number, the bill date or the exit button skips the supplier check
        ' entirely, including the duplicate-bill test.
        If ActiveControl Is txtBillNo Or ActiveControl Is DtpBdt Or ActiveControl Is btnexit Then Exit Sub
        AcdataFn.GetAcmas(txtSupCode.Text, Acdata, DbService1)
        ' For an unknown code the search opens. If it left text in the box, an Enter keystroke is
        ' queued, while e.Cancel still holds focus here.
        If Not Acdata.AcExists Then
            m_SrchAcmas(txtSupCode, "ac_untyp in ('SC','CA')")
            If Len(Trim(txtSupCode.Text)) <> 0 Then SendKeys.Send("{enter}")
            e.Cancel = True
        Else
            ' An account whose Actyp is not "1" is rejected with no message.
            If Not Acdata.Actyp = "1" Then
                e.Cancel = True
                Exit Sub
            End If
            lblSuplier.Text = RnullS(Acdata.Acnm)
            txtSupCode.Tag = Acdata.Acid
            TxtCrp.Text = rnull(Acdata.Adcrp)
            LblTin.Text = Acdata.Adstno
            ' Supplier, bill number and bill date (yyyy-MM-dd) are checked together. A non-blank
            ' result is the earlier GRN number holding that bill, and focus stays.
            RctData.OldGrn = RctdataFn.CheckDuplicate(Trim(txtSupCode.Text), Trim(txtBillNo.Text), Format(DtpBdt.Value, "yyyy-MM-dd"))
            If Len(Trim(RctData.OldGrn)) <> 0 Then
                MsgBox("This bill is already updated in Grn No. " + RctData.OldGrn, MsgBoxStyle.OkOnly)
                e.Cancel = True
                Exit Sub
            End If
        End If
    End Sub
#End Region

#Region "txtBillNo_GotFocus"
    Private Sub txtBillNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBillNo.GotFocus
        On Error Resume Next
        SelectAll(txtBillNo)
    End Sub
#End Region
#Region "txtBillNo_Validating"
    Private Sub txtBillNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBillNo.Validating
        On Error Resume Next
        ' ErrMsg.Clear removes every error the provider shows, not only this box's.
        If Len(Trim(txtBillNo.Text)) = 0 Then
            ErrMsg.SetError(txtBillNo, "Bill No. cannot be blank")
            e.Cancel = True
            Exit Sub
        End If
        ErrMsg.Clear()
    End Sub
#End Region
#Region "Calc_Total"
    ''' <summary>
    ''' Recomputes every grid row with an item in column 1, writes its computed columns, and fills
    ''' footer labels from six buckets: index 0..5 for rates 0, 5, 12, 18, 28 and 3. The empty Catch
    ''' swallows any error, so labels written before the failure stay.
    ''' </summary>
    Private Sub Calc_Total()
        Dim Amt As Double, disamt As Double, I As Integer, tax As Double, Total As Double, Tdisamt As Double, Tqty As Double, Tnet As Double
        Try
            Dim Tamt As Double = 0, Ttax As Double = 0
            Tdisamt = 0
            Ttax = 0
            Total = 0
            Tqty = 0

            ' The bucket arrays are shared fields and must hold at least six entries.
            For I = 0 To 5
                Tsgstamt(I) = 0
                Tcgstamt(I) = 0
                Tigstamt(I) = 0
                Tcess(I) = 0
                Tcess2(I) = 0
                Ttaxble(I) = 0

            Next
            Sgstamt = 0
            Cgstamt = 0
            Igstamt = 0
            Cess = 0
            Cess2 = 0
            Sgstamt = 0
            Cgstamt = 0
            Igstamt = 0
            Cess = 0
            Cess2 = 0
            Tamt = 0
            Tdisamt = 0
            Tqty = 0
            ' Row 0 is the header. Rows with a blank column 1 add nothing to any total.
            For I = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.TextMatrix(I, 1)))) <> 0 Then
                    ' Rate mode 0 computes amount = qty (col 4) × rate (col 10); for example, 4 ×
                    ' 12.5 = 50. The other mode reads the amount from col 11 and back-computes the
                    ' rate to four decimals, for example 50 / 4 = 12.5000. A quantity of 0 divides
                    ' by 1.
                    If CmbRtyp.SelectedIndex = 0 Then
                        Amt = Math.Round(rnull(KtFlex1.TextMatrix(I, 4)) * rnull(KtFlex1.TextMatrix(I, 10)), m_IDecpos)
                        KtFlex1.TextMatrix(I, 11) = Trim(TransformN(Amt, 12, m_IDecpos, True, ""))
                    Else
                        Amt = rnull(KtFlex1.TextMatrix(I, 11))
                        KtFlex1.TextMatrix(I, 10) = TransformN(Amt / IIf(rnull(KtFlex1.TextMatrix(I, 4)) = 0, 1, rnull(KtFlex1.TextMatrix(I, 4))), 9, 4, True, "")
                    End If
                    ' Discount layers, e.g. Amt 1000, Txtdisper 10, col 19 = 5, col 20 = 20.
                    ' Unchecked: 100, then 900×5% = 45, then +20, giving 165. Checked: 0, then 50,
                    ' then +20, then (1000−70)×10% = 93, giving 163.
                    disamt = 0
                    If Not ChkAfterDis.Checked Then disamt = Math.Round(Amt * Val(Txtdisper.Text) / 100, m_IDecpos)
                    disamt = disamt + Math.Round((Amt - disamt) * rnull(KtFlex1.TextMatrix(I, 19)) / 100, m_IDecpos)
                    disamt = disamt + rnull(KtFlex1.TextMatrix(I, 20))
                    If ChkAfterDis.Checked Then disamt = disamt + Math.Round((Amt - disamt) * Val(Txtdisper.Text) / 100, m_IDecpos)

                    ' Inclusive prices take tax out of the discounted value. For example, 835 at
                    ' 18% gives 835/118×100 = 707.63, so tax is 127.37 and Amt is 872.63 (two
                    ' decimals). Amt − disamt then equals the taxable 707.63. Exclusive: tax =
                    ' 835×18% = 150.30.
                    If ChkIncl.Checked Then
                        tax = Math.Round((Amt - disamt) / (100 + rnull(KtFlex1.TextMatrix(I, 8))) * 100, m_IDecpos)
                        tax = Amt - disamt - tax
                        Amt = Amt - tax
                    Else
                        tax = Math.Round((Amt - disamt) * rnull(KtFlex1.TextMatrix(I, 8)) / 100, m_IDecpos)
                    End If
                    ' In inclusive mode column 11 now holds the tax-stripped amount.
                    KtFlex1.TextMatrix(I, 11) = Trim(TransformN(Amt, 12, m_IDecpos, True, ""))
                    Tamt = Tamt + Amt
                    ' The split fields are shared and reset for each row, so they hold only the
                    ' current row's values when they are written to its columns below.
                    Sgstamt = 0
                    Cgstamt = 0
                    Igstamt = 0
                    Cess = 0
                    Cess2 = 0
                    ' Cess is a percentage (col 27) of the taxable value. Cess2 is per unit: qty
                    ' 10 at col 28 = 1.5 gives 15.
                    Cess = Math.Round((Amt - disamt) * rnull(KtFlex1.TextMatrix(I, 27)) / 100, m_IDecpos)
                    Cess2 = Math.Round(rnull(KtFlex1.TextMatrix(I, 4)) * rnull(KtFlex1.TextMatrix(I, 28)), m_IDecpos)
                    tax = Math.Round(tax, m_IDecpos)
                    ' Adftyp comes from the supplier last loaded into Acdata. Type 0 splits tax
                    ' into equal SGST and CGST halves; any other type books it all as IGST. With
                    ' Sysc.Tax = 2, tax is rebuilt from the two rounded halves and can move by a
                    ' rounding step.
                    If Acdata.Adftyp = 0 Then
                        Sgstamt = Math.Round(tax / 2, m_IDecpos)
                        Cgstamt = Sgstamt
                        If Sysc.Tax = 2 Then tax = Sgstamt + Cgstamt
                    Else
                        Igstamt = tax
                    End If
                    Sgstamt = Math.Round(Sgstamt, m_IDecpos)
                    Cgstamt = Math.Round(Cgstamt, m_IDecpos)
                    Igstamt = Math.Round(Igstamt, m_IDecpos)

                    ' Type index 2 zeroes tax and its split, but cess still reaches the row tax
                    ' below.
                    If CmbType.SelectedIndex = 2 Then
                        tax = 0
                        Sgstamt = 0
                        Cgstamt = 0
                        Igstamt = 0
                    End If

                    ' Buckets match the exact rate in col 8. A rate outside 0, 5, 12, 18, 28 and 3
                    ' lands in no bucket yet still counts in Tamt, Tdisamt and Ttax. Bucket 0
                    ' takes taxable value and cess only.
                    If rnull(KtFlex1.TextMatrix(I, 8)) = 0 Then
                        Ttaxble(0) = Ttaxble(0) + (Amt - disamt)
                        Tcess(0) = Tcess(0) + Cess
                        Tcess2(0) = Tcess2(0) + Cess2
                    End If

                    If rnull(KtFlex1.TextMatrix(I, 8)) = 5 Then
                        Ttaxble(1) = Ttaxble(1) + (Amt - disamt)
                        Tcess(1) = Tcess(1) + Cess
                        Tcess2(1) = Tcess2(1) + Cess2
                        Tsgstamt(1) = Tsgstamt(1) + Sgstamt
                        Tcgstamt(1) = Tcgstamt(1) + Cgstamt
                        Tigstamt(1) = Tigstamt(1) + Igstamt

                    End If

                    If rnull(KtFlex1.TextMatrix(I, 8)) = 12 Then
                        Ttaxble(2) = Ttaxble(2) + (Amt - disamt)
                        Tcess(2) = Tcess(2) + Cess
                        Tcess2(2) = Tcess2(2) + Cess2
                        Tsgstamt(2) = Tsgstamt(2) + Sgstamt
                        Tcgstamt(2) = Tcgstamt(2) + Cgstamt
                        Tigstamt(2) = Tigstamt(2) + Igstamt
                    End If
                    If rnull(KtFlex1.TextMatrix(I, 8)) = 18 Then
                        Ttaxble(3) = Ttaxble(3) + (Amt - disamt)
                        Tcess(3) = Tcess(3) + Cess
                        Tcess2(3) = Tcess2(3) + Cess2
                        Tsgstamt(3) = Tsgstamt(3) + Sgstamt
                        Tcgstamt(3) = Tcgstamt(3) + Cgstamt
                        Tigstamt(3) = Tigstamt(3) + Igstamt

                    End If
                    If rnull(KtFlex1.TextMatrix(I, 8)) = 28 Then
                        Ttaxble(4) = Ttaxble(4) + (Amt - disamt)
                        Tcess(4) = Tcess(4) + Cess
                        Tcess2(4) = Tcess2(4) + Cess2
                        Tsgstamt(4) = Tsgstamt(4) + Sgstamt
                        Tcgstamt(4) = Tcgstamt(4) + Cgstamt
                        Tigstamt(4) = Tigstamt(4) + Igstamt

                    End If
                    If rnull(KtFlex1.TextMatrix(I, 8)) = 3 Then
                        Ttaxble(5) = Ttaxble(5) + (Amt - disamt)
                        Tcess(5) = Tcess(5) + Cess
                        Tcess2(5) = Tcess2(5) + Cess2

                        Tsgstamt(5) = Tsgstamt(5) + Sgstamt
                        Tcgstamt(5) = Tcgstamt(5) + Cgstamt
                        Tigstamt(5) = Tigstamt(5) + Igstamt

                    End If
                    ' Col 21 is added after the buckets were filled, so it lowers the row net and
                    ' the total discount but not the taxable value.
                    disamt = disamt + rnull(KtFlex1.TextMatrix(I, 21))
                    Tdisamt = Tdisamt + disamt
                    ' Row tax and Ttax include both cesses.
                    tax = tax + Cess + Cess2
                    Ttax = Ttax + tax
                    KtFlex1.TextMatrix(I, 30) = Cess
                    KtFlex1.TextMatrix(I, 31) = Cess2
                    KtFlex1.TextMatrix(I, 32) = Sgstamt
                    KtFlex1.TextMatrix(I, 33) = Cgstamt
                    KtFlex1.TextMatrix(I, 34) = Igstamt
                    ' Col 35 is the taxable value before col 21; col 24 is the full discount; col
                    ' 26 is the row net, Amt + tax − disamt; col 0 is renumbered to the row index.
                    KtFlex1.TextMatrix(I, 35) = Amt - disamt
                    KtFlex1.TextMatrix(I, 0) = I
                    KtFlex1.TextMatrix(I, 24) = (disamt)
                    KtFlex1.TextMatrix(I, 25) = TransformN(tax, 10, m_IDecpos, True, "")
                    KtFlex1.TextMatrix(I, 26) = TransformN(Amt + tax - disamt, 10, m_IDecpos, True, "")
                    ' These option boxes are only ever ticked here, never cleared.
                    If Len(Trim(RnullS(KtFlex1.TextMatrix(I, 6)))) <> 0 Then ChkBatch.Checked = True
                    If rnull(KtFlex1.TextMatrix(I, 17)) <> 0 Then ChkFree.Checked = True
                    If Len(Trim(RnullS(KtFlex1.TextMatrix(I, 3)))) <> 0 Then ChkBarcode.Checked = True
                    If rnull(KtFlex1.TextMatrix(I, 18)) <> 0 Then ChkRepl.Checked = True
                    If rnull(KtFlex1.TextMatrix(I, 22)) <> 0 Then ChkShort.Checked = True
                    ' An expiry counts unless it is blank or the value "31-12-1899".
                    If Len(Trim(KtFlex1.TextMatrix(I, 7))) <> 0 And Trim(RnullS(KtFlex1.TextMatrix(I, 7))) <> "31-12-1899" Then Chkexp.Checked = True

                End If
            Next
            LblTot.Text = TransformN(Tamt, 12, m_IDecpos, True, "")
            LblDis.Text = TransformN(Tdisamt, 12, m_IDecpos, True, "")
            LblTax.Text = TransformN(Ttax, 12, m_IDecpos, True, "")
            ' Net = add − less + total − discount + coin + tax − LblActot. Math.Round then rounds
            ' to an even whole number, so 1234.5 becomes 1234 and 1235.5 becomes 1236.
            LblNet.Text = TransformN(Val(TxtAdd.Text) - Val(TxtLess.Text) + Tamt - Tdisamt + Val(LblCoin.Text) + Ttax - Val(LblActot.Text), 12, m_IDecpos, True, "")
            LblNet.Text = TransformN(Math.Round(Val(LblNet.Text)), 12, m_IDecpos, True, "")
            KtFlex1.Tag = ""

            ' Bucket 5 (rate 3) has no label of its own but is included in each total label.
            LblTxble0.Text = TransformN(Ttaxble(0), 12, m_IDecpos, True, "")
            LblTxble1.Text = TransformN(Ttaxble(1), 12, m_IDecpos, True, "")
            LblTxble2.Text = TransformN(Ttaxble(2), 12, m_IDecpos, True, "")
            LblTxble3.Text = TransformN(Ttaxble(3), 12, m_IDecpos, True, "")
            LblTxble4.Text = TransformN(Ttaxble(4), 12, m_IDecpos, True, "")
            LblTotTxble.Text = TransformN(Ttaxble(0) + Ttaxble(1) + Ttaxble(2) + Ttaxble(3) + Ttaxble(4) + Ttaxble(5), 12, m_IDecpos, True, "")
            LblSgst0.Text = TransformN(Tsgstamt(0), 12, m_IDecpos, True, "")
            LblSgst1.Text = TransformN(Tsgstamt(1), 12, m_IDecpos, True, "")
            LblSgst2.Text = TransformN(Tsgstamt(2), 12, m_IDecpos, True, "")
            LblSgst3.Text = TransformN(Tsgstamt(3), 12, m_IDecpos, True, "")
            LblSgst4.Text = TransformN(Tsgstamt(4), 12, m_IDecpos, True, "")
            LblTotSgst.Text = TransformN(Tsgstamt(0) + Tsgstamt(1) + Tsgstamt(2) + Tsgstamt(3) + Tsgstamt(4) + Tsgstamt(5), 12, m_IDecpos, True, "")

            LblCgst0.Text = TransformN(Tcgstamt(0), 12, m_IDecpos, True, "")
            LblCgst1.Text = TransformN(Tcgstamt(1), 12, m_IDecpos, True, "")
            LblCgst2.Text = TransformN(Tcgstamt(2), 12, m_IDecpos, True, "")
            LblCgst3.Text = TransformN(Tcgstamt(3), 12, m_IDecpos, True, "")
            LblCgst4.Text = TransformN(Tcgstamt(4), 12, m_IDecpos, True, "")
            LblTotCgst.Text = TransformN(Tcgstamt(0) + Tcgstamt(1) + Tcgstamt(2) + Tcgstamt(3) + Tcgstamt(4) + Tcgstamt(5), 12, m_IDecpos, True, "")

            Lbligst0.Text = TransformN(Tigstamt(0), 12, m_IDecpos, True, "")
            Lbligst1.Text = TransformN(Tigstamt(1), 12, m_IDecpos, True, "")
            Lbligst2.Text = TransformN(Tigstamt(2), 12, m_IDecpos, True, "")
            Lbligst3.Text = TransformN(Tigstamt(3), 12, m_IDecpos, True, "")
            Lbligst4.Text = TransformN(Tigstamt(4), 12, m_IDecpos, True, "")
            LblTotIgst.Text = TransformN(Tigstamt(0) + Tigstamt(1) + Tigstamt(2) + Tigstamt(3) + Tigstamt(4) + Tigstamt(5), 12, m_IDecpos, True, "")

            LblCess0.Text = TransformN(Tcess(0), 12, m_IDecpos, True, "")
            LblCess1.Text = TransformN(Tcess(1), 12, m_IDecpos, True, "")
            LblCess2.Text = TransformN(Tcess(2), 12, m_IDecpos, True, "")
            LblCess3.Text = TransformN(Tcess(3), 12, m_IDecpos, True, "")
            LblCess4.Text = TransformN(Tcess(4), 12, m_IDecpos, True, "")
            LblTotCess.Text = TransformN(Tcess(0) + Tcess(1) + Tcess(2) + Tcess(3) + Tcess(4) + Tcess(5), 12, m_IDecpos, True, "")

            LblCess20.Text = TransformN(Tcess2(0), 12, m_IDecpos, True, "")
            LblCess21.Text = TransformN(Tcess2(1), 12, m_IDecpos, True, "")
            LblCess22.Text = TransformN(Tcess2(2), 12, m_IDecpos, True, "")
            LblCess23.Text = TransformN(Tcess2(3), 12, m_IDecpos, True, "")
            LblCess24.Text = TransformN(Tcess2(4), 12, m_IDecpos, True, "")
            LblTotcess2.Text = TransformN(Tcess2(0) + Tcess2(1) + Tcess2(2) + Tcess2(3) + Tcess2(4) + Tcess2(5), 12, m_IDecpos, True, "")

        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region "TxtAdd_TextChanged"
    Private Sub TxtAdd_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAdd.TextChanged

        On Error Resume Next
        ' Net is rebuilt from the footer labels without LblCoin and without whole-number rounding,
        ' and the coin adjustment is then zeroed.
        LblNet.Text = TransformN(Val(TxtAdd.Text) - Val(TxtLess.Text) + Val(LblTot.Text) - Val(LblDis.Text) - Val(LblActot.Text) + Val(LblTax.Text), 12, m_IDecpos, True, "")
        LblCoin.Text = 0
    End Sub
#End Region

#Region "TxtLess_GotFocus"
    Private Sub TxtLess_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtLess.GotFocus
        On Error Resume Next
        ' Selecting the whole text lets typing replace it; DoEvents processes pending window
        ' messages first.
        TxtLess.SelectionStart = 0
        TxtLess.SelectionLength = TxtLess.Text.Length
        Application.DoEvents()
    End Sub
#End Region
#Region "TxtLess_TextChanged"
    Private Sub TxtLess_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtLess.TextChanged
        On Error Resume Next
        ' Same rebuild as for TxtAdd, so both boxes give the same net for the same labels.
        LblNet.Text = TransformN(Val(TxtAdd.Text) - Val(TxtLess.Text) + Val(LblTot.Text) - Val(LblDis.Text) - Val(LblActot.Text) + Val(LblTax.Text), 12, m_IDecpos, True, "")
        LblCoin.Text = 0
    End Sub
#End Region
#Region "CmbType_TextChanged"
    Private Sub CmbType_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbType.TextChanged
        ' Type index 2 shows the currency panel and hides the tax-rate column with width 0,
        ' matching Calc_Total's zero tax for that type. Index 1 makes the grid read-only.
        If CmbType.SelectedIndex = 2 Then
            PnlCurrency.Visible = True
            KtFlex1.ColWidth(8) = 0
        Else
            PnlCurrency.Visible = False
            KtFlex1.ColWidth(8) = 800
        End If
        If CmbType.SelectedIndex = 1 Then
            KtFlex1.Edit = False
        Else
            KtFlex1.Edit = True
        End If
    End Sub
#End Region
#Region "cmbType_Validating"
    Private Sub cmbType_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CmbType.Validating
    End Sub
#End Region
End Class
End Namespace
