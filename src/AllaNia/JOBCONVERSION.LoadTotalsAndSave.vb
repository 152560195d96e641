' Runs the job conversion form: on load it sets up the branch, settings and user rights, then it
' checks the voucher, branch and supplier fields and keeps the item grid's line values and totals
' up to date. Only grid rows with a code in column 1 are counted, checked or saved. Calc_Total
' fills column 5 of each such row and sets the total and quantity labels, and Setdata turns the
' same rows into XML on RctData along with the header fields. Save and update both need a stock id
' in column 9 of every coded row before they call SaveData. ClearAll needs txtBranch filled first,
' because it fetches the next voucher number for that branch.
Imports System.IO
Namespace allaNia
Partial Public Class JOBCONVERSION
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds RctData from the form; returns True on success, or shows the error and returns False
    ''' by default.
    ''' </summary>
    Private Function Setdata() As Boolean
        Dim HdrSp As New System.IO.StringWriter
        Dim DtlSp As New System.IO.StringWriter
        Try
            SpDt = New DataTable
            SpDt.Clear()
            SpDt.Columns.Add(New DataColumn("JPD_SNO", GetType(String)))
            SpDt.Columns.Add(New DataColumn("JPD_PMCOD", GetType(String)))
            SpDt.Columns.Add(New DataColumn("PM_NM", GetType(String)))
            SpDt.Columns.Add(New DataColumn("JPD_QTY", GetType(String)))
            SpDt.Columns.Add(New DataColumn("JPD_RATE", GetType(String)))
            SpDt.Columns.Add(New DataColumn("JPD_TOT", GetType(String)))
            SpDt.Columns.Add(New DataColumn("JPD_PMID", GetType(String)))
            SpDt.Columns.Add(New DataColumn("JPD_AQTY", GetType(String)))
            SpDt.Columns.Add(New DataColumn("JPD_STID", GetType(String)))
            SpDt.Columns.Add(New DataColumn("JPD_PURITY", GetType(String)))
            ' Row 0 is the grid header, so rows start at 1, and rows without a code are skipped.
            ' JPD_SNO is the grid row index, and grid column 7 is not carried into the table.
            For ic = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.get_TextMatrix(ic, 1)))) <> 0 Then
                    SpDt.Rows.Add(ic, RnullS(KtFlex1.get_TextMatrix(ic, 1)), RnullS(KtFlex1.get_TextMatrix(ic, 2)), rnull(KtFlex1.get_TextMatrix(ic, 3)), rnull(KtFlex1.get_TextMatrix(ic, 4)), rnull(KtFlex1.get_TextMatrix(ic, 5)), rnull(KtFlex1.get_TextMatrix(ic, 6)), rnull(KtFlex1.get_TextMatrix(ic, 8)), rnull(KtFlex1.get_TextMatrix(ic, 9)), rnull(KtFlex1.get_TextMatrix(ic, 10)))
                End If
            Next
            ' DataTable.WriteXml throws when the table has no name, so the name must be set before
            ' serializing.
            SpDt.TableName = "Table"
            SpDt.WriteXml(HdrSp)
            With RctData
                ' The bill date is the picker's value.
                .Trhbilldt = DtpBdt.Value
                .Trhsucod = txtSupCode.Text
                .Trhbc = txtBranch.Text
                .Trhvn = txtVouNo.Text
                ' The item rows go into the record as one XML string.
                .Tdet = HdrSp.ToString()
                .TrhFri = 0
                .TrhTot = Val(LblTot.Text)
            End With
            Return True

        Catch ex As Exception
            MsgBox("Setdata " & Err.Description)
        End Try
    End Function
    Private Sub ClearAll()
        ' Errors are ignored, so a failed voucher number lookup still leaves the other fields
        ' cleared.
        On Error Resume Next
        LblTin.Text = ""

        Nogroup = False
        NewProd = False
        DtpBdt.Value = Now()
        txtSupCode.Text = ""
        lblSuplier.Text = ""
        LblTot.Text = ""
        LblQty.Text = ""
        ' Clearing starts a new voucher by putting the branch's next voucher number into the
        ' field.
        txtVouNo.Text = RctdataFn.GetJobProductionVouno(Trim(txtBranch.Text))

    End Sub
    ''' <summary>
    ''' Treats CPM_PRT as a percentage of CPM_SRT, dividing by 1 when CPM_SRT is not positive. For
    ''' example, 30 over 120 gives 25. Because mar2 stays zero, the warning appears whenever that
    ''' percentage is above zero.
    ''' </summary>
    Private Sub MarCheck()
        On Error Resume Next
        Dim mar1 As Double
        Dim mar2 As Double
        mar2 = 0
        mar1 = rnull(ProData.CPM_PRT) / (IIf(rnull(ProData.CPM_SRT) > 0, rnull(ProData.CPM_SRT), 1)) * 100
        If mar1 <> mar2 And mar1 > 0 Then
            MessageBox.Show("Check Margin Changed ")
        End If
    End Sub
    Private Sub txtVouNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVouNo.GotFocus
        On Error Resume Next
        ' Every time focus enters the voucher field, the header and items are reset before a
        ' voucher is chosen.
        ClearAll()
        ClearItems()
        ' ClearAll has just filled in a voucher number; an empty or non-numeric result falls back
        ' to 1.
        If Val(txtVouNo.Text) = 0 Then txtVouNo.Text = 1
    End Sub
    Private Sub txtVouNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVouNo.Validating
        On Error Resume Next
        ' An empty voucher number keeps the focus in the field.
        If Len(Trim(txtVouNo.Text)) = 0 Then e.Cancel = True : Exit Sub
        If Val(txtVouNo.Text) = 0 Then txtVouNo.Text = "1"
        ' Loads the voucher header into RctData and its rows into Dt; TrhExists decides whether
        ' the form is editing or creating.
        RctdataFn.GetTJobproduction(Val(txtVouNo.Text), Trim(txtBranch.Text), RctData, Dt)

        If RctData.TrhExists = False Then
            Editing = False
        Else
            Editing = True
            ' When a fixed branch code is set, vouchers from other branches are refused and
            ' Scatter is not reached.
            If Len(Trim(m_BranchCode)) <> 0 Then
                If Trim(m_BranchCode) <> Trim(RctData.Trhbc) Then
                    MessageBox.Show("This voucher does not belongs to Default Branch")
                    e.Cancel = True
                    Exit Sub
                End If
            End If

        End If
        Scatter()

    End Sub

    Private Sub JOBCONVERSION_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Each activation puts the window back to normal size, even after the maximize button.
        Me.WindowState = FormWindowState.Normal

    End Sub

    Private Sub SpRct_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Turns validation off so a Validating handler that cancels (voucher, branch, supplier)
        ' cannot stop the form from closing.
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub

    Private Sub SpRct_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Escape Then
            ' Escape does nothing while the stock frame is showing.
            If FraStock.Visible = True Then Exit Sub
            If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + vbYesNo + vbDefaultButton2) = vbYes Then
                ' Saves before exiting only when the grid has more than one row below the header.
                If KtFlex1.Rows > 2 Then SaveData()
                Me.Close()
                Exit Sub
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            ' Buttons and grids keep their own Enter handling; in every other control Enter moves
            ' focus like Tab.
            If TypeOf ActiveControl Is Button Or TypeOf ActiveControl Is DataGridView Then Exit Sub
            SendKeys.Send("{tab}")
        End If
    End Sub
    Private Sub SpRct_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        On Error Resume Next
        ' A typed semicolon is swapped for an empty character, so it never reaches the control.
        If e.KeyChar = ";" Then e.KeyChar = ""
    End Sub

    Private Sub SpRct_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim service As New DBService.DBService
        On Error Resume Next
        Akdumfirst = True
        service.Url = m_URL
        DbService1.Url = m_URL
        ' Branch order: the default branch first, then a fixed branch code overrides it and locks
        ' the field. A user branch only disables the field.
        txtBranch.Text = m_DefaultBranch
        If m_Sysc.BranchAccounting = False Then
            txtBranch.Text = m_DefaultBranch
            txtBranch.Visible = False
            LblBranch.Visible = False
            LblBranchCap.Visible = False
        Else
            If Len(Trim(m_UserBranch)) <> 0 Then txtBranch.Enabled = False

        End If

        If Len(Trim(m_BranchCode)) <> 0 Then
            txtBranch.Text = m_BranchCode
            txtBranch.TabStop = False
            txtBranch.ReadOnly = True
        End If
        ' Looks the branch up once the final code is chosen, storing its name, account code (label
        ' tag) and id (field tag).
        BrdataFn.GetBrmas(Trim(txtBranch.Text), Brdata, DbService1)
        If Brdata.BrExists = True Then
            LblBranch.Text = Brdata.Brnm
            LblBranch.Tag = Brdata.BrAcCode
            txtBranch.Tag = Brdata.Brid
        End If

        syscFn.GET_SETTINGS(Sysc, DbService1)

        ' The grid and form are cleared only after the branch is set, because ClearAll uses it to
        ' get the voucher number.
        ClearFlex()
        ClearAll()
        UserdataFn.GetUser(Trim(m_LogedinUser), Userdata)
        ' Only users whose Editrate is 1 can use the update button.
        If Userdata.Editrate = 1 Then
            BtnUpdate.Enabled = True
        Else
            BtnUpdate.Enabled = False
        End If
    End Sub

    Private Sub DtpBdt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DtpBdt.Validating
        On Error Resume Next
        Dim dt1 As String = Format(m_Date, "yyyy-MM-dd").ToString()
        Dim dt2 As String = Format(DtpBdt.Value, "yyyy-MM-dd").ToString()

    End Sub

    Private Sub txtBranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranch.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.F3 Then
            ' F3 opens the branch search for this field.
            Call m_SrchBranch(txtBranch, "")
        End If
    End Sub

    Private Sub txtBranch_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBranch.Validating
        On Error Resume Next
        BrdataFn.GetBrmas(Trim(txtBranch.Text), Brdata, DbService1)
        If Brdata.BrExists = False Then
            ' An unknown branch keeps the focus; a known one refreshes the same name, account and
            ' id tags as at load.
            e.Cancel = True
        Else
            LblBranch.Text = Brdata.Brnm
            LblBranch.Tag = Brdata.BrAcCode
            txtBranch.Tag = Brdata.Brid

        End If
    End Sub

    Private Sub txtSupCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSupCode.KeyDown
        On Error Resume Next
        ' F3 searches accounts, limited to type '1', the same type that validation accepts.
        If e.KeyCode = Keys.F3 Then m_SrchAcmas(txtSupCode, "(ac_typ='1')")
    End Sub

    Private Sub txtSupCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSupCode.Validating
        On Error Resume Next
        ' Validation is skipped when focus is going to the bill date picker.
        If ActiveControl Is DtpBdt Then Exit Sub
        AcdataFn.GetAcmas(txtSupCode.Text, Acdata, DbService1)
        If Acdata.AcExists = False Then
            e.Cancel = True
        Else
            ' The account must exist and be of type "1"; after that its name, id (field tag) and
            ' tax number are shown.
            If Not Acdata.Actyp = "1" Then e.Cancel = True : Exit Sub
            lblSuplier.Text = RnullS(Acdata.Acnm)
            txtSupCode.Tag = Acdata.Acid
            LblTin.Text = Acdata.Adstno
        End If
    End Sub
    ''' <summary>
    ''' Recalculates every coded row's line value and the form's totals. Tax and cess amounts are
    ''' reset to zero here and are not added up.
    ''' </summary>
    Private Sub Calc_Total()
        Dim Chrg As Double
        Dim opval As Double
        Dim sumchrgamt As Double
        Dim i As Integer
        Dim Totval As Double
        Dim Totqty As Double
        Dim tax As Double
        Dim Txbl As Double
        Totval = 0
        Totqty = 0
        opval = 0
        tax = 0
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
        Totval = 0
        opval = 0
        tax = 0
        For i = 1 To KtFlex1.Rows - 1

            If Len(Trim(RnullS(KtFlex1.get_TextMatrix(i, 1)))) <> 0 Then
                ' Line value is rate (column 4) times quantity (column 3). For example, 2.5 at 40
                ' gives 100, formatted with m_IDecpos decimals.
                Chrg = rnull(KtFlex1.get_TextMatrix(i, 4)) * rnull(KtFlex1.get_TextMatrix(i, 3))
                KtFlex1.set_TextMatrix(i, 5, Trim(TransformN(Chrg, 12, m_IDecpos, True, "")))
                Totqty = Totqty + rnull(KtFlex1.get_TextMatrix(i, 3))
                sumchrgamt = 0
                opval = opval + Chrg

                ' Renumbers the row's first column with its grid row index.
                KtFlex1.set_TextMatrix(i, 0, i)
            End If


        Next i

        ' The total is formatted with m_IDecpos decimals and the quantity with m_Iqtypos decimals.
        LblTot.Text = TransformN(opval, 12, m_IDecpos, True, "")
        LblQty.Text = TransformN(Totqty, 12, m_Iqtypos, True, "")
        KtFlex1.Tag = ""

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnsave.Click
        Try
            Dim i As Integer
            Dim cancel As Boolean
            ' Supplier and from code must be filled in before the rows are checked.
            If Len(Trim(txtSupCode.Text)) = 0 Then MessageBox.Show("Supplier code not entered") : txtSupCode.Focus() : Exit Sub
            If Len(Trim(TxtFromCode.Text)) = 0 Then MessageBox.Show("From code not entered") : TxtFromCode.Focus() : Exit Sub
            For i = 1 To KtFlex1.Rows - 1
                If Len(Trim(RnullS(KtFlex1.get_TextMatrix(i, 1)))) <> 0 Then
                    ' A coded row with no stock id in column 9 stops the save and returns focus to
                    ' the grid.
                    If rnull(KtFlex1.get_TextMatrix(i, 9)) = 0 Then
                        MsgBox("No stock selected for item " & RnullS(KtFlex1.get_TextMatrix(i, 2)))
                        KtFlex1.Focus()
                        Exit Sub
                    End If
                End If
            Next
            Call SaveData()
            ' The form is cleared for the next entry only when the record has a non-zero voucher
            ' number.
            If RctData.Trhvn <> 0 Then Call ClearAll() : Call ClearFlex() : txtVouNo.Focus()

        Catch ex As Exception
            MsgBox("btnsave " & Err.Description)
        End Try
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpdate.Click
        On Error Resume Next
        Dim StrDia As New DataTable
        Dim i As Integer
        ' Asks for confirmation, with No as the default button, before any checks run.
        If MsgBox("Confirm Y/N", MsgBoxStyle.Question + vbYesNo + vbDefaultButton2) = vbNo Then Exit Sub
        For i = 1 To KtFlex1.Rows - 1
            If Len(Trim(RnullS(KtFlex1.get_TextMatrix(i, 1)))) <> 0 Then
                If rnull(KtFlex1.get_TextMatrix(i, 9)) = 0 Then
                    MsgBox("No stock selected for item " & RnullS(KtFlex1.get_TextMatrix(i, 2)))
                    KtFlex1.Focus()
                    Exit Sub
                End If
            End If
        Next
        If Len(Trim(txtSupCode.Text)) = 0 Then MessageBox.Show("Supplier code not entered") : txtSupCode.Focus() : Exit Sub
        Call SaveData()
        If RctData.Trhvn <> 0 Then
            ' Errors are ignored in this handler, so Err is cleared first so that the check below
            ' reflects only the update call.
            Err.Clear()
            ' Posts the job production with the bill date as yyyy-MM-dd and the from code with its
            ' numeric tag. The label shows 25 characters of the reply, starting at character 27.
            LblGrn.Text = Mid(RctdataFn.UpdateJOBPRODUCTION(RctData, Format(DtpBdt.Value, "yyyy-MM-dd"), Trim(TxtFromCode.Text), Val(TxtFromCode.Tag)), 27, 25)
            If Err.Number <> 0 Then MsgBox("Update " & Err.Description) : Exit Sub
            Call ClearAll() : Call ClearFlex() : txtVouNo.Focus()
        End If

    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexit.Click
        Me.Close()
    End Sub

    Private Sub TxtPc_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPc.GotFocus

    End Sub
    Private Sub TxtPc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPc.KeyDown


    End Sub
    Private Sub TxtPc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPc.KeyPress
        On Error Resume Next
        ' A typed apostrophe is swapped for an empty character.
        If e.KeyChar = "'" Then e.KeyChar = ""

    End Sub
    Private Sub TxtPc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPc.LostFocus
        On Error Resume Next
        ' Leaving the field resets the code-validation flag.
        If Codevalidate = True Then Codevalidate = False
    End Sub


    Private Sub DgvPack_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvPack.KeyDown
        On Error Resume Next
        Dim amt As Double
        ' Enter copies the chosen pack row into the current grid row: pack column 0 to grid column
        ' 37, column 1 to column 5 and column 2 to column 10.
        If e.KeyCode = Keys.Enter Then

            ' The rate in column 4 is saved first and written back to both the editor and the
            ' cell, so the copy leaves it unchanged.
            amt = rnull(KtFlex1.get_TextMatrix(KtFlex1.Row, 4))
            KtFlex1.set_TextMatrix(KtFlex1.Row, 37, rnull(DgvPack(0, DgvPack.CurrentRow.Index).Value))
            KtFlex1.set_TextMatrix(KtFlex1.Row, 5, RnullS(DgvPack(1, DgvPack.CurrentRow.Index).Value))
            KtFlex1.set_TextMatrix(KtFlex1.Row, 10, rnull(DgvPack(2, DgvPack.CurrentRow.Index).Value))
            KtFlex1.CtlText = amt
            KtFlex1.set_TextMatrix(KtFlex1.Row, 4, amt)
            DgvPack.Visible = False
            ' Calc_Total then rebuilds column 5 from rate times quantity, so the value copied into
            ' that column is replaced.
            Calc_Total()

            KtFlex1.Focus()
        End If
    End Sub

    Private Sub CmbRtyp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next
    End Sub


    Private Sub PnlAcMas_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlHeader.Paint

    End Sub
    Private Sub PnlAcMas_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        ' Stores the cursor's offset from the form's top-left corner. For example, a cursor X of
        ' 500 with Left at 420 gives 80.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top

    End Sub

    Private Sub PnlAcMas_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            ' Keeps that offset while dragging: moving the cursor to X 600 puts Left at 520.
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub
    Private Sub PnlAcMas_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub
    Private Sub BtnHeaderMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderClose.Click
        'Close Button
        Me.Dispose()
    End Sub

    Private Sub BtnHeaderMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHeaderMax.Click
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub KtFlex1_KeyDownEvent(ByVal sender As Object, ByVal e As AxProject1.__KtFlex_KeyDownEvent) Handles KtFlex1.KeyDownEvent
        Dim Cur_Rw As Double
        ' Left arrow marks TxtPc's tag with "Y".
        If e.keyCode = Keys.Left Then TxtPc.Tag = "Y"
        Cur_Rw = KtFlex1.Row
        If e.keyCode = Keys.Delete Then
            If MsgBox("Delete Row", MsgBoxStyle.OkCancel Or MsgBoxStyle.Information Or MsgBoxStyle.DefaultButton2) = vbOK Then
                ' When only one data row is left, a blank row is added and selected first, so the
                ' grid still has an entry row after the removal. Removing row 1 from 3 rows leaves
                ' 2.
                If KtFlex1.Rows = 2 Then KtFlex1.Rows = KtFlex1.Rows + 1 : KtFlex1.Row = KtFlex1.Rows - 1
                KtFlex1.RemoveItem(Cur_Rw)
                ' With one data row left, the cursor goes back to row 1, column 1.
                If KtFlex1.Rows = 2 Then KtFlex1.Col = 2 : KtFlex1.Col = 1 : KtFlex1.Row = 1
                ' Moves down when a row follows the current one, and never stays on header row 0.
                If KtFlex1.Rows > KtFlex1.Row + 1 Then KtFlex1.Row = KtFlex1.Row + 1
                If KtFlex1.Row = 0 Then KtFlex1.Row = 1
                Calc_Total()
                Exit Sub
            End If
        End If
        If e.keyCode = Keys.F3 Then
            ' F3 in the code column uses LblError to carry the product search result, limited to
            ' PM_INV of 3.
            If KtFlex1.Col = 1 Then

                LblError.Text = KtFlex1.CtlText
                m_srchpromas(LblError, "ISNULL(PM_INV,0)=3")
                KtFlex1.CtlText = LblError.Text
                KtFlex1.set_TextMatrix(KtFlex1.Row, KtFlex1.Col, LblError.Text)
                ' When a product is picked, Enter is sent and the grid's validation runs directly
                ' with no event arguments; the label is then cleared for the next search.
                If Len(Trim(LblError.Text)) <> 0 Then SendKeys.Send("{enter}") : KtFlex1_KtValidate(Me, Nothing)
                LblError.Text = ""
                Exit Sub
            End If
        End If


    End Sub

End Class
End Namespace
