' Handles the form events of a receipt voucher entry screen. Load fills and locks the branch and
' cash/bank code fields, then calls TxtBc_Validating with no event arguments to look up the branch
' name. The branch and code fields are checked against DbService1 lookups when focus leaves them.
' F3 opens a search on either field. Enter moves focus like Tab. Save checks the header and every
' grid row, then calls SaveData and ClearAll.
Imports System.IO
Imports System.Math
Namespace allaNia
Partial Public Class BRRctvouAdvXgrid
    Inherits System.Windows.Forms.Form


    Private Sub BRReceiptvoucher_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub
    Private Sub ReceiptVoucher_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Turning off AutoValidate lets the form close even when a field's Validating handler
            ' would cancel.
            Me.AutoValidate = Windows.Forms.AutoValidate.Disable
            e.Cancel = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ReceiptVoucher_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Buttons, grids, mask boxes and GridControl2 are skipped without sending Tab, so
                ' Enter keeps its normal effect there.
                If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Or TypeOf Me.ActiveControl Is DevExpress.XtraEditors.TextBoxMaskBox Or Me.ActiveControl?.Name = "GridControl2" Then
                    Exit Sub
                End If
                SendKeys.Send("{tab}")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ReceiptVoucher_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' A typed semicolon is replaced by an empty character, so it is not entered.
        If e.KeyChar = ";" Then e.KeyChar = ""
    End Sub

    Private Sub AccMas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Me.FraCol.BringToFront()
            Me.FraOut.BringToFront()
            Me.CmdSave.Enabled = m_MRvRightZENNOMEX

            DbService1.Url = m_URL

            TxtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            TxtCode.Text = m_Sysc.CashCode
            LblCabank.Text = ""
            If m_Sysc.BranchAccounting = True Then
                LblBc.Visible = True
                TxtBc.Visible = True
                Me.LblBr.Visible = True
                ' A non-blank m_BranchCode fixes the branch: the field becomes read-only, leaves
                ' the tab order and shows that branch's name.
                If Len(Trim(m_BranchCode)) <> 0 Then
                    TxtBc.ReadOnly = True
                    TxtBc.Text = m_BranchCode
                    BrdataFn.GetBrmas(TxtBc.Text, Brdata, DbService1)
                    Me.LblBc.Text = Brdata.Brnm
                    TxtBc.TabStop = False
                End If
                If Len(Trim(m_UserBranch)) <> 0 Then TxtBc.Enabled = False
            Else
                TxtBc.Text = m_DefaultBranch
            End If
            ' Passing Nothing means a blank or unknown branch makes e.Cancel throw. The Catch then
            ' skips its own assignment because of the null check.
            TxtBc_Validating(Me, Nothing)
            ClearColgrid()
            ClearFlex()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Get_Rpt(ByRef Ctl As ComboBox, Fl As String)
        ' Lists files matching the pattern Fl in the Reports folder under the startup path.
        Dim Mynesfile() As String = Directory.GetFiles(Application.StartupPath & "\Reports", Fl)
        Dim P As String
        Dim IndS As Integer, LenS As Integer
        Ctl.Items.Clear()
        For Each P In Mynesfile
            If File.Exists(P) = True Then
                LenS = Len(P)
                IndS = Len(Application.StartupPath & "\Reports\")
                ' Mid keeps the text after the folder prefix. With a 20-character prefix and a
                ' 30-character path, it takes 10 characters from position 21, which is just the
                ' file name.
                Ctl.Items.Add(Mid(P, IndS + 1, LenS - IndS))
            End If
        Next
    End Sub
    Private Sub TxtCode_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCode.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchAcmas(TxtCode, "(ac_untyp='CA' or ac_untyp='BA')")
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TxtCode_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        Try

            ' Moving to the exit or close button skips validation, so the form can close while the
            ' code is invalid.
            If ActiveControl Is Me.CmdExit Or ActiveControl Is Me.BtnHeaderClose Then Exit Sub

            If Len(Trim(TxtCode.Text)) = 0 Then
                e.Cancel = True : Exit Sub
            End If

            AcdataFn.GetAcmas(Trim(Me.TxtCode.Text), Acdata, DbService1)
            If Acdata.AcExists = False Then

                e.Cancel = True : Exit Sub
            End If


            ' Only account types CA and BA are accepted, the same filter the F3 search at 83 uses.
            If (Acdata.AcUntyp <> "CA" And Acdata.AcUntyp <> "BA") Then
                e.Cancel = True : Exit Sub
            End If
            LblCabank.Text = Acdata.Acnm
            TxtCode.Tag = Acdata.Acid
            ' The balance is fetched only when the checkbox is ticked. It is read for the selected
            ' date and branch.
            If ChkBalanc.Checked = True Then
                LblCashbal.Text = ""
                Clb = DbService1.fDGetbalance(m_Constring, Trim(TxtCode.Text), Format(dtpdt.Value, "yyyy-MM-dd"), Me.TxtBc.Text, "YOUR_DB_USER", "YOUR_DB_PASSWORD")
                ' The sign becomes a suffix. For example, -250 shows as 250 Cr, while zero or a
                ' positive value gets Dr.
                LblCashbal.Text = Trim(TransformN(Abs(Clb), 13, m_IDecpos, True, "")) & IIf(Clb < 0, " Cr", " Dr")
            End If
        Catch ex As Exception
            If e IsNot Nothing Then e.Cancel = True
        End Try


    End Sub
    Private Sub TxtBc_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchBranch(TxtBc, "")
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TxtBc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TxtBc.Validating
        Try

            If ActiveControl Is Me.CmdExit Or ActiveControl Is Me.BtnHeaderClose Then Exit Sub

            If Len(Trim(TxtBc.Text)) = 0 Then
                e.Cancel = True : Exit Sub
            End If

            BrdataFn.GetBrmas(Trim(TxtBc.Text), Brdata, DbService1)
            If Brdata.BrExists = False Then
                e.Cancel = True : Exit Sub
            End If
            LblBc.Text = Brdata.Brnm
            TxtBc.Tag = Brdata.Brid
        Catch ex As Exception
            If e IsNot Nothing Then e.Cancel = True
        End Try

    End Sub

    Private Sub CmdSave_Click(sender As Object, e As EventArgs) Handles CmdSave.Click
        Try
            Calc_Total()
            If Len(Trim(TxtBc.Text)) = 0 Then MessageBox.Show("Branch  Blank ! Cannot Save") : Exit Sub
            ' A new voucher with a zero total and an empty first row has nothing to save. Focus
            ' goes back to the voucher number with no message.
            If Editing = False And Val(LblTotal.Text) = 0 And Len(Trim(RnullS(GridView2.GetRowCellValue(0, "AcCode")))) = 0 Then
                Txtvou.Focus() : Exit Sub
            End If
            If m_Backdays <> 0 Then
                ' The dates compare correctly as fixed-width yyyyMMdd strings. With m_Backdays = 3
                ' and m_Date on the 10th, only the 8th to the 10th are allowed.
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range") : Exit Sub
                End If
            End If
            If Len(Trim(TxtCode.Text)) = 0 Then MessageBox.Show("Code Blank ! Cannot Save") : Exit Sub
            If Len(Trim(TxtBc.Text)) = 0 Then MessageBox.Show("Branch  Blank ! Cannot Save") : Exit Sub

            Dim i As Integer

            ' Each row needs an account code and a branch. The first row that fails stops the save
            ' and shows a message, naming its serial number if the branch is missing.
            For i = 0 To GridView2.DataRowCount - 1
                If Trim(RnullS(GridView2.GetRowCellValue(i, "AcCode"))) <> "" Then
                    If Len(Trim(RnullS(GridView2.GetRowCellValue(i, "Branch")))) = 0 Then
                        MsgBox("No Branch Code Entered for Serial No. " & RnullS(GridView2.GetRowCellValue(i, "Sn"))) : Exit Sub
                    End If
                Else
                    MsgBox("Blank account code exist") : Exit Sub
                End If
            Next

            ' Disabling Save while saving blocks a second click. On failure or an exception it is
            ' set back from the same rights flag used at load.
            CmdSave.Enabled = False
            If Not SaveData() Then CmdSave.Enabled = m_MRvRightZENNOMEX : Exit Sub
            ' The form is cleared only after SaveData reports success.
            ClearAll()
            Txtvou.Focus()

        Catch ex As Exception
            CmdSave.Enabled = m_MRvRightZENNOMEX
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class

End Namespace
