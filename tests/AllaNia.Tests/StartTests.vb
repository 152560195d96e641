Imports allaNia

''' <summary>The start path: UnitSel, AppLogin and Mainform against the web-service stand-in.</summary>
Public Class StartTests
    ''' <summary>
    ''' The first company row must be DEMO TRADERS. The year grid fills only after cmdSave is
    ''' clicked, and that click also sets the global m_sFirm, so the year wait has to come after the
    ''' click.
    ''' </summary>
    <Fact>
    Public Sub UnitSel_lists_the_companies_of_the_master_login_and_their_years()
        Ui.Run(Sub()
                   Dim u As New UnitSel()
                   u.Show()
                   ' The grid fills after Show rather than at once, so the test polls with
                   ' Ui.Until before reading row 0.
                   Ui.Until(Function() u.DgvVehicle.Rows.Count > 0)
                   Assert.Equal("DEMO TRADERS", u.DgvVehicle.Rows(0).Cells("FM_NM").Value.ToString().Trim())
                   u.cmdSave.PerformClick()
                   Ui.Until(Function() u.DgvYear.Rows.Count > 0)
                   Assert.Equal("DEMO TRADERS", m_sFirm)
                   u.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_wrong_password_is_refused_and_the_login_stays()
        Ui.Run(Sub()
                   Dim l = Ui.OpenLogin()
                   ' Before the login form is in use, the connection string already names the
                   ' ALLANIAAC database, so a company has been chosen on the way in.
                   Assert.Contains("ALLANIAAC", m_Constring)
                   ' The message count is taken before the click, so the wait ends only on a
                   ' message raised by this attempt and not on one left from earlier.
                   Dim before = Ui.Messages.Count
                   l.txtName.Text = "ADMIN"
                   l.txtPassword.Text = "wrong"
                   l.CmdYok.PerformClick()
                   Ui.Until(Function() Ui.Messages.Count > before)
                   Assert.Equal("Invalid User Credintial", Ui.LastMessage())
                   ' A refused login keeps the login form on screen and opens no Mainform.
                   Assert.True(l.Visible)
                   Assert.Null(Ui.Open(Of Mainform)())
                   l.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub The_administrator_opens_the_main_window_with_every_menu()
        Ui.Run(Sub()
                   ' Logging in as ADMIN sets the globals m_LogedinUser, m_UserTyp (0) and
                   ' m_DefaultBranch (HO). The main window is an MDI container whose title holds
                   ' the company name.
                   Dim m = Ui.Login("ADMIN", "admin")
                   Assert.Equal("ADMIN", m_LogedinUser)
                   Assert.Equal(0, m_UserTyp)
                   Assert.Equal("HO", m_DefaultBranch)
                   Assert.Contains("DEMO TRADERS", m.Text)
                   Assert.True(m.IsMdiContainer)
                   Assert.True(m.FileMenu.Available)
                   Assert.True(m.TrnMenu.Available)
                   Assert.True(m.Branch_Master.Available)
               End Sub)
    End Sub

    <Fact>
    Public Sub A_clerk_sees_only_the_items_its_rights_allow()
        Ui.Run(Sub()
                   ' CLERK logs in as user type 2. Its rights keep the file menu with account and
                   ' group masters, but hide branch master and the whole transaction menu.
                   Dim m = Ui.Login("CLERK", "clerk")
                   Assert.Equal(2, m_UserTyp)
                   Assert.True(m.FileMenu.Available)
                   Assert.True(m.Account_Master.Available)
                   Assert.True(m.Group_Master.Available)
                   Assert.False(m.Branch_Master.Available)
                   Assert.False(m.TrnMenu.Available)
               End Sub)
    End Sub
    ''' <summary>
    ''' The check runs in a separate executable under mono, since ending the program here would end
    ''' the test run too. Its output must contain MAIN and must not contain ALIVE.
    ''' </summary>
    <Fact>
    Public Sub Closing_the_main_window_ends_the_program()
        ' The program's own process: AllaNia.EndTest logs in and closes Mainform.
        Dim exe = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(StartTests).Assembly.Location), "AllaNia.EndTest.exe")
        Dim p As New Process With {.StartInfo = New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}}
        p.Start()
        ' Output is read to the end before waiting, so a child that fills the pipe cannot block.
        ' The wait is capped at 60000 ms, and the exit code must be 0.
        Dim output = p.StandardOutput.ReadToEnd()
        Assert.True(p.WaitForExit(60000))
        Assert.Contains("MAIN", output)
        Assert.DoesNotContain("ALIVE", output)
        Assert.Equal(0, p.ExitCode)
    End Sub
End Class
