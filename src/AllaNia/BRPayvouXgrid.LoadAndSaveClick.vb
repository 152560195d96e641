' Loads, validates and saves a voucher form: it handles the form's load, keyboard and closing
' events, checks the branch and cash/bank account fields, and saves the voucher. Load points
' DbService1 at m_URL, fills the default branch and cash code, sets up the branch controls from
' the branch-accounting setting, then runs the branch check directly and clears both grids. The
' Validating handlers look up records through DbService1, fill the name labels and store the
' record id in each textbox's Tag. On blank or unknown input they cancel, which keeps focus in the
' field, unless the user is heading to an exit button. Save recomputes the total, checks the
' fields and grid rows, then calls SaveData and clears the form if the save succeeds.
Namespace allaNia
Partial Public Class BRPayvouXgrid
    Inherits System.Windows.Forms.Form

    Private Sub BRReceiptvoucher_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub
    ''' <summary>
    ''' Turning off AutoValidate first stops the Validating handlers below from cancelling focus
    ''' changes while the form closes, and setting e.Cancel to False lets the close go ahead.
    ''' </summary>
    Private Sub ReceiptVoucher_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            Me.AutoValidate = AutoValidate.Disable

            e.Cancel = False
        Catch

        End Try
    End Sub
    Private Sub ReceiptVoucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Enter works like Tab, except on buttons, grids, DevExpress mask boxes and the
            ' control named GridControl2, which keep their own Enter handling.
            If e.KeyCode = Keys.Enter Then
                If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Or TypeOf Me.ActiveControl Is DevExpress.XtraEditors.TextBoxMaskBox Or Me.ActiveControl?.Name = "GridControl2" Then
                    Exit Sub
                Else
                    SendKeys.Send("{tab}")
                End If
            End If
        Catch

        End Try
    End Sub
    Private Sub ReceiptVoucher_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If CStr(e.KeyChar) = ";" Then
            ' Replacing the key with NullChar drops the semicolon from typed text.
            e.KeyChar = ControlChars.NullChar
        End If
    End Sub
    Private Sub AccMas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FraCol.BringToFront()
            FraOut.BringToFront()
            CmdSave.Enabled = m_MPvRight

            ' The URL must be set before any lookup below, since GetBrmas and both Validating
            ' handlers go through DbService1.
            DbService1.Url = m_URL

            TxtBc.Text = m_DefaultBranch
            LblBc.Text = ""

            TxtCode.Text = m_Sysc.CashCode
            LblCabank.Text = ""

            If m_Sysc.BranchAccounting Then
                LblBc.Visible = True
                TxtBc.Visible = True
                LblBr.Visible = True

                ' A non-blank m_BranchCode locks the branch to that code and shows its name, and a
                ' non-blank m_UserBranch disables the box altogether.
                If Len(Trim(m_BranchCode)) <> 0 Then
                    TxtBc.ReadOnly = True
                    TxtBc.Text = m_BranchCode
                    BrdataFn.GetBrmas(TxtBc.Text, Brdata, DbService1)
                    LblBc.Text = Brdata.Brnm
                    'No tab stop in branch code textbox if branch code is comapany's brnach code
                    TxtBc.TabStop = False
                End If
                If Len(Trim(m_UserBranch)) <> 0 Then TxtBc.Enabled = False
            Else
                TxtBc.Text = m_DefaultBranch
            End If
            ' The handler is called directly with Nothing as its arguments, so that LblBc and
            ' TxtBc.Tag get filled for the starting branch; its Catch checks e before it touches
            ' it.
            TxtBc_Validating(Me, Nothing)

            ClearColgrid()
            ClearFlex()
        Catch
        End Try
    End Sub
    Private Sub Get_Rpt(ByRef Ctl As ComboBox, ByVal Fl As String)
        Dim files() As String
        Dim l, x As Integer
        ' Directory.GetFiles lists the matching files in the Reports folder. Mid then removes the
        ' folder prefix, so a file at the startup path plus "\Reports\Pay.rpt" is added as
        ' "Pay.rpt". Nothing here catches the exception raised when the folder is missing.
        files = IO.Directory.GetFiles(Application.StartupPath + "\Reports", Fl)
        Ctl.Items.Clear()
        For Each f In files
            If IO.File.Exists(f) Then
                l = Len(f)
                x = Len(Application.StartupPath + "\Reports\")
                Ctl.Items.Add(Mid(f, x + 1, l - x))
            End If
        Next
    End Sub
    Private Sub TxtCode_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCode.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                ' The F3 search uses the same CA/BA filter that TxtCode_Validating applies.
                m_SrchAcmas(TxtCode, "(ac_untyp='CA' or ac_untyp='BA')")
            End If
        Catch
        End Try
    End Sub
    Private Sub TxtCode_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        Try
            ' Moving to an exit or close button skips the checks, so the user can leave with a
            ' blank or bad code.
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(TxtCode.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            AcdataFn.GetAcmas(Trim(TxtCode.Text), Acdata, DbService1)
            If Not Acdata.AcExists Then
                e.Cancel = True
                Exit Sub
            End If
            If Acdata.AcUntyp <> "CA" And Acdata.AcUntyp <> "BA" Then
                e.Cancel = True
                Exit Sub
            End If
            LblCabank.Text = Acdata.Acnm
            TxtCode.Tag = Acdata.Acid
            If ChkBalanc.Checked Then
                ' The balance is fetched for the trimmed code, up to the voucher date in
                ' yyyy-MM-dd form, for the current branch.
                Clb = DbService1.fDGetbalance(m_Constring, Trim(TxtCode.Text), Format(dtpdt.Value, "yyyy-MM-dd"), TxtBc.Text, "<db-user>", "<db-password>")
                ' The sign becomes a suffix: a balance of -1500 shows the magnitude 1500 followed
                ' by " Cr", while zero or a positive balance gets " Dr".
                LblCashbal.Text = Trim(TransformN(Math.Abs(Clb), 13, m_IDecpos, True, "")) + IIf(Clb < 0, " Cr", " Dr")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            If e IsNot Nothing Then e.Cancel = True
        End Try
    End Sub
    Private Sub TxtBc_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(TxtBc, "")
            End If
        Catch
        End Try
    End Sub
    Private Sub TxtBc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtBc.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(TxtBc.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            BrdataFn.GetBrmas(Trim(TxtBc.Text), Brdata, DbService1)
            If Not Brdata.BrExists Then
                e.Cancel = True
                Exit Sub
            End If
            LblBc.Text = Brdata.Brnm
            TxtBc.Tag = Brdata.Brid
        Catch
            If e IsNot Nothing Then e.Cancel = True
        End Try
    End Sub
    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Try
            ' Calc_Total runs first, so LblTotal is current for the empty-voucher check.
            Calc_Total()
            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Sub
            End If
            ' When the voucher is not being edited, the total is zero and the first row has no
            ' account code, there is nothing to save, and focus goes back to the voucher number
            ' without a message.
            If Not Editing And Val(LblTotal.Text) = 0.0 And Len(Trim(RnullS(GridView2.GetRowCellValue(0, "AcCode")))) = 0 Then
                Txtvou.Focus()
                Exit Sub
            End If
            If m_Backdays <> 0 Then
                ' The dates are compared as yyyyMMdd strings, which sort in date order. With
                ' m_Backdays 3 and m_Date on the 10th, the range is the 8th through the 10th
                ' inclusive. An m_Backdays of 0 skips this check.
                If Format(dtpdt.Value, "yyyyMMdd") < Format((DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date)), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format((m_Date), "yyyyMMdd") Then
                    MsgBox("Date out of range")
                    Exit Sub
                End If
            End If
            If Len(Trim(TxtCode.Text)) = 0 Then
                MessageBox.Show("Code Blank ! Cannot Save")
                Exit Sub
            End If
            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Sub
            End If
            ' Each row with an account code must carry a branch code; rows with a blank code are
            ' skipped.
            For i As Integer = 0 To GridView2.DataRowCount - 1
                If Trim(RnullS(GridView2.GetRowCellValue(i, "AcCode"))) <> "" Then
                    If Len(Trim(RnullS(GridView2.GetRowCellValue(i, "Branch")))) = 0 Then
                        MsgBox("No Branch Code Entered for Serial No. " & RnullS(GridView2.GetRowCellValue(i, "Sn")))
                        Exit Sub
                    End If
                End If
            Next
            ' Save is disabled before SaveData runs, so a second click cannot save the same
            ' voucher twice. It is re-enabled here only when the save fails.
            CmdSave.Enabled = False
            ' On failure the button goes back to the m_MPvRight setting used at load.
            If Not SaveData() Then CmdSave.Enabled = m_MPvRight : Exit Sub
            ClearAll()
            Txtvou.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' An exception also restores the button, so the user can try the save again.
            CmdSave.Enabled = m_MPvRight
        End Try
    End Sub
End Class
End Namespace
