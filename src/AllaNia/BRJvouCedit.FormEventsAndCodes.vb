Namespace allaNia
Partial Public Class BRJvouCedit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each time the form is activated it returns to normal size, so a minimized or maximized state
    ''' set from the header buttons lasts only until the next activation.
    ''' </summary>
    Private Sub BRJvouCedit_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub ReceiptVoucher_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Validation is switched off first, so the Validating handlers that cancel on a blank
            ' code or branch cannot hold the form open while it closes.
            Me.AutoValidate = Windows.Forms.AutoValidate.Disable
            ' Clearing Cancel lets the close go ahead even when the event arrives already marked
            ' as cancelled.
            e.Cancel = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ReceiptVoucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Buttons and grids keep Enter for themselves; other controls have it turned into
                ' Tab.
                If TypeOf Me.ActiveControl Is Button Or TypeOf Me.ActiveControl Is DataGridView Or TypeOf Me.ActiveControl Is DataGrid Then Exit Sub
                ' Sending Tab moves focus in tab order, so the next control's Validating handlers
                ' run as they would for a typed Tab.
                SendKeys.Send("{tab}")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ReceiptVoucher_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' A typed semicolon is replaced here, before the focused control receives it.
        If CStr(e.KeyChar) = ";" Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub AccMas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Bringing FraCol to the front lets the bill panel that Get_Bills shows draw over the
            ' voucher controls.
            FraCol.BringToFront()
            CmdSave.Enabled = m_MJvCrRight
            ' The service URL must be set before the branch lookups below, because they go through
            ' DbService1.
            DbService1.Url = m_URL

            TxtBc.Text = m_DefaultBranch
            LblBc.Text = "" : TxtCode.Text = "" : LblCabank.Text = ""

            If m_Sysc.BranchAccounting Then
                LblBc.Visible = True : TxtBc.Visible = True : LblBr.Visible = True
                ' A nonzero length counts as true, so a session branch code locks TxtBc to that
                ' branch and drops it from the tab order.
                If Len(Trim(m_BranchCode)) Then
                    TxtBc.ReadOnly = True : TxtBc.Text = m_BranchCode
                    BrdataFn.GetBrmas(TxtBc.Text, Brdata, DbService1) : LblBc.Text = Brdata.Brnm
                    TxtBc.TabStop = False
                End If
                If Len(Trim(m_UserBranch)) Then TxtBc.Enabled = False
            Else
                ' Without branch accounting, the default branch is still set so that later lookups
                ' and balances have a branch code.
                TxtBc.Text = m_DefaultBranch
            End If
            ' Fills the branch name and Tag for the default branch.
            TxtBc_Validating(Me, Nothing)
            ' Both grids start empty: the bill table is rebuilt and the voucher grid gets its
            ' header row, one blank row and a zero total.
            ClearColgrid() : ClearFlex()
        Catch : End Try
    End Sub

    Private Sub TxtCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtCode.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            ' A blank or unknown account code cancels the event, so focus stays on the box until a
            ' valid code is typed.
            If Len(Trim(TxtCode.Text)) = 0 Then e.Cancel = True : Exit Sub
            AcdataFn.GetAcmas(Trim(TxtCode.Text), Acdata, DbService1)
            If Not Acdata.AcExists Then e.Cancel = True : Exit Sub
            LblCabank.Text = Acdata.Acnm
            ' The Tag keeps the account id.
            TxtCode.Tag = Acdata.Acid
            If ChkBalanc.Checked Then
                ' The balance is for this account at the voucher's branch as of the picker date.
                ' The sign only picks the Cr or Dr suffix, and the shown amount is its magnitude.
                Clb = DbService1.fDGetbalance(m_Constring, Trim(TxtCode.Text), Format(dtpdt.Value, "yyyy-MM-dd"), TxtBc.Text, "<service-user>", "<service-password>")
                LblCashbal.Text = Trim(TransformN(Math.Abs(Clb), 13, m_IDecpos, True, "")) + IIf(Clb < 0, " Cr", " Dr")
            End If
        Catch ex As Exception
            ' When scatter or the load handler calls this directly, e is Nothing, so an error
            ' there is absorbed without cancelling anything.
            If e IsNot Nothing Then e.Cancel = True
        End Try
    End Sub

    Private Sub TxtBc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtBc.Validating
        Try
            If ActiveControl Is CmdExit Or ActiveControl Is BtnHeaderClose Then Exit Sub
            If Len(Trim(TxtBc.Text)) = 0 Then e.Cancel = True : Exit Sub
            BrdataFn.GetBrmas(Trim(TxtBc.Text), Brdata, DbService1)
            If Not Brdata.BrExists Then e.Cancel = True : Exit Sub
            ' The Tag keeps the branch id.
            LblBc.Text = Brdata.Brnm : TxtBc.Tag = Brdata.Brid
        Catch ex As Exception
            ' In direct calls with e as Nothing, any failure, including setting Cancel above, ends
            ' here and is ignored.
            If e IsNot Nothing Then e.Cancel = True
        End Try
    End Sub

    Private Sub ClearColgrid()
        Try
            ' A new table is made each time instead of reusing the old one, because Get_Bills adds
            ' a Sel column on each call and a reused table would already have one.
            RtcColDt = New DataTable
            RtcColDt.Clear()
            RtcColDt.Columns.Add(New DataColumn("Billno", GetType(String)))
            ' Billdt holds text so that it keeps the "dd/MM/yyyy" form Get_Bills compares against.
            RtcColDt.Columns.Add(New DataColumn("Billdt", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("Billamt", GetType(Double)))
            RtcColDt.Columns.Add(New DataColumn("Adjamt", GetType(Double)))
            RtcColDt.Columns.Add(New DataColumn("Disamt", GetType(Double)))
            RtcColDt.Columns.Add(New DataColumn("bc", GetType(String)))
            ' Get_Bills hides acid and brid in the grid and fills them with the line's account and
            ' branch ids.
            RtcColDt.Columns.Add(New DataColumn("acid", GetType(String)))
            RtcColDt.Columns.Add(New DataColumn("brid", GetType(String)))
        Catch ex As Exception
        End Try
    End Sub

End Class
End Namespace
