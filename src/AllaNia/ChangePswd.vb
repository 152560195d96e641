Namespace allaNia
''' <summary>
''' Tools > Change Password: the logged-in user types the old password and the new one twice; the
''' new one is stored as CryptEn writes it (ClassUserMasFn.ChangePassword, fbUPDPWDNEW).
''' </summary>
Public Class ChangePswd
    Private Userdata As New ClassUserMas()
    Private UserdataFn As New ClassUserMasFn()

    Private Sub ChangePswd_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        WindowState = FormWindowState.Normal
    End Sub

    Private Sub ChangePswd_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        AutoValidate = Windows.Forms.AutoValidate.Disable
        e.Cancel = False
    End Sub

    Private Sub ChangePswd_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' ';' is kept out of passwords, as on the login screens.
        If e.KeyChar = ";" Then e.KeyChar = ControlChars.NullChar
    End Sub

    Private Sub ChangePswd_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DbService1.Url = m_URL
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Close()
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        UserdataFn.GetUser(Trim(m_LogedinUser), Userdata)
        If Not Userdata.UsrExists OrElse Trim(txtOldPswd.Text) <> Trim(Userdata.UsrPwd) Then
            MessageBox.Show("Invalid User Credintial")
            txtOldPswd.Focus()
            Exit Sub
        End If
        If Trim(txtPswd.Text) <> Trim(txtRetypePswd.Text) Then
            MessageBox.Show("Password Mismatch")
            txtPswd.Focus()
            Exit Sub
        End If
        Userdata.UsrName = Trim(m_LogedinUser)
        Userdata.UsrPwd = CryptEn(Trim(txtPswd.Text), "")
        UserdataFn.ChangePassword(Userdata)
        Close()
    End Sub
End Class
End Namespace
