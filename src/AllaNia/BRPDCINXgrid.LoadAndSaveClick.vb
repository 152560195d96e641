' Runs a form for picking a branch and an account, checking them against the database service, and
' saving grid rows through SaveData. On load, the branch is filled and checked, and the column
' grid is reset. Validating handlers look up branch and account records and keep their ids in each
' text box's Tag. The save click checks the branch, date, account and grid rows before it calls
' SaveData, then clears the form on success. Enter moves focus like Tab, and F3 opens lookups.
Imports DevExpress.XtraGrid.Views.Grid
Imports System
Imports System.IO
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.math
Namespace allaNia
Partial Public Class BRPDCINXgrid
    Inherits System.Windows.Forms.Form


    Private Sub BRReceiptvoucher_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal

    End Sub

    Private Sub ReceiptVoucher_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try

            ' Turning off AutoValidate lets the form close even when a field's Validating handler
            ' would cancel.
            Me.AutoValidate = Windows.Forms.AutoValidate.Disable
            e.Cancel = False
        Catch
        End Try
    End Sub


    Private Sub ReceiptVoucher_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter stays with buttons, grids, mask editors and GridControl2, which handle it
                ' themselves; elsewhere it is sent on as Tab.
                If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Or TypeOf Me.ActiveControl Is DevExpress.XtraEditors.TextBoxMaskBox Or Me.ActiveControl?.Name = "GridControl2" Then
                    Exit Sub
                End If
                SendKeys.Send("{tab}")
            End If
        Catch
        End Try
    End Sub


    Private Sub ReceiptVoucher_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Typing a semicolon anywhere on the form is dropped by replacing it with a null
        ' character.
        If CStr(e.KeyChar) = ";" Then e.KeyChar = ControlChars.NullChar
    End Sub

    Private Sub AccMas_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try


            FraCol.BringToFront()
            FraOut.BringToFront()
            ' Saving is allowed only when the m_MRvRight permission flag is set.
            CmdSave.Enabled = m_MRvRight

            ' The service URL must be set before any lookup below, because BrdataFn and the
            ' validators call DbService1.
            DbService1.Url = m_URL

            TxtBc.Text = m_DefaultBranch
            LblBc.Text = ""
            TxtCode.Text = ""
            LblCabank.Text = ""

            If m_Sysc.BranchAccounting = True Then
                LblBc.Visible = True
                TxtBc.Visible = True
                LblBr.Visible = True

                ' A set m_BranchCode fixes the branch and makes TxtBc read-only.
                If Len(Trim(m_BranchCode)) <> 0 Then
                    TxtBc.ReadOnly = True
                    TxtBc.Text = m_BranchCode
                    BrdataFn.GetBrmas(TxtBc.Text, Brdata, DbService1)
                    LblBc.Text = Brdata.Brnm
                    TxtBc.TabStop = False
                End If
                If Len(Trim(m_UserBranch)) <> 0 Then
                    TxtBc.Enabled = False
                End If

            Else
                TxtBc.Text = m_DefaultBranch
            End If
            ' The branch check runs once with no event args, so LblBc and TxtBc.Tag are filled for
            ' the starting branch.
            TxtBc_Validating(Me, Nothing)

            ClearColgrid()


        Catch
        End Try
    End Sub

    Private Sub Get_Rpt(ByRef Ctl As ComboBox, Fl As String)

        ' Lists the Reports folder under the startup path using the pattern in Fl.
        Dim mfilezzz As String() = Directory.GetFiles(Application.StartupPath & "\Reports", Fl)

        Ctl.Items.Clear()

        For Each mstrg1 As String In mfilezzz
            If File.Exists(mstrg1) Then
                Dim mlen1 = Len(mstrg1)
                Dim mlenprv = Len(Application.StartupPath & "\Reports\")

                ' Removes the folder prefix so only the file name is listed, e.g.
                ' "...\Reports\Sales.rpt" becomes "Sales.rpt".
                Ctl.Items.Add(Mid(mstrg1, mlenprv + 1, mlen1 - mlenprv))

            End If
        Next
    End Sub


    Private Sub TxtCode_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCode.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                m_SrchPDCINSET(TxtCode, "")
            End If
        Catch
        End Try
    End Sub

    Private Sub TxtCode_Validating(sender As Object, e As CancelEventArgs) Handles TxtCode.Validating
        Try
            ' Skips checks when the user is leaving through Exit or Close, so a blank or bad code
            ' can't trap them.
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

            ' Only accounts with type "1" are accepted; other types keep focus in the box.
            If Acdata.Actyp <> "1" Then
                e.Cancel = True
                Exit Sub
            End If

            LblCabank.Text = Acdata.Acnm

            ' The account id goes into Tag for later use, and the typed code stays in Text.
            TxtCode.Tag = Acdata.Acid


            If ChkBalanc.Checked = True Then
                ' The balance is fetched only when ChkBalanc is checked, as of the date in dtpdt,
                ' for this account and branch.
                Clb = DbService1.fDGetbalance(m_Constring, Trim(TxtCode.Text), Format(dtpdt.Value, "yyyy-MM-dd"), TxtBc.Text, "sample_user", "YOUR_PASSWORD")
                ' The sign becomes a suffix: a balance of -250 is shown as the formatted 250 plus
                ' " Cr", and a positive balance gets " Dr".
                LblCashbal.Text = Trim(TransformN(Abs(Clb), 13, m_IDecpos, True, "")) + IIf(Clb < 0, " Cr", " Dr")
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

    Private Sub TxtBc_Validating(sender As Object, e As CancelEventArgs) Handles TxtBc.Validating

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
        End Try
    End Sub

    Private Sub CmdSave_Click(sender As Object, e As EventArgs) Handles CmdSave.Click
        Try

            Calc_Total()

            If Len(Trim(TxtBc.Text)) = 0 Then
                MessageBox.Show("Branch  Blank ! Cannot Save")
                Exit Sub
            End If

            ' A new voucher with a zero total and an empty first grid row has nothing to save, so
            ' focus goes back to the voucher box.
            If Not Editing And Val(LblTotal.Text) = 0 And Len(Trim(RnullS(GridView2.GetRowCellValue(0, "AcCode")))) = 0 Then
                Txtvou.Focus()
                Exit Sub
            End If

            If m_Backdays <> 0 Then
                ' The yyyyMMdd strings compare in date order. With m_Backdays = 3 and m_Date the
                ' 10th, only the 8th through the 10th are allowed.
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


            ' Every grid row with an account code needs a branch; the first row without one stops
            ' the save.
            For i = 0 To GridView2.DataRowCount - 1
                If Trim(RnullS(GridView2.GetRowCellValue(i, "AcCode"))) <> "" Then
                    If Len(Trim(RnullS(GridView2.GetRowCellValue(i, "Branch")))) = 0 Then
                        MsgBox("No Branch Code Entered for Serial No. " & RnullS(GridView2.GetRowCellValue(i, "Sn")))
                        Exit Sub
                    End If

                End If
            Next

            ' Save is turned off while saving so a second click can't start another save, and it
            ' is set back to m_MRvRight if saving fails or throws.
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
