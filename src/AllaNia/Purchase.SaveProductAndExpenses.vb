' Handles the purchase entry form's Save and Update buttons, the pack picker grid, the new-product
' panel and the expense account grid. Save and Update both check bill number, supplier code and
' currency rate, then call SaveData. Update also asks for confirmation, rejects a bill already
' posted under another GRN and posts through UpdatePurchase before resetting the form to the next
' voucher number. In the panel, Validating handlers look codes up in master tables, and each add
' button sets its Tag so the paired label's LostFocus inserts a new master. Ac_Scatter loads
' AcGrid, CellValidating resolves its account codes, and Calc_Actotal and Calc_Addlesstotal
' recompute totals and the net amount.
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Windows.Forms
Namespace allaNia
Partial Public Class Purchase
    Inherits System.Windows.Forms.Form

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btnsave.Click
        Try
            ' Checks run in this order and stop at the first failure, so the user fixes one field
            ' at a time, starting with the bill number.
            If Len(Trim(txtBillNo.Text)) = 0 Then
                MessageBox.Show("Bill No. not entered")
                txtBillNo.Focus()
                Exit Sub
            End If

            If Len(Trim(txtSupCode.Text)) = 0 Then
                MessageBox.Show("Supplier code not entered")
                txtSupCode.Focus()
                Exit Sub
            End If

            ' Only the third purchase type needs a currency rate. A blank rate reads as 0 through
            ' Val and is rejected.
            If CmbType.SelectedIndex = 2 And Val(TxtCurrate.Text) = 0 Then
                MsgBox("Currency Rate is zero")

                Exit Sub
            End If

            SaveData()

            ' The form is cleared for the next voucher only when SaveData left setflg True and a
            ' nonzero Trhvn. Otherwise the entry stays on screen for correction.
            If Not RctData.Trhvn = 0 And setflg = True Then
                ClearAll()
                ClearFlex()
                txtVouNo.Text = RctdataFn.GetVouno
                txtVouNo.Focus()
            End If
        Catch ex As Exception
            MsgBox("btnsave " & Err.Description)
        End Try
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnUpdate.Click
        On Error Resume Next
        Dim RcList As New DataTable
        ' Confirmation comes before any field check. Answering No leaves the form untouched.
        If MsgBox("Confirm Y/N", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        If Len(Trim(txtBillNo.Text)) = 0 Then
            MessageBox.Show("Bill No. not entered")
            txtBillNo.Focus()
            Exit Sub
        End If

        If Len(Trim(txtSupCode.Text)) = 0 Then
            MessageBox.Show("Supplier code not entered")
            txtSupCode.Focus()
            Exit Sub
        End If

        If CmbType.SelectedIndex = 2 And Val(TxtCurrate.Text) = 0 Then
            MsgBox("Currency Rate is zero")

            Exit Sub
        End If
        ' When back-dated purchases are enabled, the posting date is taken from the date picker as
        ' yyyy-MM-dd instead of the existing m_Date.
        If Sysc.Backdatepurchase = 1 Then
            m_Date = Format(DtpDt.Value, "yyyy-MM-dd")
        End If
        ' Looks up supplier code, bill number and bill date together. A non-blank result is the
        ' GRN number that already holds this bill, so posting it again is refused.
        RctData.OldGrn = RctdataFn.CheckDuplicate(Trim(txtSupCode.Text), Trim(txtBillNo.Text), Format(DtpBdt.Value, "yyyy-MM-dd"))
        If Len(Trim(RctData.OldGrn)) <> 0 Then
            MsgBox("This bill is already updated in Grn No. " & RctData.OldGrn)
            BtnUpdate.Focus()
            Exit Sub
        End If

        ' The button is disabled before saving, which blocks a second click from posting the same
        ' bill twice while this one runs.
        BtnUpdate.Enabled = False
        SaveData()
        ' If SaveData did not set setflg, nothing is posted and the form keeps its data.
        If setflg = False Then Exit Sub

        If Not (RctData.Trhvn = 0) Then

            RctData.Acpostdet = "NewDataset/Table"
            ' Shows 25 characters of UpdatePurchase's returned text, starting at position 27. For
            ' a 60-character result, the label gets characters 27 through 51.
            LblGrn.Text = Mid(RctdataFn.UpdatePurchase(RctData), 27, 25)

            ClearAll()
            ClearFlex()
            txtVouNo.Text = RctdataFn.GetVouno
            txtVouNo.Focus()

        End If
    End Sub

    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnexit.Click
        Me.Close()
    End Sub

    Private Sub DgvPack_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvPack.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Enter Then
            Dim Hsn As Double
            ' Column 4 of the current row is read before the pack fields are written. It is then
            ' restored, both as the edit text and as the cell value, so choosing a pack does not
            ' change it.
            Hsn = rnull(KtFlex1.TextMatrix(KtFlex1.Row, 4))

            ' Columns 0, 1 and 2 of the chosen pack row go to main grid columns 37, 5 and 10.
            ' Column 1 is copied as text, the other two as numbers.
            KtFlex1.TextMatrix(KtFlex1.Row, 37) = rnull(DgvPack.Item(0, DgvPack.CurrentRow.Index).Value)
            KtFlex1.TextMatrix(KtFlex1.Row, 5) = RnullS(DgvPack.Item(1, DgvPack.CurrentRow.Index).Value)
            KtFlex1.TextMatrix(KtFlex1.Row, 10) = rnull(DgvPack.Item(2, DgvPack.CurrentRow.Index).Value)
            KtFlex1.CtlText = Hsn
            KtFlex1.TextMatrix(KtFlex1.Row, 4) = Hsn
            DgvPack.Visible = False
            ' Totals are recomputed because the pack fields just written can change the row
            ' amounts.
            Calc_Total()
            ' With Skip Fields checked, the cursor jumps straight to column 10 when focus returns
            ' to the main grid.
            If ChkSkipFields.Checked Then
                KtFlex1.Col = 10
            End If
            KtFlex1.Focus()
        End If
    End Sub


    Private Sub TxtPc_GotFocus(sender As Object, e As EventArgs) Handles TxtPc.GotFocus

    End Sub

    Private Sub TxtPc_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtPc.KeyDown

    End Sub

    Private Sub TxtPc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtPc.KeyPress
        On Error Resume Next
        ' Replaces an apostrophe keystroke so that character never reaches the product code box.
        If CStr(e.KeyChar) = "'" Then e.KeyChar = ""
    End Sub

    Private Sub TxtPc_LostFocus(sender As Object, e As EventArgs) Handles TxtPc.LostFocus
        On Error Resume Next
        ' Leaving the code box always ends with Codevalidate cleared.
        If Codevalidate Then Codevalidate = False
    End Sub

    Private Sub CmbRtyp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbRtyp.LostFocus
        On Error Resume Next
    End Sub

    Private Sub BtnSclose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSclose.Click
        On Error Resume Next
        ' Closing the panel drops both the new-product and no-group modes, so the next product
        ' entry starts fresh.
        NewProd = False
        Nogroup = False
        AlpnlStock.Visible = False
        KtFlex1.Focus()
    End Sub

    Private Sub txtgeneric_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtgeneric.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.F3 Then
            m_srchgenmas(txtgeneric)
            txtgeneric.Focus()
        End If
    End Sub

    Private Sub txtgeneric_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtgeneric.Validating
        On Error Resume Next
        ' Validation is skipped when focus is moving to this field's add button or to the close
        ' button. This lets the user create a new group or leave the panel without first entering
        ' a valid code.
        If Me.ActiveControl?.Name = "BtnAddGm" Or Me.ActiveControl?.Name = "BtnSclose" Then Exit Sub
        ' A blank or unknown code cancels validation, which keeps focus in the box. A known code
        ' shows its name in the label.
        If Len(Trim(txtgeneric.Text)) = 0 Then e.Cancel = True : Exit Sub
        GendataFn.GetGenMas(Trim(txtgeneric.Text), Gendata)

        If Not Gendata.cge_exist Then
            e.Cancel = True : Exit Sub
        Else
            Lblgeneric.Text = Gendata.cge_nm
        End If

    End Sub

    Private Sub Btngensrch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btngensrch.Click
        On Error Resume Next
        m_srchgenmas(txtgeneric)
        txtgeneric.Focus()
    End Sub

    Private Sub txtcategory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcategory.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.F3 Then
            m_srchprocat(txtcategory)
            txtcategory.Focus()
        End If
    End Sub

    Private Sub txtcategory_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtcategory.Validating
        On Error Resume Next
        ' Same pattern as the group field: the category add button and the close button may take
        ' focus without a valid category.
        If Me.ActiveControl?.Name = "BtnAddsg" Or Me.ActiveControl?.Name = "BtnSclose" Then Exit Sub
        If Len(Trim(txtcategory.Text)) = 0 Then e.Cancel = True : Exit Sub
        ProcatDataFn.GetProCatMas(Trim(txtcategory.Text), ProcatData)

        If Not ProcatData.cCAT_exist Then
            e.Cancel = True
        Else
            Lblcategory.Text = ProcatData.cCAT_nm
        End If
    End Sub

    Private Sub BtnCatSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCatSearch.Click
        On Error Resume Next

        m_srchprocat(txtcategory)
        txtcategory.Focus()
    End Sub

    Private Sub txtcompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcompany.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.F3 Then
            m_SrchCommas(txtcompany)
            txtcompany.Focus()
        End If
    End Sub

    Private Sub txtcompany_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtcompany.Validating
        On Error Resume Next
        ' Same pattern for company: blank or unknown codes hold focus, except when moving to the
        ' company add button or the close button.
        If Me.ActiveControl?.Name = "BtnAddcom" Or Me.ActiveControl?.Name = "BtnSclose" Then Exit Sub
        If Len(Trim(txtcompany.Text)) = 0 Then e.Cancel = True : Exit Sub
        ComdataFn.GetComMas(Trim(txtcompany.Text), Comdata)

        If Not (Comdata.CCM_EXIST) Then
            e.Cancel = True : Exit Sub
        Else
            LblCompany.Text = Comdata.CCM_NM
        End If
    End Sub

    Private Sub BtnSsave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSsave.Click
        On Error Resume Next
        ' The name is checked first. Department, group, category and company are then required
        ' together, and focus goes to the group field whichever of them is blank.
        If Len(Trim(txtname.Text)) = 0 Then
            MsgBox("Name not entered")
            txtname.Focus()
            Exit Sub
        End If
        If Len(Trim(CmbDept.Text)) = 0 Or Len(Trim(txtgeneric.Text)) = 0 Or Len(Trim(txtcategory.Text)) = 0 Or Len(Trim(txtcompany.Text)) = 0 Then
            MsgBox("Group/Subgroup/Company not entered")
            txtgeneric.Focus()
            Exit Sub
        End If


        ProData.Cpm_Pac = Trim(Txtpac.Text)
        ProData.CPM_NM = Trim(txtname.Text)
        ProData.CPM_IG = Trim(txtgeneric.Text)
        ProData.CPM_CAT = Trim(txtcategory.Text)
        ProData.CPM_UNP = Trim(CmbSpac1.Text)
        ProData.CPM_CC = Trim(txtcompany.Text)
        ProData.CPM_BARCODE = Trim(txtbarcode.Text)
        ProData.CPM_WEIGHT = Val(Txtweight.Text)
        ProData.CPM_PRT = Val(txtbyrate.Text)
        ProData.CPM_SRT = Val(TxtSerate.Text)
        ProData.CPM_MRP = Val(TxtGmrp.Text)
        ProData.Cpm_Ptax = Val(TxtGptax.Text)
        ProData.Cpm_Tps = Val(TxtStper.Text)
        ProData.Cpm_Dept = Trim(CmbDept.Text)
        ProData.CPM_COD = TxtPc.Text
        ' In no-group mode the product is saved with CPM_EDIT set to 1, otherwise 0.
        If Nogroup Then ProData.CPM_EDIT = 1 Else ProData.CPM_EDIT = 0
        ' The code returned by the insert replaces whatever was typed and is also stored back in
        ' ProData, so later steps use the saved code.
        TxtPc.Text = ProDataFn.AddProMasGRCT(ProData)
        ProData.CPM_COD = TxtPc.Text
        NewProd = False
        Nogroup = False
        AlpnlStock.Visible = False
        KtFlex1.Focus()
    End Sub


    Private Sub BtnComSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnComSearch.Click
        On Error Resume Next
        m_SrchCommas(txtcompany)
        txtcompany.Focus()
    End Sub


    Private Sub BtnAddGm_Click(sender As Object, e As EventArgs) Handles BtnAddGm.Click
        On Error Resume Next
        ' The Tag marks that an add is pending. Moving focus to the name label lets the user type
        ' a new group name there, and the insert happens when the label loses focus.
        BtnAddGm.Tag = "Y"
        Lblgeneric.Focus()
    End Sub

    Private Sub Lblgeneric_LostFocus(sender As Object, e As EventArgs) Handles Lblgeneric.LostFocus
        On Error Resume Next
        ' The insert happens only after an add click. The Tag is cleared on every exit, so a later
        ' focus change does not insert the same name again.
        If BtnAddGm.Tag = "Y" Then
            Gendata.cge_nm = Trim(Lblgeneric.Text)

            ' The new master's code is written into the group box, so the next Validating pass
            ' finds it.
            txtgeneric.Text = GendataFn.Insertdatagrct(Gendata)
        End If
        BtnAddGm.Tag = ""
    End Sub

    Private Sub BtnAddsg_Click(sender As Object, e As EventArgs) Handles BtnAddsg.Click
        On Error Resume Next
        ' Same two-step add as the group master, using the category label.
        BtnAddsg.Tag = "Y"
        Lblcategory.Focus()
    End Sub

    Private Sub Lblcategory_LostFocus(sender As Object, e As EventArgs) Handles Lblcategory.LostFocus
        On Error Resume Next
        If BtnAddsg.Tag = "Y" Then
            ProcatData.cCAT_nm = Trim(Lblcategory.Text)
            ' The returned category code fills the category box for validation.
            txtcategory.Text = ProcatDataFn.InsertdataGRCT(ProcatData)
        End If
        BtnAddsg.Tag = ""
    End Sub

    Private Sub BtnAddcom_Click(sender As Object, e As EventArgs) Handles BtnAddcom.Click
        On Error Resume Next
        ' Same two-step add as the group master, using the company label.
        BtnAddcom.Tag = "Y"
        LblCompany.Focus()
    End Sub

    Private Sub LblCompany_LostFocus(sender As Object, e As EventArgs) Handles LblCompany.LostFocus
        On Error Resume Next
        If BtnAddcom.Tag = "Y" Then
            Comdata.CCM_NM = Trim(LblCompany.Text)
            ' The returned company code fills the company box for validation.
            txtcompany.Text = ComdataFn.InsertdataGRCT(Comdata)
        End If
        BtnAddcom.Tag = ""
    End Sub




    Private Sub AcGrid_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles AcGrid.CellEndEdit
        On Error Resume Next
        ' Keystrokes sent here are queued, so they act after the grid's own move on Enter. Tab
        ' then Up lands one column to the right on the row just edited.
        If e.ColumnIndex >= 1 And e.ColumnIndex < 5 Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
            System.Windows.Forms.SendKeys.Send("{UP}")
        Else


            If (e.ColumnIndex = 3) Then

                System.Windows.Forms.SendKeys.Send("{home}")
            Else

                ' From the debit code column, Up and two Rights return to the edited row and skip
                ' the read-only description, landing on Amount.
                If e.ColumnIndex = 0 Then

                    System.Windows.Forms.SendKeys.Send("{Up}")
                    System.Windows.Forms.SendKeys.Send("{RIGHT}")
                    System.Windows.Forms.SendKeys.Send("{RIGHT}")
                End If
            End If
        End If
    End Sub

    Private Sub AcGrid_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles AcGrid.CellValidating
        ' Leaving through the exit button bypasses all code checks, so an unfinished cell cannot
        ' block closing.
        If ActiveControl Is CmdIexit Then Exit Sub

        On Error Resume Next

        ' Column 0 holds the debit account code. A blank code is accepted as is.
        If (e.ColumnIndex = 0) Then
            If Len(Trim(e.FormattedValue)) = 0 Then Exit Sub

            AcdataFn.GetAcmas(RnullS(e.FormattedValue), Acdata, DbService1)

            If Not Acdata.AcExists Then
                ' An unknown code is passed through LblError to the account search. The chosen
                ' code is written into the cell, and Enter is sent only if something was picked.
                ' Validation is still cancelled so the picked code is checked again.
                If Len(Trim(e.FormattedValue)) <> 0 Then
                    LblError.Text = e.FormattedValue
                    ModuleSrch.m_SrchAcmas(LblError, "")
                    Me.AcGrid.Item(0, AcGrid.CurrentRow.Index).Value = LblError.Text
                    AcGrid.RefreshEdit()
                    If Len(Trim(LblError.Text)) Then SendKeys.Send("{Enter}")
                    LblError.Text = ""
                    e.Cancel = True
                End If
            Else

                ' A known debit code fills the description in column 1, resets the type in column
                ' 6 to 0 and stores the account id in column 7. These positions follow the column
                ' order set in Ac_Scatter.
                AcGrid.Item(0, e.RowIndex).Value = e.FormattedValue
                AcGrid.RefreshEdit()
                AcGrid.Item(1, e.RowIndex).Value = Acdata.Acnm
                AcGrid.Item(6, e.RowIndex).Value = 0
                AcGrid.Item(7, e.RowIndex).Value = Acdata.Acid
            End If
        End If
        ' Column 3 is the credit account code and uses the same lookup. Its name goes to column 4
        ' and its id to column 8.
        If (e.ColumnIndex = 3) Then
            If Len(Trim(e.FormattedValue)) = 0 Then Exit Sub
            AcdataFn.GetAcmas(RnullS(e.FormattedValue), Acdata, DbService1)

            If Not Acdata.AcExists Then
                If Len(Trim(e.FormattedValue)) <> 0 Then
                    LblError.Text = e.FormattedValue
                    ModuleSrch.m_SrchAcmas(LblError, "")
                    Me.AcGrid.Item(3, AcGrid.CurrentRow.Index).Value = LblError.Text
                    AcGrid.RefreshEdit()
                    If Len(Trim(LblError.Text)) Then SendKeys.Send("{Enter}")
                    LblError.Text = ""
                    e.Cancel = True
                End If
            Else
                AcGrid.Item(3, e.RowIndex).Value = e.FormattedValue
                AcGrid.RefreshEdit()
                AcGrid.Item(4, e.RowIndex).Value = Acdata.Acnm

                AcGrid.Item(8, e.RowIndex).Value = Acdata.Acid
            End If
        End If
    End Sub


    Private Sub Calc_Actotal()
        On Error Resume Next
        Dim I As Integer
        Dim Tot As Double

        Tot = 0
        For I = 0 To AcGrid.Rows.Count - 1
            ' A row counts toward the total only if it has both a nonzero amount and a non-blank
            ' debit code. Every amount cell is reformatted either way.
            If Not rnull(AcGrid.Item(2, I).Value) = 0 And Not Len(Trim(RnullS(AcGrid.Item(0, I).Value))) = 0 Then
                Tot = Tot + rnull(AcGrid.Item(2, I).Value)
            End If
            AcGrid.Item(2, I).Value = TransformN(rnull(AcGrid.Item(2, I).Value), 12, m_IDecpos, True, "")
        Next
        TxtExp.Text = TransformN(Tot, 12, m_IDecpos, True, "")
        ' Net is add minus less plus item total minus discount minus LblActot plus tax. For
        ' example, 10 − 5 + 1000 − 50 − 0 + 180 gives 1135.
        LblNet.Text = TransformN(Val(TxtAdd.Text) - Val(TxtLess.Text) + Val(LblTot.Text) - Val(LblDis.Text) - Val(LblActot.Text) + Val(LblTax.Text), 12, m_IDecpos, True, "")
        LblCoin.Text = 0

    End Sub

    Private Sub Calc_Addlesstotal()
        On Error Resume Next
        Dim I As Integer
        Dim Tot As Double

        Tot = 0
        For I = 0 To DgvAddLess.Rows.Count - 1
            ' Same rule as the expense grid: a row needs a nonzero amount in column 2 and a code
            ' in column 0 to be added.
            If Not rnull(DgvAddLess.Item(2, I).Value) = 0 And Not Len(Trim(RnullS(DgvAddLess.Item(0, I).Value))) = 0 Then Tot = Tot + rnull(DgvAddLess.Item(2, I).Value)
            DgvAddLess.Item(2, I).Value = TransformN(rnull(DgvAddLess.Item(2, I).Value), 12, m_IDecpos, True, "")
        Next
        ' TxtAdd is set before the net is computed, so the net below already includes this new add
        ' total.
        TxtAdd.Text = TransformN(Tot, 12, m_IDecpos, True, "")
        LblNet.Text = TransformN(Val(TxtAdd.Text) - Val(TxtLess.Text) + Val(LblTot.Text) - Val(LblDis.Text) - Val(LblActot.Text) + Val(LblTax.Text), 12, m_IDecpos, True, "")
    End Sub

    Private Sub Ac_Scatter()
        Try
            Dim RcList As New DataTable

            Dim dr As DataRow
            ' The column order here fixes the indexes used elsewhere: 0 debit code, 1 name, 2
            ' amount, 3 credit code, 4 credit name, 5 remark, 6 type, 7 debit id, 8 credit id.
            AcDt = New DataTable
            AcDt.Clear()
            AcDt.Columns.Add(New DataColumn("ac_cod", GetType(String)))
            AcDt.Columns.Add(New DataColumn("ac_nm", GetType(String)))
            AcDt.Columns.Add(New DataColumn("ac_amt", GetType(String)))
            AcDt.Columns.Add(New DataColumn("ac_opc", GetType(String)))
            AcDt.Columns.Add(New DataColumn("ac_opcnm", GetType(String)))
            AcDt.Columns.Add(New DataColumn("ac_rem", GetType(String)))
            AcDt.Columns.Add(New DataColumn("ac_typ", GetType(String)))

            AcDt.Columns.Add(New DataColumn("ac_acid", GetType(String)))
            AcDt.Columns.Add(New DataColumn("ac_opcid", GetType(String)))

            ' Loads the adjustment rows for the current voucher number. Only rows whose ra_typ is
            ' 0 are shown in this grid.
            RctdataFn.GetRctAdj(Val(txtVouNo.Text), RctData, RcList)
            For Each dr In RcList.Rows
                If rnull(dr.Item("ra_typ")) = 0 Then
                    AcDt.Rows.Add(RnullS(dr.Item("ra_accod")), RnullS(dr.Item("ac_nm")), TransformN(rnull(dr.Item("ra_amt")), 10, m_IDecpos, True, ""),
                                  RnullS(dr.Item("RA_opc")), RnullS(dr.Item("ac_opcnm")), RnullS(dr.Item("ra_rem")), 0, RnullS(dr.Item("ra_acid")), rnull(dr.Item("ra_opcid")))
                End If
            Next

            Me.AcGrid.DataSource = AcDt
            Me.AcGrid.EnableHeadersVisualStyles = False
            AcGrid.ColumnHeadersDefaultCellStyle.BackColor = System.Drawing.Color.SteelBlue
            AcGrid.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            With AcGrid.Columns
                .Item("ac_cod").Width = 120
                .Item("ac_cod").HeaderText = "A/c Code(DR)"
                .Item("ac_cod").DisplayIndex = 0
                ' Account code cells accept up to 15 characters and remarks up to 25, enforced at
                ' input time.
                CType(Me.AcGrid.Columns("ac_cod"), DataGridViewTextBoxColumn).MaxInputLength = 15

                .Item("ac_nm").Width = 300
                .Item("ac_nm").HeaderText = "Description"
                .Item("ac_nm").ReadOnly = True
                .Item("ac_nm").DisplayIndex = 1

                .Item("ac_amt").Width = 100
                .Item("ac_amt").HeaderText = "Amount"
                .Item("ac_amt").DisplayIndex = 2
                .Item("ac_amt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                ' The format uses the decimal-place setting. With m_IDecpos 2, Str gives " 2",
                ' LTrim makes it "2", and the format becomes "N2".
                .Item("ac_amt").DefaultCellStyle.Format = "N" & LTrim(Str(m_IDecpos))

                .Item("ac_rem").Width = 200
                .Item("ac_rem").HeaderText = "Remark"
                CType(Me.AcGrid.Columns("ac_rem"), DataGridViewTextBoxColumn).MaxInputLength = 25

                .Item("ac_opc").Width = 120
                .Item("ac_opc").HeaderText = "A/c Code(CR)"
                CType(Me.AcGrid.Columns("ac_opc"), DataGridViewTextBoxColumn).MaxInputLength = 15

                .Item("ac_opcnm").Width = 300
                .Item("ac_opcnm").HeaderText = "Description"
                .Item("ac_opcnm").ReadOnly = True


                ' Type and both id columns stay in the table for the index-based updates in
                ' CellValidating but are hidden from the user.
                .Item("ac_typ").Visible = False
                .Item("ac_acid").Visible = False
                .Item("ac_opcid").Visible = False
            End With
            ' Totals are recomputed right after loading, so the expense and net figures match the
            ' grid's contents.
            Calc_Actotal()
        Catch ex As Exception

        End Try
    End Sub

End Class
End Namespace
