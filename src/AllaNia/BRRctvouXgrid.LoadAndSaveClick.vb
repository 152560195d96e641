' Runs the receipt voucher form's setup and header fields: it loads defaults, validates the branch
' and the cash/bank account codes through the database service, handles keyboard navigation, and
' checks entries before SaveData is called. Load sets the service URL and branch, then calls the
' branch validation directly so that Brdata and the branch label are filled. Validated IDs are
' stored in the text boxes' Tag properties. Saving checks the header, the date window and each
' grid row, and clears the form only when SaveData succeeds.
Imports System
Imports System.Data.OleDb
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports System.IO

Namespace allaNia
Partial Public Class BRRctvouXgrid
    Inherits System.Windows.Forms.Form

    Private Sub BRReceiptvoucher_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub ReceiptVoucher_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Turning off validation lets the form close even while a field holds a value that
            ' would otherwise cancel focus changes.
            Me.AutoValidate = AutoValidate.Disable
            e.Cancel = False
        Catch
        End Try
    End Sub
    Private Sub ReceiptVoucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Enter acts like Tab, except on buttons, grids, the DevExpress mask box and
            ' GridControl2, which keep their own Enter handling.
            If e.KeyCode = Keys.Enter Then
                If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Or TypeOf Me.ActiveControl Is DevExpress.XtraEditors.TextBoxMaskBox Or Me.ActiveControl?.Name = "GridControl2" Then
                Else
                    SendKeys.Send("{tab}")
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ReceiptVoucher_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' A typed semicolon is swallowed by replacing it with a null character.
        If e.KeyChar = ";" Then e.KeyChar = ControlChars.NullChar
    End Sub

    Private Sub AccMas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FraCol.BringToFront()
            FraOut.BringToFront()
            ' The rights flag controls Save here and restores it after a failed save.
            CmdSave.Enabled = m_MRvRight
            DbService1.Url = m_URL
            TxtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            TxtCode.Text = m_Sysc.CashCode
            LblCabank.Text = ""
            If m_Sysc.BranchAccounting Then
                LblBc.Visible = True
                TxtBc.Visible = True
                LblBr.Visible = True
                ' Len of the trimmed text converts to Boolean, so any non-empty branch code counts
                ' as true. A fixed branch locks the field and loads its name at once.
                If Len(Trim(m_BranchCode)) Then
                    TxtBc.ReadOnly = True
                    TxtBc.Text = m_BranchCode
                    Try
                        BrdataFn.GetBrmas(TxtBc.Text, Brdata, DbService1)
                        LblBc.Text = Brdata.Brnm
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                    TxtBc.TabStop = False
                End If
                If Len(Trim(m_UserBranch)) Then
                    TxtBc.Enabled = False
                End If
            Else
                TxtBc.Text = m_DefaultBranch
            End If
            ' This call passes Nothing as the event args. On success it fills LblBc and TxtBc.Tag.
            ' A blank or unknown branch raises an exception that the Catch absorbs, because e is
            ' Nothing.
            TxtBc_Validating(Me, Nothing)
            ClearColgrid()
            ClearFlex()

        Catch
        End Try
    End Sub
    Private Sub Get_Rpt(ByRef Ctl As System.Windows.Forms.ComboBox, ByVal Fl As String)
        Dim intLength, intlen2 As Integer
        Dim Filename() As String = Directory.GetFiles(Application.StartupPath + "\Reports", Fl)
        Dim fname As String
        Ctl.Items.Clear()
        For Each fname In Filename
            If System.IO.File.Exists(fname) Then
                intLength = Len(fname)
                intlen2 = Len(Application.StartupPath + "\Reports\")
                ' Strips the folder prefix and keeps the file name. For example,
                ' "C:\App\Reports\rv.rpt" with a 15-character prefix keeps "rv.rpt".
                Ctl.Items.Add(Mid(fname, intlen2 + 1, intLength - intlen2))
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
            ' Moving to the exit or close buttons skips validation, so the form can still be
            ' dismissed.
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(TxtCode.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            AcdataFn.GetAcmas(Trim(TxtCode.Text), Acdata, DbService1)
            If Acdata.AcExists = False Then
                e.Cancel = True
                Exit Sub
            End If
            ' Only accounts whose unit type is CA or BA are accepted. Any other existing account
            ' keeps focus in the field.
            If Acdata.AcUntyp <> "CA" And Acdata.AcUntyp <> "BA" Then
                e.Cancel = True
                Exit Sub
            End If
            LblCabank.Text = Acdata.Acnm
            TxtCode.Tag = Acdata.Acid
            If ChkBalanc.Checked = True Then
                Clb = DbService1.fDGetbalance(m_Constring, Trim(TxtCode.Text), Format(dtpdt.Value, "yyyy-MM-dd"), TxtBc.Text, "Demo_Owner", "<password>")
                ' The absolute balance is labelled Cr when negative and Dr otherwise, so -500
                ' shows as 500 Cr.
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
            If Len(Trim(TxtBc.Text)) = 0 Then
                e.Cancel = True
                Exit Sub
            End If
            BrdataFn.GetBrmas(Trim(TxtBc.Text), Brdata, DbService1)
            If Brdata.BrExists = False Then
                e.Cancel = True
                Exit Sub
            End If
            LblBc.Text = Brdata.Brnm
            TxtBc.Tag = Brdata.Brid
        Catch
            If e IsNot Nothing Then e.Cancel = True
        End Try
    End Sub
    Private Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Try
            ' Totals are recalculated first so that LblTotal is current for the empty-voucher
            ' check.
            Calc_Total()
            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Sub
            End If
            ' A new voucher with a zero total and no account in its first row counts as nothing to
            ' save. Focus goes back to the voucher number without a message.
            If Editing = False And Val(LblTotal.Text) = 0 And Len(Trim(RnullS(GridView2.GetRowCellValue(0, "AcCode")))) = 0 Then
                Txtvou.Focus()
                Exit Sub
            End If
            If m_Backdays <> 0 Then
                ' Dates are compared as yyyyMMdd strings, whose text order matches date order.
                ' With m_Backdays 3 and m_Date on the 10th, the 8th through the 10th are allowed.
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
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

            ' Each row with an account code needs a branch. The first row without one stops the
            ' save and reports its serial number.
            For i As Integer = 0 To GridView2.DataRowCount - 1

                If Trim(RnullS(GridView2.GetRowCellValue(i, "AcCode"))) <> "" Then
                    If Len(Trim(RnullS(GridView2.GetRowCellValue(i, "Branch")))) = 0 Then
                        MsgBox("No Branch Code Entered for Serial No. " & RnullS(GridView2.GetRowCellValue(i, "Sn")))
                        Exit Sub
                    End If
                End If
            Next
            ' The button stays disabled during the save to block double clicks. It is re-enabled
            ' from the rights flag if SaveData returns False or throws.
            CmdSave.Enabled = False
            If Not SaveData() Then CmdSave.Enabled = m_MRvRight : Exit Sub
            ClearAll()
            Txtvou.Focus()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            CmdSave.Enabled = m_MRvRight
        End Try
    End Sub

End Class
End Namespace
