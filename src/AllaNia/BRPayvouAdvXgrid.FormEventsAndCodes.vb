' Code-behind for a voucher entry form. Load sets up the header fields, and the Validating
' handlers check the branch and cash/bank codes through DbService1, filling the shared Brdata and
' Acdata records and the labels. F3 opens lookups. Save checks the header and every grid row
' before calling SaveData. Load must set DbService1.Url before any lookup runs. Each Validating
' handler cancels the focus change on a blank or unknown code unless focus is moving to an exit
' button.
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports System.IO

Namespace allaNia
Partial Public Class BRPayvouAdvXgrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Whenever the form gets focus, it is restored to normal size, so a minimized or maximized
    ''' window comes back at its designed size.
    ''' </summary>
    Private Sub BRReceiptvoucher_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        WindowState = FormWindowState.Normal
    End Sub
    ''' <summary>
    ''' Auto-validation is turned off before closing, so a Validating handler that cancels on a
    ''' blank or bad code cannot block the close.
    ''' </summary>
    Private Sub ReceiptVoucher_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            AutoValidate = Windows.Forms.AutoValidate.Disable
            e.Cancel = False
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Enter works like Tab, except on buttons, grids, DevExpress mask boxes and the control named
    ''' GridControl2, where Enter keeps its own meaning.
    ''' </summary>
    Private Sub ReceiptVoucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If TypeOf ActiveControl Is Button Or TypeOf ActiveControl Is DataGridView Or TypeOf ActiveControl Is DevExpress.XtraEditors.TextBoxMaskBox Or ActiveControl?.Name = "GridControl2" Then Exit Sub
                SendKeys.Send("{tab}")
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' A typed semicolon is replaced with a null character, which drops the keystroke.
    ''' </summary>
    Private Sub ReceiptVoucher_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ";" Then e.KeyChar = ControlChars.NullChar
    End Sub
    Private Sub AccMas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FraCol.BringToFront()
            FraOut.BringToFront()
            CmdSave.Enabled = m_MPvRightZENNOMEX
            DbService1.Url = m_URL
            TxtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            TxtCode.Text = m_Sysc.CashCode
            LblCabank.Text = ""
            If m_Sysc.BranchAccounting Then
                LblBc.Visible = True
                TxtBc.Visible = True
                LblBr.Visible = True
                ' Len(Trim(...)) is used as a Boolean here: any non-blank m_BranchCode locks the
                ' branch box to that branch.
                If Len(Trim(m_BranchCode)) Then
                    TxtBc.ReadOnly = True
                    TxtBc.Text = m_BranchCode
                    BrdataFn.GetBrmas(TxtBc.Text, Brdata, DbService1)
                    LblBc.Text = Brdata.Brnm
                    TxtBc.TabStop = False
                End If
                If Len(Trim(m_UserBranch)) Then TxtBc.Enabled = False
            Else
                TxtBc.Text = m_DefaultBranch
            End If
            ' This is called with Nothing so the branch label and tag get filled. If the code is
            ' blank or unknown, setting e.Cancel throws, the Catch block handles it, and the guard
            ' there ignores the missing e.
            TxtBc_Validating(Me, Nothing)

            ClearColgrid()
            ClearFlex()
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Lists the file names under the Reports folder that match pattern Fl, with the folder path
    ''' removed. For example, with StartupPath "C:\App" the prefix is 15 characters, so
    ''' "C:\App\Reports\Pay.rpt" (22 characters) gives "Pay.rpt".
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As ComboBox, ByVal Fl As String)
        Dim F As String
        Dim Rptnm As String
        Dim Filarr As String()

        Filarr = Directory.GetFiles(Application.StartupPath & "\Reports", Fl)
        Ctl.Items.Clear()
        For Each F In Filarr
            If File.Exists(F) Then
                Dim FileLen As Integer = Len(F)
                Dim PrefixLen As Integer = Len(Application.StartupPath & "\Reports\")
                Rptnm = Mid(F, PrefixLen + 1, FileLen - PrefixLen)
                Ctl.Items.Add(Rptnm)
            End If
        Next

    End Sub
    Private Sub TxtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCode.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchAcmas(TxtCode, "(ac_untyp='CA' or ac_untyp='BA')")
            End If
        Catch
        End Try
    End Sub
    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        Try
            ' Validation is skipped when focus is going to an exit button, so the user can still
            ' leave the form.
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(TxtCode.Text)) = 0 Then e.Cancel = True : Exit Sub
            AcdataFn.GetAcmas(Trim(TxtCode.Text), Acdata, DbService1)
            If Not Acdata.AcExists Then
                e.Cancel = True : Exit Sub
            End If
            ' Only unit types CA and BA are accepted, the same filter the F3 search uses.
            If Acdata.AcUntyp <> "CA" And Acdata.AcUntyp <> "BA" Then
                e.Cancel = True : Exit Sub
            End If
            LblCabank.Text = Acdata.Acnm
            TxtCode.Tag = Acdata.Acid
            ' The balance is fetched for this account, the voucher date and the branch only when
            ' ChkBalanc is ticked. It is shown unsigned, with " Cr" added for a negative balance
            ' and " Dr" otherwise, so -250 shows the formatted 250 followed by " Cr".
            If ChkBalanc.Checked Then
                Clb = DbService1.fDGetbalance(m_Constring, Trim(TxtCode.Text), Format(dtpdt.Value, "yyyy-MM-dd"), TxtBc.Text, "Galnerel_Kluster", "YOUR_DB_PASSWORD")
                LblCashbal.Text = Trim(TransformN(Math.Abs(Clb), 13, m_IDecpos, True, "")) + IIf(Clb < 0, " Cr", " Dr")
            End If
        Catch
            If e IsNot Nothing Then e.Cancel = True
        End Try
    End Sub
    Private Sub TxtBc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(TxtBc, "")
            End If
        Catch
        End Try
    End Sub
    Private Sub TxtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtBc.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(TxtBc.Text)) = 0 Then e.Cancel = True : Exit Sub
            BrdataFn.GetBrmas(Trim(TxtBc.Text), Brdata, DbService1)
            If Not Brdata.BrExists Then
                e.Cancel = True : Exit Sub
            End If
            LblBc.Text = Brdata.Brnm
            TxtBc.Tag = Brdata.Brid
        Catch
            If e IsNot Nothing Then e.Cancel = True
        End Try
    End Sub
    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Try
            ' Totals are recalculated first so that LblTotal matches the grid before the
            ' empty-voucher check.
            Calc_Total()
            If Len(Trim(TxtBc.Text)) = 0 Then MessageBox.Show("Branch  Blank ! Cannot Save") : Exit Sub
            ' A new voucher with a zero total and no account in the first row counts as nothing to
            ' save, so focus just returns to Txtvou.
            If Editing = False And Val(LblTotal.Text) = 0 And Len(Trim(RnullS(GridView2.GetRowCellValue(0, "AcCode")))) = 0 Then Txtvou.Focus() : Exit Sub

            ' A nonzero m_Backdays limits the date to a window ending at m_Date. For example, with
            ' 3 days and m_Date on the 10th, the 8th through the 10th are allowed. Comparing
            ' yyyyMMdd strings gives date order.
            If m_Backdays Then
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then MsgBox("Date out of range") : Exit Sub
            End If

            If Len(Trim(TxtCode.Text)) = 0 Then MessageBox.Show("Code Blank ! Cannot Save") : Exit Sub
            If Len(Trim(TxtBc.Text)) = 0 Then MessageBox.Show("Branch  Blank ! Cannot Save") : Exit Sub
            ' Every row needs an account code and a branch, and the first row that fails stops the
            ' save.
            For j As Integer = 0 To GridView2.DataRowCount - 1
                If Trim(RnullS(GridView2.GetRowCellValue(j, "AcCode"))) <> "" Then
                    If Len(Trim(RnullS(GridView2.GetRowCellValue(j, "Branch")))) = 0 Then MsgBox("No Branch Code Entered for Serial No. " & RnullS(GridView2.GetRowCellValue(j, "Sn"))) : Exit Sub
                Else
                    MsgBox("Blank account code exist") : Exit Sub
                End If
            Next
            ' Save stays disabled while SaveData runs, and it is set back to m_MPvRightZENNOMEX if
            ' the save fails or throws.
            CmdSave.Enabled = False

            If Not SaveData() Then CmdSave.Enabled = m_MPvRightZENNOMEX : Exit Sub
            ClearAll()
            Txtvou.Focus()
        Catch ex As Exception
            MsgBox(ex.Message)
            CmdSave.Enabled = m_MPvRightZENNOMEX
        End Try
    End Sub
End Class
End Namespace
