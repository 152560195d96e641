Namespace allaNia
''' <summary>
''' Login, opened by UnitSel once a company and year are chosen: checks the user's name and password
''' against the year's user table, sets the session values the program reads, loads the company
''' settings and opens the main window.
''' </summary>
Public Class AppLogin
    Private Userdata As New ClassUserMas()
    Private UserdataFn As New ClassUserMasFn()
    Private Brdata As New ClassBrmas()
    Private BrdataFn As New ClassBrmasFn()

    Private Sub frmLogin_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = ";" Then e.KeyChar = ControlChars.NullChar
    End Sub

    Private Sub AppLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The message texts (m_Msg*) are set for the language; the program's settings name none, so
        ' it is English.
        m_Language = "E"
        M_Transalator(Me)
        Me.DbService1.Url = m_URL
        LblFirm.Text = m_sFirm
        LblPeriod.Text = m_sPeriod
    End Sub

    Private Sub CmdYok_Click(sender As Object, e As EventArgs) Handles CmdYok.Click
        ' The stored password comes back decoded (CryptDe) in Userdata.UsrPwd.
        UserdataFn.GetUser(Trim(txtName.Text), Userdata)
        If Not Userdata.UsrExists Then
            MessageBox.Show("Invalid User Credintial")
            txtName.Focus()
            Exit Sub
        ElseIf Trim(txtPassword.Text) <> Trim(Userdata.UsrPwd) Then
            MessageBox.Show("Invalid User Credintial")
            txtPassword.Focus()
            Exit Sub
        End If
        SetValues()
    End Sub

    Private Sub SetValues()
        m_LogedinUser = Trim(Userdata.UsrName)
        m_UserTyp = Userdata.usrTyp
        m_UsrTyp = Userdata.usrTyp
        m_UserBranch = Trim(RnullS(Userdata.UsrBranch))
        m_ShowCost = Userdata.ShowCost
        m_Editvoucher = Userdata.EditVoucher
        m_Backdays = Userdata.Backdays
        m_Editrights = IIf(Userdata.Editrate = 1, True, False)
        ' GetUser took the login date (and time) from the server; the working date is its day.
        m_Date = m_logedinDate.Date
        M_Macid = ComputerName()

        Me.DbService1.Url = m_URL
        m_SyscFn.GET_SETTINGS(m_Sysc, Me.DbService1)

        ' A user tied to a branch works in that branch only; the others start in the default branch.
        If m_UserBranch <> "" Then
            m_DefaultBranch = m_UserBranch
            m_BranchCode = m_UserBranch
        Else
            m_DefaultBranch = Trim(RnullS(m_Sysc.DefaultBranch))
            m_BranchCode = ""
        End If
        BrdataFn.GetBrmas(m_DefaultBranch, Brdata, Me.DbService1)
        ' The branch's business unit is the unit the reports open with.
        m_unit = Brdata.Bunit

        Mainform.Show()
        Me.Close()
    End Sub

    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
