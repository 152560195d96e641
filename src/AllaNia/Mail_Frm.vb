Namespace allaNia
''' <summary>
''' Mails a document the program has exported (Indent's Send). Sendmail fills the window; Send
''' passes it to Module1's MailSend, which sends through m_MailHost (the setting MailHost) with the given account.
''' </summary>
Public Class Mail_Frm
    Private MailAc As String
    Private MailPwd As String
    Private ToName As String

    ''' <summary>Account, password, subject, attachment, address, addressee's name, message.</summary>
    Public Sub Sendmail(ByVal Fromac As String, ByVal Pwd As String, ByVal Subj As String, ByVal Attach As String, ByVal Toad As String, ByVal Tonm As String, ByVal Body As String)
        MailAc = Fromac
        MailPwd = Pwd
        ToName = Tonm
        TxtTo.Text = Toad
        TxtSubject.Text = Subj
        LblAttach.Text = Attach
        TxtBody.Text = Body
    End Sub

    Private Sub CmdSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSend.Click
        If Len(Trim(TxtTo.Text)) = 0 Then
            MsgBox("Enter the address")
            TxtTo.Focus()
            Exit Sub
        End If
        m_Gmailac = MailAc
        m_Gmailpwd = MailPwd
        m_MailHost = My.Settings.MailHost
        MailSend(m_sFirm, Trim(TxtTo.Text), "", TxtSubject.Text, TxtBody.Text, LblAttach.Text, "")
        Me.Close()
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
End Class
End Namespace
