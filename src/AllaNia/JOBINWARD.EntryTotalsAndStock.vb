' Runs a job-inward voucher entry form, with header fields checked one at a time in Validating
' handlers and line items entered in the KtFlex1 grid. The voucher number loads an existing record
' into RctData, sets Editing and shows the record through Scatter. In grid column 1,
' KtFlex1_KtValidate turns the typed code into a product through ProDataFn and fills the name,
' rate and id cells. Edits to columns 3 or 4, and pack picks from DgvPack, go through Calc_Total,
' which rewrites each line amount and the totals labels. Save and Update check the bill number and
' supplier, call Savedata, and clear the form for the next voucher only when RctData.Trhvn is
' nonzero.
Imports AxProject1
Namespace allaNia
Partial Public Class JOBINWARD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A blank voucher number keeps focus here. Otherwise the voucher for this number and branch is
    ''' read into RctData, and Editing records whether it already exists. When m_BranchCode is set,
    ''' an existing voucher whose Trhbc differs is rejected before Scatter can show it. New and
    ''' existing vouchers both reach Scatter.
    ''' </summary>
    Private Sub txtVouNo_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVouNo.Validating
        On Error Resume Next

        If Len(Trim(txtVouNo.Text)) = 0 Then
            e.Cancel = True
            Exit Sub
        Else
            ' Val gives 0 for text that does not start with a number, so "abc" or "0" becomes
            ' voucher 1, while "12x" stays 12 for the lookup.
            If Val(txtVouNo.Text) = 0 Then txtVouNo.Text = "1"
            RctdataFn.GetTJobwinward(Val(txtVouNo.Text), Trim(txtBranch.Text), RctData, Dt)

            If Not RctData.TrhExists Then
                Editing = False
            Else
                Editing = True
                If Len(Trim(m_BranchCode)) <> 0 Then
                    If Trim(m_BranchCode) <> Trim(RctData.Trhbc) Then
                        MessageBox.Show("This voucher does not belongs to Default Branch")
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
            End If
            Scatter()
        End If
    End Sub

    Private Sub JOBINWARD_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Turning off AutoValidate first means the Validating handlers, such as the blank-voucher
    ''' check, cannot cancel the close.
    ''' </summary>
    Private Sub SpRct_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub

    ''' <summary>
    ''' Escape asks before exiting, with No as the default. Row 0 is the header and Rows = 2 is a
    ''' single line, so Savedata runs only when at least two grid lines exist.
    ''' </summary>
    Private Sub SpRct_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Escape Then
            If MsgBox("Do You Want to Exit", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                If KtFlex1.Rows > 2 Then Savedata()
                Me.Close()
                Exit Sub
            End If
        ElseIf e.KeyCode = Keys.Enter Then
            ' Buttons and DataGridViews keep their own Enter handling, which DgvPack_KeyDown
            ' relies on. Every other control turns Enter into a Tab so focus moves to the next
            ' field.
            If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Then Exit Sub
            System.Windows.Forms.SendKeys.Send("{tab}")

        End If
    End Sub

    Private Sub SpRct_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        On Error Resume Next
        ' Replacing the key with a null char drops the semicolon before any focused control
        ' receives it.
        If e.KeyChar = ";" Then e.KeyChar = ControlChars.NullChar
    End Sub

    ''' <summary>
    ''' Sets the service URL, then settles the branch text before looking it up. The text starts as
    ''' the default branch and is hidden when branch accounting is off. It is disabled when the user
    ''' is tied to a branch, and is replaced and made read-only when m_BranchCode is set.
    ''' </summary>
    Private Sub SpRct_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DBService11 As New DBService.DBService
        On Error Resume Next
        Akdumfirst = True

        DBService11.Url = m_URL

        DbService1.Url = m_URL
        txtBranch.Text = m_DefaultBranch
        If m_Sysc.BranchAccounting = False Then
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
        ' Runs after every override above so the label and tags describe the final branch.
        ' LblBranch.Tag holds the branch account code and txtBranch.Tag the branch id, the same as
        ' txtBranch_Validating sets.
        BrdataFn.GetBrmas(Trim(txtBranch.Text), Brdata, DbService1)
        If Brdata.BrExists Then
            LblBranch.Text = Brdata.Brnm
            LblBranch.Tag = Brdata.BrAcCode
            txtBranch.Tag = Brdata.Brid
        End If
        syscFn.GET_SETTINGS(Sysc, DbService1)
        ClearFlex()
        ClearAll()
        UserdataFn.GetUser(Trim(m_LogedinUser), Userdata)
        ' The Update button is usable only when the logged-in user's Editrate is 1. Any other
        ' value disables it.
        If Userdata.Editrate = 1 Then
            BtnUpdate.Enabled = True
        Else
            BtnUpdate.Enabled = False
        End If

    End Sub

    Private Sub DtpBdt_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DtpBdt.Validating
        On Error Resume Next
        Dim D1 As String, D2 As String

        D1 = Format(m_Date, "yyyy-MM-dd").ToString
        D2 = Format(DtpBdt.Value, "yyyy-MM-dd").ToString

    End Sub


    Private Sub txtBranch_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranch.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.F3 Then
            ' F3 opens the branch search with no filter and writes the choice into txtBranch.
            m_SrchBranch(txtBranch, "")
        End If
    End Sub

    Private Sub txtBranch_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBranch.Validating
        On Error Resume Next
        ' An unknown branch keeps focus. A known one refreshes the name label and both tags the
        ' same way Load does.
        BrdataFn.GetBrmas(Trim(txtBranch.Text), Brdata, DbService1)
        If Not Brdata.BrExists Then
            e.Cancel = True
        Else
            LblBranch.Text = Brdata.Brnm
            LblBranch.Tag = Brdata.BrAcCode
            txtBranch.Tag = Brdata.Brid
        End If
    End Sub

    Private Sub txtSupCode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSupCode.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.F3 Then
            ' The search is limited to accounts with ac_typ '1', the same type that
            ' txtSupCode_Validating accepts.
            m_SrchAcmas(txtSupCode, "(ac_typ='1')")
        End If
    End Sub

    Private Sub txtSupCode_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSupCode.Validating
        On Error Resume Next
        ' Validation is skipped while ActiveControl is the bill number or bill date, so moving
        ' between these header fields is not blocked.
        If ActiveControl Is txtBillNo Or ActiveControl Is DtpBdt Then Exit Sub
        AcdataFn.GetAcmas(txtSupCode.Text, Acdata, DbService1)

        ' The account must exist and have Actyp "1". On success the name goes to the label, the
        ' account id to the Tag, and Adstno to LblTin.
        If Not Acdata.AcExists Then
            e.Cancel = True
        ElseIf Not Acdata.Actyp = "1" Then
            e.Cancel = True
        Else
            lblSuplier.Text = RnullS(Acdata.Acnm)
            txtSupCode.Tag = Acdata.Acid
            LblTin.Text = Acdata.Adstno
        End If


    End Sub


    Private Sub txtBillNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBillNo.GotFocus
        On Error Resume Next
        SelectAll(txtBillNo)
    End Sub

    Private Sub txtBillNo_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBillNo.Validating
        On Error Resume Next
        ' A blank bill number is allowed while ActiveControl is the voucher box or the exit
        ' button, so the user can go back or leave. ErrMsg.Clear removes every error the provider
        ' shows, not only this one.
        If ActiveControl Is txtVouNo Or ActiveControl Is btnexit Then Exit Sub
        If Len(Trim(txtBillNo.Text)) = 0 Then
            ErrMsg.SetError(txtBillNo, "Bill No. cannot be blank")
            e.Cancel = True
        Else
            ErrMsg.Clear()
        End If
    End Sub



    ''' <summary>
    ''' Zeroes the tax accumulators (Sgstamt, Cgstamt, Igstamt, Cess, Cess2) and leaves them at
    ''' zero, since nothing below adds to them. Then it rebuilds the line amounts and totals from
    ''' the grid.
    ''' </summary>
    Private Sub Calc_Total()
        Dim valam As Double
        Dim valoth As Double
        Dim i As Integer
        Dim tot As Double, q As Double, vtotq As Double
        tot = 0
        vtotq = 0
        q = 0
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
        Dim totQty As Double, totAmt As Double, totLess As Double

        tot = 0 : totQty = 0 : totAmt = 0 : totLess = 0
        ' Row 0 is skipped. Rows with a blank code in column 1 add nothing and get no serial, so
        ' if row 3 is blank the serials read 1, 2, 4.
        For i = 1 To KtFlex1.Rows - 1
            If Len(Trim(RnullS(KtFlex1.TextMatrix(i, 1)))) = 0 Then Continue For
            ' Amount is column 4 (rate) times column 3 (quantity). For example, 2.5 at 40 gives
            ' 100, written to column 5 with m_IDecpos decimals. This overwrites any column 5 value
            ' set elsewhere, including one copied from DgvPack.
            valam = rnull(KtFlex1.TextMatrix(i, 4)) * rnull(KtFlex1.TextMatrix(i, 3))
            KtFlex1.TextMatrix(i, 5) = Trim(TransformN(valam, 12, m_IDecpos, True, ""))

            totQty += rnull(KtFlex1.TextMatrix(i, 3))
            valoth = 0
            totAmt += valam

            KtFlex1.TextMatrix(i, 0) = i
        Next

        ' The amount total uses m_IDecpos decimals and the quantity total uses m_Iqtypos, matching
        ' how each column is shown.
        LblTot.Text = TransformN(totAmt, 12, m_IDecpos, True, "")
        LblQty.Text = TransformN(totQty, 12, m_Iqtypos, True, "")

        ' Clears the "10" marker that KtFlex1_KtValidate sets after a non-code cell edit.
        KtFlex1.Tag = ""
    End Sub




    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnsave.Click


        Try

            ' Only checks that the bill number and supplier are non-blank. Their master lookups
            ' are left to the Validating handlers.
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

            Savedata()
            ' A Trhvn of 0 after Savedata leaves everything on screen. Any other value resets the
            ' grid and header and returns to the voucher number for the next entry.
            If RctData.Trhvn <> 0 Then
                ClearAll()
                ClearFlex()

                txtVouNo.Focus()
            End If

        Catch ex As Exception
            MsgBox("btnsave " & Err.Description)
        End Try

    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpdate.Click
        Try
            Dim adoAc As New DataTable


            ' The confirmation comes first, with No as the default, so declining skips the field
            ' checks too.
            If MsgBox("Confirm Y/N", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then Exit Sub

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
            Savedata()
            If RctData.Trhvn <> 0 Then
                ' UpdateJOBINWARD runs on the just-saved RctData. LblGrn gets characters 27 to 51
                ' of its returned text, and Mid gives "" if that text is shorter than 27
                ' characters.
                LblGrn.Text = Mid(RctdataFn.UpdateJOBINWARD(RctData), 27, 25)
                ClearAll()
                ClearFlex()

                txtVouNo.Focus()
            End If
        Catch ex As Exception
            MsgBox("btnupdate " & Err.Description)
        End Try
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexit.Click
        Me.Close()
    End Sub

    Private Sub TxtPc_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPc.GotFocus


    End Sub

    Private Sub TxtPc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPc.KeyDown

    End Sub

    Private Sub TxtPc_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPc.KeyPress
        On Error Resume Next
        ' The apostrophe is dropped from product-code typing in TxtPc.
        If e.KeyChar = "'" Then e.KeyChar = ControlChars.NullChar
    End Sub



    Private Sub TxtPc_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPc.LostFocus
        On Error Resume Next
        ' Leaving TxtPc always ends with Codevalidate False.
        If Codevalidate Then Codevalidate = False
    End Sub

    ''' <summary>
    ''' Enter copies the chosen pack row's columns 0, 1 and 2 into grid columns 37, 5 and 10. The
    ''' rate in column 4 is read first and written back to both the cell and the editor text, so
    ''' picking a pack keeps the line's rate. Calc_Total then recomputes column 5 as rate times
    ''' quantity.
    ''' </summary>
    Private Sub DgvPack_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DgvPack.KeyDown
        On Error Resume Next
        Dim PRt As Double
        If e.KeyCode = Keys.Enter Then
            PRt = rnull(KtFlex1.TextMatrix(KtFlex1.Row, 4))
            KtFlex1.TextMatrix(KtFlex1.Row, 37) = rnull(DgvPack(0, DgvPack.CurrentRow.Index).Value)
            KtFlex1.TextMatrix(KtFlex1.Row, 5) = RnullS(DgvPack(1, DgvPack.CurrentRow.Index).Value)
            KtFlex1.TextMatrix(KtFlex1.Row, 10) = rnull(DgvPack(2, DgvPack.CurrentRow.Index).Value)

            KtFlex1.CtlText = PRt
            KtFlex1.TextMatrix(KtFlex1.Row, 4) = PRt
            DgvPack.Visible = False

            Calc_Total()
            KtFlex1.Focus()
        End If


    End Sub


    Private Sub CmbRtyp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next

    End Sub


    Private Sub PnlAcMas_Paint(sender As Object, e As PaintEventArgs) Handles PnlHeader.Paint

    End Sub

    ''' <summary>
    ''' The custom header drags the form. MouseDown stores the cursor's offset from the form corner,
    ''' MouseMove keeps that offset while drag is True, and MouseUp ends the drag.
    ''' </summary>
    Private Sub PnlAcMas_MouseDown(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub PnlAcMas_MouseMove(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseMove
        If drag Then
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
        End If
    End Sub

    Private Sub PnlAcMas_MouseUp(sender As Object, e As MouseEventArgs) Handles PnlHeader.MouseUp
        drag = False
    End Sub

    Private Sub BtnHeaderMin_Click(sender As Object, e As EventArgs) Handles BtnHeaderMin.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles BtnHeaderClose.Click
        ' Unlike Escape, this close path asks nothing and does not call Savedata.
        Me.Dispose()
    End Sub

    Private Sub BtnHeaderMax_Click(sender As Object, e As EventArgs) Handles BtnHeaderMax.Click
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub KtFlex1_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxProject1.__KtFlex_KeyDownEvent) Handles KtFlex1.KeyDownEvent

        Dim cr As Double
        ' Left arrow marks txtBillNo.Tag with "Y" before any other key handling.
        If e.keyCode = Keys.Left Then txtBillNo.Tag = ("Y")

        ' The row to delete is captured before any rows are added, so RemoveItem always removes
        ' the row that was current when Delete was pressed.
        cr = KtFlex1.Row
        Select Case e.keyCode
            Case Keys.Delete 'DELETE
                If MsgBox("Delete Row", MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Information) = MsgBoxResult.Ok Then
                    ' With a single line (Rows = 2), a blank row is added first so removing leaves
                    ' header plus one line. For example, Rows 2 becomes 3, row 1 is removed, Rows
                    ' is back to 2, and the cursor lands on row 1, column 1.
                    If KtFlex1.Rows = 2 Then
                        KtFlex1.Rows = KtFlex1.Rows + 1
                        KtFlex1.Row = KtFlex1.Rows - 1
                    End If
                    KtFlex1.RemoveItem(cr)
                    If KtFlex1.Rows = 2 Then
                        KtFlex1.Col = 2
                        KtFlex1.Col = 1
                        KtFlex1.Row = 1
                    ElseIf KtFlex1.Rows > KtFlex1.Row + 1 Then
                        KtFlex1.Row = KtFlex1.Row + 1
                    End If
                    If KtFlex1.Row = 0 Then KtFlex1.Row = 1
                    Calc_Total()
                    Exit Sub
                End If
            Case Keys.F3
                ' F3 only works in the code column. LblError carries the typed text into the
                ' product search, which is limited to ISNULL(PM_INV,0)=3. If something is chosen,
                ' it goes into the cell and editor and is validated at once.
                If KtFlex1.Col = 1 Then
                    LblError.Text = KtFlex1.CtlText
                    m_srchpromas(LblError, "ISNULL(PM_INV,0)=3")
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.TextMatrix(KtFlex1.Row, KtFlex1.Col) = LblError.Text
                    If Len(Trim(LblError.Text)) <> 0 Then
                        System.Windows.Forms.SendKeys.Send("{enter}")
                        KtFlex1_KtValidate(Me, Nothing)
                    End If
                    LblError.Text = ""
                End If
        End Select
    End Sub


    ''' <summary>
    ''' Reads the total stock of the TxtPc product and splits it over the three pack sizes CPM_UN,
    ''' CPM_Q1 and CPM_Q2. The largest size is divided first, each smaller size takes what the
    ''' larger ones leave, and every step goes through ConInt. The Opt and Id arguments are not
    ''' read.
    ''' </summary>
    Private Sub Showstock(ByVal Opt As Object, ByVal Id As Object)


        StockDataFn.GetTotStoQtyoneproduct(Trim(TxtPc.Text), "", StockData)
        Dim UNTQTY As Double, storstr As String
        Dim q1Qty As Double, q2Qty As Double, tstqty As Double

        UNTQTY = 0 : q1Qty = 0 : q2Qty = 0
        tstqty = StockData.Cst_Tstqty

        ' Exactly one of these three blocks runs, the one whose size is strictly largest. If two
        ' sizes tie for largest, none runs, all counts stay 0, and the text becomes "NIL" below.
        If ProData.CPM_UN > ProData.CPM_Q1 And ProData.CPM_UN > ProData.CPM_Q2 Then
            UNTQTY = ConInt(tstqty / ProData.CPM_UN)
            ' Of the two smaller sizes, the larger one divides the remainder first. A zero size is
            ' never used as a divisor here.
            If ProData.CPM_Q1 > ProData.CPM_Q2 Then
                q1Qty = UNTQTY * ProData.CPM_UN
                q1Qty = tstqty - q1Qty
                q1Qty = ConInt(q1Qty / ProData.CPM_Q1)
                If ProData.CPM_Q2 <> 0 Then
                    q2Qty = UNTQTY * ProData.CPM_UN
                    q2Qty += q1Qty * ProData.CPM_Q1
                    q2Qty = tstqty - q2Qty
                    q2Qty = ConInt(q2Qty / ProData.CPM_Q2)
                End If
            Else
                If ProData.CPM_Q2 <> 0 Then
                    q2Qty = UNTQTY * ProData.CPM_UN
                    q2Qty = tstqty - q2Qty
                    q2Qty = ConInt(q2Qty / ProData.CPM_Q2)
                End If
                If ProData.CPM_Q1 <> 0 Then
                    q1Qty = UNTQTY * ProData.CPM_UN
                    q1Qty += q2Qty * ProData.CPM_Q2
                    q1Qty = tstqty - q1Qty
                    q1Qty = ConInt(q1Qty / ProData.CPM_Q1)
                End If
            End If

        End If
        If ProData.CPM_Q1 > ProData.CPM_UN And ProData.CPM_Q1 > ProData.CPM_Q2 Then
            q1Qty = ConInt(tstqty / ProData.CPM_Q1)
            If ProData.CPM_UN > ProData.CPM_Q2 Then
                UNTQTY = q1Qty * ProData.CPM_Q1
                UNTQTY = tstqty - UNTQTY
                UNTQTY = ConInt(UNTQTY / ProData.CPM_UN)
                If ProData.CPM_Q2 <> 0 Then
                    q2Qty = UNTQTY * ProData.CPM_UN
                    q2Qty += q1Qty * ProData.CPM_Q1
                    q2Qty = tstqty - q2Qty
                    q2Qty = ConInt(q2Qty / ProData.CPM_Q2)
                End If
            Else
                If ProData.CPM_Q2 <> 0 Then
                    q2Qty = q1Qty * ProData.CPM_Q1
                    q2Qty = tstqty - q2Qty
                    q2Qty = ConInt(q2Qty / ProData.CPM_Q2)
                End If
                If ProData.CPM_UN <> 0 Then
                    UNTQTY = q2Qty * ProData.CPM_Q2
                    UNTQTY += q1Qty * ProData.CPM_Q1
                    UNTQTY = tstqty - UNTQTY
                    UNTQTY = ConInt(UNTQTY / ProData.CPM_UN)
                End If
            End If
        End If
        ' For example, with Q2 = 12, UN = 6, Q1 = 1 and 36 in stock, q2Qty is 3. The remainder is
        ' 0, so UNTQTY and q1Qty are 0 and only the Q2 part is shown.
        If ProData.CPM_Q2 > ProData.CPM_UN And ProData.CPM_Q2 > ProData.CPM_Q1 Then
            q2Qty = ConInt(tstqty / ProData.CPM_Q2)
            If ProData.CPM_UN > ProData.CPM_Q1 Then
                UNTQTY = q2Qty * ProData.CPM_Q2
                UNTQTY = tstqty - UNTQTY
                UNTQTY = ConInt(UNTQTY / ProData.CPM_UN)
                If ProData.CPM_Q1 <> 0 Then
                    q1Qty = UNTQTY * ProData.CPM_UN
                    q1Qty += q2Qty * ProData.CPM_Q2
                    q1Qty = tstqty - q1Qty
                    q1Qty = ConInt(q1Qty / ProData.CPM_Q1)
                End If
            Else
                If ProData.CPM_Q1 <> 0 Then
                    q1Qty = q2Qty * ProData.CPM_Q2
                    q1Qty = tstqty - q1Qty
                    q1Qty = ConInt(q1Qty / ProData.CPM_Q1)
                End If
                If ProData.CPM_UN <> 0 Then
                    UNTQTY = q2Qty * ProData.CPM_Q2
                    UNTQTY += q1Qty * ProData.CPM_Q1
                    UNTQTY = tstqty - UNTQTY
                    UNTQTY = ConInt(UNTQTY / ProData.CPM_UN)
                End If
            End If
        End If
        storstr = ""

        If tstqty <> 0 Then

            ' Each nonzero count is shown as count, pack name and size in brackets, joined by " -
            ' ". Trim removes the leading space Str puts before positive numbers.
            If UNTQTY <> 0 Then storstr = Trim(Str(UNTQTY)) & " " & ProData.CPM_UNP & "(" & Trim(Str(ProData.CPM_UN)) & ") - "
            If q1Qty <> 0 Then storstr = storstr & " " & Trim(Str(q1Qty)) & " " & ProData.CPM_P1 & "(" & Trim(Str(ProData.CPM_Q1)) & ") - "
            If q2Qty <> 0 Then storstr = storstr & " " & Trim(Str(q2Qty)) & " " & ProData.CPM_P2 & "(" & Trim(Str(ProData.CPM_Q2)) & ")  "
        Else
            storstr = "NIL"
        End If
        ' This catches nonzero stock that produced no nonzero count, for example after a size tie,
        ' so column 38 never ends up blank.
        If Len(Trim(storstr)) = 0 Then storstr = "NIL"
        KtFlex1.TextMatrix(KtFlex1.Row, 38) = storstr

    End Sub
    ''' <summary>
    ''' In the code column, "." jumps to the save button to end line entry. Any other text is
    ''' resolved through GetBarcode with Stid and the branch, and the result goes into TxtPc before
    ''' the product master lookup.
    ''' </summary>
    Private Sub KtFlex1_KtValidate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KtFlex1.KtValidate
        Dim adoBoid As New DataTable
        If KtFlex1.Col = 1 Then

            If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) = "." Then
                btnsave.Focus()
                Exit Sub
            End If


            TxtPc.Text = ProDataFn.GetBarcode(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))), Stid, Trim(txtBranch.Text), "")


            ProDataFn.GetProMas(TxtPc.Text, ProData)
            ' An unknown code that is non-blank opens the product search seeded with the typed
            ' text, and a choice sends Enter. Valid = False keeps the cell open either way.
            If Not ProData.CPM_EXIST Then
                If Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) <> 0 Then
                    LblError.Text = Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))
                    m_srchpromas(LblError, "")
                    KtFlex1.CtlText = LblError.Text
                    KtFlex1.TextMatrix(KtFlex1.Row, 1) = LblError.Text
                    KtFlex1.Refresh()
                    If Len(Trim(LblError.Text)) <> 0 Then System.Windows.Forms.SendKeys.Send("{enter}")
                    LblError.Text = ""
                End If

                KtFlex1.Valid = False
            Else
                ' Only products with CPm_Inv 3 are accepted, the same rule as the F3 search
                ' filter.
                If ProData.CPm_Inv <> 3 Then
                    KtFlex1.Valid = False
                    Exit Sub
                End If

                KtFlex1.CtlText = TxtPc.Text
                KtFlex1.TextMatrix(KtFlex1.Row, 1) = TxtPc.Text
                KtFlex1.Refresh()
                KtFlex1.TextMatrix(KtFlex1.Row, 2) = ProData.CPM_NM

                ' Column 7 holds the last resolved code for the row. Rate and id are reloaded only
                ' when the code changes, so validating the same code again keeps a hand-edited
                ' rate. The rate uses a fixed 2 decimals rather than m_IDecpos.
                If Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1))) <> Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 7))) Then
                    KtFlex1.TextMatrix(KtFlex1.Row, 4) = TransformN(rnull(ProData.CPM_PRT), 12, 2, True, "")
                    KtFlex1.TextMatrix(KtFlex1.Row, 6) = ProData.CPM_ID
                End If

                KtFlex1.TextMatrix(KtFlex1.Row, 7) = Trim(RnullS(TxtPc.Text))
                ' A resolved code returns here, so the Tag marker and totals below apply only to
                ' other columns.
                Exit Sub
            End If

        End If

        KtFlex1.Tag = "10"

        ' Only quantity (3) and rate (4) feed Calc_Total, so edits elsewhere leave Tag as "10".
        If KtFlex1.Col = 3 Or KtFlex1.Col = 4 Then
            Calc_Total()
        End If

    End Sub

    Private Sub KtFlex1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles KtFlex1.LostFocus
        On Error Resume Next

    End Sub

    Private Sub KtFlex1_RowColChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KtFlex1.RowColChange
        ' Writes the serial into column 0 on each move. If the row has no code yet, the cursor is
        ' pulled back to column 1, so quantity and rate cannot be typed before a product is
        ' chosen.
        KtFlex1.TextMatrix(KtFlex1.Row, 0) = KtFlex1.Row
        If KtFlex1.Col >= 1 And Len(Trim(RnullS(KtFlex1.TextMatrix(KtFlex1.Row, 1)))) = 0 Then KtFlex1.Col = 1

    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub txtBillNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBillNo.TextChanged

    End Sub


    Private Sub KtFlex1_KeyUpEvent(ByVal sender As System.Object, ByVal e As AxProject1.__KtFlex_KeyUpEvent) Handles KtFlex1.KeyUpEvent

    End Sub
End Class
End Namespace
