' Sets up the voucher form, drives its keyboard navigation, validates the branch and account code
' fields, and saves the entry. On load the form copies shared m_ settings into the branch fields
' and then calls the branch Validating handler directly. The branch and code handlers look up
' records through DbService1, put the names in labels and the record ids in each box's Tag. Saving
' recalculates the total and runs the checks in order. It then calls SaveData with the Save button
' disabled, and on success clears the form and returns focus to Txtvou.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D

Namespace allaNia
Partial Public Class BRPDCOUTXgrid
    Inherits System.Windows.Forms.Form
    Private Sub BRReceiptvoucher_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub ReceiptVoucher_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' With AutoValidate disabled, closing does not trigger the TxtCode or TxtBc Validating
            ' handlers, and clearing e.Cancel lets the close go ahead even if a field holds
            ' invalid input.
            Me.AutoValidate = Windows.Forms.AutoValidate.Disable
            e.Cancel = False
        Catch
        End Try
    End Sub

    Private Sub ReceiptVoucher_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Buttons, grids, the DevExpress mask box and GridControl2 keep Enter for their
                ' own use; on any other control Enter becomes Tab, so it moves focus forward.
                If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Or TypeOf Me.ActiveControl Is DevExpress.XtraEditors.TextBoxMaskBox Or Me.ActiveControl?.Name = "GridControl2" Then

                Else
                    SendKeys.Send("{tab}")
                End If
            End If
        Catch
        End Try
    End Sub

    Private Sub ReceiptVoucher_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Replacing the character with NullChar discards a typed semicolon.
        If e.KeyChar = ";" Then e.KeyChar = ControlChars.NullChar
    End Sub

    Private Sub AccMas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            FraCol.BringToFront()
            FraOut.BringToFront()
            CmdSave.Enabled = m_MPvRight
            DbService1.Url = m_URL
            TxtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            TxtCode.Text = ""
            LblCabank.Text = ""
            If m_Sysc.BranchAccounting = True Then
                LblBc.Visible = True
                TxtBc.Visible = True
                LblBr.Visible = True
                ' A fixed branch code locks the box to that branch and shows its name, and a
                ' non-blank m_UserBranch also disables the box.
                If Len(Trim(m_BranchCode)) <> 0 Then
                    TxtBc.ReadOnly = True
                    TxtBc.Text = m_BranchCode
                    BrdataFn.GetBrmas(TxtBc.Text, Brdata, DbService1)
                    LblBc.Text = Brdata.Brnm
                    TxtBc.TabStop = False
                End If
                If Len(Trim(m_UserBranch)) <> 0 Then TxtBc.Enabled = False
            Else
                TxtBc.Text = m_DefaultBranch
            End If
            ' Here e is Nothing. For a blank or unknown branch, setting e.Cancel throws, and the
            ' empty Catch absorbs it, so loading continues with LblBc left blank.
            TxtBc_Validating(Me, Nothing)
            ClearColgrid()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills Ctl with the names of files in the startup Reports folder that match the pattern Fl.
    ''' For C:\App\Reports\a.rpt, removeLength is 15, so Mid starts at position 16 and returns
    ''' "a.rpt".
    ''' </summary>
    Private Sub Get_Rpt(ByRef Ctl As ComboBox, Fl As String)
        Dim Filez As String() = IO.Directory.GetFiles(Application.StartupPath & "\Reports", Fl)

        Ctl.Items.Clear()
        Dim UploadFileName As String
        Dim removeLength As Integer
        Dim FullPathLength As Integer

        For Each filename As String In Filez
            If System.IO.File.Exists(filename) Then
                UploadFileName = filename
                FullPathLength = Len(UploadFileName)
                removeLength = Len(Application.StartupPath & "\Reports\")
                Ctl.Items.Add(Mid(UploadFileName, removeLength + 1, FullPathLength - removeLength))
            End If
        Next
    End Sub


    Private Sub TxtCode_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCode.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then m_SrchPDCOUTSET(TxtCode, "")
        Catch
        End Try
    End Sub

    Private Sub TxtCode_Validating(sender As Object, e As CancelEventArgs) Handles TxtCode.Validating
        Try
            ' Moving focus to an exit or close button skips validation, so the user can leave with
            ' a bad entry.
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            ' The cancels hold focus until the code names an existing account whose Actyp is "1".
            If Len(Trim(TxtCode.Text)) = 0 Then e.Cancel = True : Exit Sub
            AcdataFn.GetAcmas(Trim(TxtCode.Text), Acdata, DbService1)
            If Acdata.AcExists = False Then e.Cancel = True : Exit Sub
            If Acdata.Actyp <> "1" Then e.Cancel = True : Exit Sub
            LblCabank.Text = Acdata.Acnm : TxtCode.Tag = Acdata.Acid
            If ChkBalanc.Checked = True Then
                Clb = DbService1.fDGetbalance(m_Constring, Trim(TxtCode.Text), Format(dtpdt.Value, "yyyy-MM-dd"), TxtBc.Text, "<service-user>", "<service-password>")
                ' For example, Clb = -1500 shows 1500 formatted to m_IDecpos decimals followed by
                ' " Cr"; zero or a positive balance gets " Dr".
                LblCashbal.Text = Trim(TransformN(Math.Abs(Clb), 13, m_IDecpos, True, "")) + IIf(Clb < 0, " Cr", " Dr")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' e is Nothing when this handler is called directly rather than raised by the control.
            If e IsNot Nothing Then e.Cancel = True
        End Try
    End Sub


    Private Sub TxtBc_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtBc.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then m_SrchBranch(TxtBc, "")
        Catch
        End Try
    End Sub

    Private Sub TxtBc_Validating(sender As Object, e As CancelEventArgs) Handles TxtBc.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(TxtBc.Text)) = 0 Then e.Cancel = True : Exit Sub
            BrdataFn.GetBrmas(Trim(TxtBc.Text), Brdata, DbService1)
            If Brdata.BrExists = False Then e.Cancel = True : Exit Sub
            LblBc.Text = Brdata.Brnm : TxtBc.Tag = Brdata.Brid
        Catch
        End Try
    End Sub
    Private Sub CmdSave_Click(sender As Object, e As EventArgs) Handles CmdSave.Click
        Try
            Calc_Total()
            Dim I As Integer
            If Len(Trim(TxtBc.Text)) = 0 Then MessageBox.Show("Branch  Blank ! Cannot Save") : Exit Sub

            ' A new entry with a zero total and no code in the first row has nothing to save, so
            ' focus silently returns to Txtvou.
            If Editing = False And Val(LblTotal.Text) = 0 And Len(Trim(RnullS(GridView2.GetRowCellValue(0, "AcCode")))) = 0 Then
                Txtvou.Focus() : Exit Sub
            End If

            If m_Backdays <> 0 Then
                ' With m_Backdays = 3 and m_Date on the 10th, only the 8th through the 10th pass.
                ' yyyyMMdd strings sort in date order, so the string comparison works, and
                ' m_Backdays = 0 turns the check off.
                If Format(dtpdt.Value, "yyyyMMdd") < Format(DateAdd(DateInterval.Day, (m_Backdays - 1) * -1, m_Date), "yyyyMMdd") Or Format(dtpdt.Value, "yyyyMMdd") > Format(m_Date, "yyyyMMdd") Then
                    MsgBox("Date out of range") : Exit Sub
                End If
            End If
            If Len(Trim(TxtCode.Text)) = 0 Then MessageBox.Show("Code Blank ! Cannot Save") : Exit Sub
            If Len(Trim(TxtBc.Text)) = 0 Then MessageBox.Show("Branch  Blank ! Cannot Save") : Exit Sub

            ' Rows without an account code are ignored, and every coded row must name a branch.
            For I = 0 To GridView2.DataRowCount - 1
                If Trim(RnullS(GridView2.GetRowCellValue(I, "AcCode"))) <> "" Then
                    If Len(Trim(RnullS(GridView2.GetRowCellValue(I, "Branch")))) = 0 Then
                        MsgBox("No Branch Code Entered for Serial No. " & RnullS(GridView2.GetRowCellValue(I, "Sn"))) : Exit Sub
                    End If
                End If
            Next
            ' Save stays disabled while SaveData runs. It is re-enabled according to m_MPvRight
            ' when the save fails or throws, and after a success the form is cleared instead.
            CmdSave.Enabled = False
            If Not SaveData() Then CmdSave.Enabled = m_MPvRight : Exit Sub
            ClearAll()
            Txtvou.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            CmdSave.Enabled = m_MPvRight
        End Try
    End Sub


End Class
End Namespace
