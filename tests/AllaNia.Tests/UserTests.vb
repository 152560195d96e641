Imports allaNia

''' <summary>Users, rights and settings through the screens Mainform opens.</summary>
Public Class UserTests
    ''' <summary>
    ''' One statement is run through the program's DB service at m_URL against m_Constring. If the
    ''' call returns False, the assert fails with the SQL itself as its message.
    ''' </summary>
    Private Shared Sub Exec(sql As String)
        Dim Srv As New DBService.DBService With {.Url = m_URL}
        Assert.True(Srv.fbUPDAquery(m_Constring, sql, "QUERY_USER", "QUERY_PASSWORD"), sql)
    End Sub

    Private Shared Function Node(parent As TreeNodeCollection, text As String) As TreeNode
        ' This picks the first child whose trimmed text matches. First throws if there is none,
        ' which fails the test at the missing menu name.
        Return parent.Cast(Of TreeNode)().First(Function(n) Trim(n.Text) = text)
    End Function

    ''' <summary>A click on the node's check box (the node scrolled into sight first).</summary>
    Private Shared Sub Tick(n As TreeNode)
        ' EnsureVisible comes first, because Bounds only places a node that is scrolled into view.
        ' The click lands 8 pixels left of the label, where the check box is drawn, at mid-height;
        ' a node at (40, 100) with height 16 is clicked at (32, 108).
        n.EnsureVisible()
        Click(n.TreeView, n.Bounds.X - 8, n.Bounds.Y + n.Bounds.Height \ 2)
    End Sub

    ''' <summary>
    ''' ADMIN saves a new user with a few menu rights. The test then logs in as that user and checks
    ''' which menus are available.
    ''' </summary>
    <Fact>
    Public Sub A_user_saved_with_rights_logs_in_and_sees_only_those_menus()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of UserMas)(m.UserAdminToolStripMenuItem)
                       Assert.False(TypeIn(f.txtName, "T26CASHIER"))
                       f.txtPswd.Text = "cash1"
                       f.txtRetypePswd.Text = "cash1"
                       f.txtBranch.Text = "HO"
                       ' Index 2 is expected back as usr_typ 2 in the table and as m_UserTyp 2
                       ' after login.
                       f.CmbTyp.SelectedIndex = 2
                       f.TxtBackdays.Text = "3"
                       Dim acc = Node(f.TrvMenu.Nodes(0).Nodes, "Account Master")
                       ' Ticking the parent checks its children, as the next assert shows for
                       ' child 2. Ticking child 2 again clears it, and the stored row below has
                       ' ur_add 1 with ur_delete 0.
                       Tick(acc)
                       Assert.True(acc.Nodes(2).Checked)
                       Tick(acc.Nodes(2))
                       ' The fourth top node holds Ledger Closing, and its right is stored with
                       ' ur_typ TOOLS.
                       Tick(Node(f.TrvMenu.Nodes(3).Nodes, "Ledger Closing"))
                       Click(f.cmdSave)
                       Dim u = Rows("select usr_typ, usr_sbrcode, usr_backdays from tbluser where usr_susername = 'T26CASHIER'")
                       Assert.Equal(1, u.Count)
                       Assert.Equal(2, CInt(u(0)("usr_typ")))
                       Assert.Equal("HO", Trim(u(0)("usr_sbrcode")))
                       Assert.Equal(3, CInt(u(0)("usr_backdays")))
                       Dim r = Rows("select ur_add, ur_edit, ur_delete, ur_disp from userrights where ur_usr = 'T26CASHIER' and ur_typ = 'FILE' and ur_val = 'Account Master'")
                       Assert.Equal(1, r.Count)
                       Assert.Equal(1, CInt(r(0)("ur_add")))
                       Assert.Equal(0, CInt(r(0)("ur_delete")))
                       Assert.Equal(1, Rows("select ur_val from userrights where ur_usr = 'T26CASHIER' and ur_typ = 'TOOLS' and ur_val = 'Ledger Closing'").Count)
                       ' The screens are closed so the next Login starts from the company
                       ' selection again.
                       CloseAll()

                       m = Ui.Login("T26CASHIER", "cash1")
                       Assert.Equal("T26CASHIER", m_LogedinUser)
                       Assert.Equal(2, m_UserTyp)
                       ' Granted menus and their parents must be available. Group_Master and
                       ' Baltfr, which were never ticked, and TrnMenu, with no rights at all, must
                       ' be hidden.
                       Assert.True(m.FileMenu.Available)
                       Assert.True(m.Account_Master.Available)
                       Assert.True(m.ToolsMenu.Available)
                       Assert.True(m.Ledgerclosing.Available)
                       Assert.False(m.Group_Master.Available)
                       Assert.False(m.Baltfr.Available)
                       Assert.False(m.TrnMenu.Available)
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Passwords that differ must stop the save with a message, and no user row may be written.
    ''' </summary>
    <Fact>
    Public Sub A_user_whose_passwords_differ_is_not_saved()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of UserMas)(m.UserAdminToolStripMenuItem)
                       Assert.True(TypeIn(f.txtName, ""))
                       ' Call discards TypeIn's result; only the typed name matters here.
                       Call TypeIn(f.txtName, "T26TYPO")
                       f.txtPswd.Text = "one1"
                       f.txtRetypePswd.Text = "one2"
                       Dim before = Ui.Messages.Count
                       Click(f.cmdSave)
                       ' The test waits for a new message, because it comes from the screen's own
                       ' handler.
                       Ui.Until(Function() Ui.Messages.Count > before)
                       Assert.Equal("Password Mismatch", Ui.LastMessage())
                       Assert.Equal(0, Rows("select usr_susername from tbluser where usr_susername = 'T26TYPO'").Count)
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub Change_password_refuses_a_wrong_old_password_and_takes_the_new_one()
        Ui.Run(Sub()
                   ' The login chain is walked once and its window closed, so company and year are
                   ' chosen before the direct inserts below.
                   Ui.OpenLogin().Close()
                   ' A user of its own with CLERK's password and the right to Tools > Change Password
                   ' (CLERK itself has no Tools rights, and other tests log in as CLERK/clerk).
                   Exec("insert into tbluser (usr_scode, usr_susername, usr_spassword, usr_typ, usr_sbrcode, usr_backdays, usr_editrate, usr_editvoucher, usr_showcost) select '26', 'T26PW', usr_spassword, 2, 'HO', 0, 0, 0, 0 from tbluser where usr_susername = 'CLERK'")
                   ' This rights row grants Tools > Change Password with all four flags, which is
                   ' what lets the menu item open for T26PW.
                   Exec("insert into userrights (ur_usr, ur_typ, ur_val, ur_add, ur_edit, ur_delete, ur_disp) values ('T26PW', 'TOOLS', 'Change Password', 1, 1, 1, 1)")
                   Dim m = Ui.Login("T26PW", "clerk")
                   Try
                       Dim f = OpenFrom(Of ChangePswd)(m.ChangePasswordToolStripMenuItem)
                       f.txtOldPswd.Text = "wrong"
                       f.txtPswd.Text = "clerk2"
                       f.txtRetypePswd.Text = "clerk2"
                       Dim before = Ui.Messages.Count
                       ' A wrong old password must be refused, and the form must stay open for
                       ' another try.
                       Click(f.CmdSave)
                       Ui.Until(Function() Ui.Messages.Count > before)
                       Assert.Equal("Invalid User Credintial", Ui.LastMessage())
                       Assert.False(f.IsDisposed)
                       f.txtOldPswd.Text = "clerk"
                       ' With the right old password, Save closes the form at once; disposal is
                       ' checked right after the click, with no wait.
                       Click(f.CmdSave)
                       Assert.True(f.IsDisposed)
                       ' Logging in with the new password shows it was stored.
                       m = Ui.Login("T26PW", "clerk2")
                       Assert.Equal("T26PW", m_LogedinUser)
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Two machine ids typed into the grid are saved. After the screen is reopened, one is deleted
    ''' from the grid, and only the other must be left.
    ''' </summary>
    <Fact>
    Public Sub Machine_ids_are_saved_and_a_deleted_row_goes()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of Macid)(m.MacidSettingToolStripMenuItem)
                       ' Each id goes into the last row, the grid's new row, so the second id
                       ' lands in the row added after the first.
                       TypeCell(f.DgvMac, f.DgvMac.Rows.Count - 1, "M_ID", "T26-PC-ONE")
                       TypeCell(f.DgvMac, f.DgvMac.Rows.Count - 1, "M_ID", "T26-PC-TWO")
                       Click(f.CmdSave)
                       Assert.Equal(2, Rows("select m_id from mactbl where m_id like 'T26-PC-%'").Count)
                       ' The screen is reopened so the grid is loaded from the table, not from the
                       ' rows just typed.
                       f = OpenFrom(Of Macid)(m.MacidSettingToolStripMenuItem)
                       ' The row selected by a click on its header and Delete pressed, as the grid takes the key.
                       Dim one = f.DgvMac.Rows.Cast(Of DataGridViewRow)().First(Function(r) Trim(RnullS(r.Cells("M_ID").Value)) = "T26-PC-ONE")
                       ' Column -1 is the row header, so the click selects the whole row, which
                       ' Delete then removes.
                       ClickCell(f.DgvMac, one.Index, -1)
                       Key(f.DgvMac, Keys.Delete)
                       Click(f.CmdSave)
                       Dim left = Rows("select m_id from mactbl where m_id like 'T26-PC-%'")
                       Assert.Equal(1, left.Count)
                       Assert.Equal("T26-PC-TWO", Trim(left(0)("m_id")))
                   Finally
                       CloseAll()
                       ' The delete runs after CloseAll in Finally, so every rerun starts with no
                       ' T26-PC rows, even after a failure.
                       Exec("delete from mactbl where m_id like 'T26-PC-%'")
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub The_entry_period_is_saved()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   ' These are declared outside Try so Finally can restore them. f stays Nothing
                   ' if the screen never opened, and then nothing is restored.
                   Dim f As ENTRYPERIOD = Nothing
                   Dim start As Date, [end] As Date
                   Try
                       f = OpenFrom(Of ENTRYPERIOD)(m.Entryperioset)
                       ' The current period is kept so it can be put back afterwards.
                       start = f.DtpAcStartDate.Value
                       [end] = f.DtpAcEndDate.Value
                       f.DtpAcStartDate.Value = New Date(2026, 5, 1)
                       f.DtpAcEndDate.Value = New Date(2026, 12, 30)
                       Click(f.CmdSave)
                       ' The settings table is read as its first row.
                       Dim r = Rows("select sy_aclsd, sy_acled from sysc")
                       ' .Date drops any time part the column may return.
                       Assert.Equal(New Date(2026, 5, 1), CDate(r(0)("sy_aclsd")).Date)
                       Assert.Equal(New Date(2026, 12, 30), CDate(r(0)("sy_acled")).Date)
                   Finally
                       CloseAll()
                       If f IsNot Nothing Then
                           ' Back to the seed's period, through the same screen.
                           Dim g = OpenFrom(Of ENTRYPERIOD)(m.Entryperioset)
                           ' The period is restored through the same screen, so any other values
                           ' that screen writes are written the same way again.
                           g.DtpAcStartDate.Value = start
                           g.DtpAcEndDate.Value = [end]
                           Click(g.CmdSave)
                           CloseAll()
                       End If
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Back days saved through the Settings screen must reach both the table and m_Sysc. Once the
    ''' old value is restored, no other setting may differ from its snapshot.
    ''' </summary>
    <Fact>
    Public Sub Settings_are_saved_and_reloaded()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   ' days stays Nothing if the screen never opened, so Finally then skips the
                   ' restore.
                   Dim before As DataRow = Nothing
                   Dim days As String = Nothing
                   Try
                       ' This is a snapshot of every column, compared after the restore.
                       before = Rows("select * from sysc")(0)
                       Dim f = OpenFrom(Of Settings)(m.Settings)
                       days = f.TxtBackdays.Text
                       f.TxtBackdays.Text = "7"
                       Click(f.CmdSave)
                       Assert.Equal(7, CInt(Scalar("select sy_backdays from sysc")))
                       ' m_Sysc is checked too, because saving must refresh the settings held in
                       ' memory and not only the row.
                       Assert.Equal(7, m_Sysc.Backdays)
                   Finally
                       CloseAll()
                       If days IsNot Nothing Then
                           Dim g = OpenFrom(Of Settings)(m.Settings)
                           g.TxtBackdays.Text = days
                           Click(g.CmdSave)
                           CloseAll()
                       End If
                   End Try
                   ' Saving the screen keeps every other setting; an empty text comes back as NULL
                   ' (the program reads both as ""), and is put back as the seed had it.
                   Dim after = Rows("select * from sysc")(0)
                   For Each c As DataColumn In before.Table.Columns
                       ' For example, a column holding "" before the save and NULL after it is set
                       ' back to "" here, so the seed looks the same to later tests.
                       If Not IsDBNull(before(c.ColumnName)) AndAlso before(c.ColumnName).ToString() = "" AndAlso IsDBNull(after(c.ColumnName)) Then
                           Exec("update sysc set " & c.ColumnName & " = '' where " & c.ColumnName & " is null")
                       End If
                   Next
                   ' Values are compared as trimmed strings, so trailing spaces are not counted as
                   ' changes. Each difference is listed as "name: old -> new".
                   Dim changed = before.Table.Columns.Cast(Of DataColumn)().Where(Function(c) Trim(before(c.ColumnName).ToString()) <> Trim(after(c.ColumnName).ToString())).Select(Function(c) c.ColumnName & ": " & before(c.ColumnName).ToString() & " -> " & after(c.ColumnName).ToString()).ToList()
                   Assert.True(changed.Count = 0, String.Join("; ", changed))
               End Sub)
    End Sub

    ''' <summary>
    ''' Three print flags set to Yes must still read Yes when the screen reopens, and must still be
    ''' stored as 1 after a second save.
    ''' </summary>
    <Fact>
    Public Sub Settings_saved_twice_keep_the_print_flags_set_to_Yes()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of Settings)(m.Settings)
                       ' Index 1 is expected to read back as "Yes" once the screen is reopened.
                       f.CmbVouRef.SelectedIndex = 1
                       f.CmbSalesSummary.SelectedIndex = 1
                       f.CmbCollectionsummary.SelectedIndex = 1
                       Click(f.CmdSave)
                       CloseAll()
                       Dim g = OpenFrom(Of Settings)(m.Settings)
                       Assert.Equal("Yes", g.CmbVouRef.Text)
                       Assert.Equal("Yes", g.CmbSalesSummary.Text)
                       Assert.Equal("Yes", g.CmbCollectionsummary.Text)
                       ' Saving again from the loaded values must keep all three flags. concat_ws
                       ' joins them with spaces, giving "1 1 1".
                       Click(g.CmdSave)
                       Assert.Equal("1 1 1", Scalar("select concat_ws(' ', sy_vnn, sy_ss, sy_cs) from sysc"))
                   Finally
                       CloseAll()
                       ' The flags are set back to '0' in Finally, whatever the asserts found.
                       Exec("update sysc set sy_vnn = '0', sy_ss = '0', sy_cs = '0'")
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' A loyalty type saved with a blank code must get an id above 0. Its two combo choices must be
    ''' stored as their indexes.
    ''' </summary>
    <Fact>
    Public Sub A_loyalty_type_saved_with_a_blank_number_gets_one()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of LoyaltyType)(m.LoyaltyTypesToolStripMenuItem)
                       Assert.False(TypeIn(f.TxtCode, ""))
                       f.Txtname.Text = "T26 GOLD"
                       f.CmbTier.SelectedIndex = 1
                       ' Index 1 of CmbTier is stored as lt_ttyp 1, and index 2 of CmbCtyp as
                       ' lt_ctyp 2.
                       f.CmbCtyp.SelectedIndex = 2
                       Click(f.CmdSave)
                       Dim r = Rows("select lt_id, lt_ttyp, lt_ctyp from loyaltytype where lt_nm = 'T26 GOLD'")
                       Assert.Equal(1, r.Count)
                       Assert.True(CInt(r(0)("lt_id")) > 0)
                       Assert.Equal(1, CInt(r(0)("lt_ttyp")))
                       Assert.Equal(2, CInt(r(0)("lt_ctyp")))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' A loyalty member is saved with ADMIN as its creating user. Typing its code again must fill
    ''' the form back in from the stored row.
    ''' </summary>
    <Fact>
    Public Sub A_loyalty_member_is_saved_and_refills()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of LoyaltyMas)(m.LoyaltyMasterToolStripMenuItem)
                       Assert.False(TypeIn(f.TxtCode, "T26L001"))
                       f.Txtname.Text = "T26 RAVI"
                       f.TxtMobile.Text = "5552626"
                       f.TxtUid.Text = "T26CARD1"
                       Assert.False(TypeIn(f.TxtBranch, "HO"))
                       Click(f.CmdSave)
                       Dim r = Rows("select lm_nm, lm_mobile, lm_uid, lm_brcod, lm_crusr from loyaltymas where lm_cod = 'T26L001'")
                       Assert.Equal(1, r.Count)
                       Assert.Equal("T26 RAVI", Trim(r(0)("lm_nm")))
                       Assert.Equal("5552626", Trim(r(0)("lm_mobile")))
                       Assert.Equal("T26CARD1", Trim(r(0)("lm_uid")))
                       ' lm_crusr is the logged-in user, so it is expected to be ADMIN.
                       Assert.Equal("ADMIN", Trim(r(0)("lm_crusr")))
                       ' Typing the stored code again must refill the name and mobile boxes from
                       ' the table.
                       Call TypeIn(f.TxtCode, "T26L001")
                       Assert.Equal("T26 RAVI", f.Txtname.Text)
                       Assert.Equal("5552626", f.TxtMobile.Text)
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' A member inserted with a creation date must appear when the list's range is that one day.
    ''' </summary>
    <Fact>
    Public Sub The_loyalty_member_list_shows_the_members_of_the_dates()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Exec("insert into loyaltymas (lm_cod, lm_nm, lm_mobile, lm_brcod, lm_crdt, lm_crusr, lm_inactive) values ('T26L900', 'T26 LISTED MEMBER', '5552690', 'HO', '2026-10-26', 'ADMIN', 0)")
                       Dim f = OpenFrom(Of Loyaltylist)(m.LoyaltyMasterListToolStripMenuItem)
                       f.MskDtf.Value = New Date(2026, 10, 26)
                       f.MskDtt.Value = New Date(2026, 10, 26)
                       Click(f.BtnOk)
                       Dim dt = CType(GridSource(f), DataTable)
                       ' Any column holding the code counts, so the test does not depend on how
                       ' the list names its columns.
                       Assert.True(dt.Rows.Cast(Of DataRow)().Any(Function(r) r.ItemArray.Any(Function(v) Trim(v.ToString()) = "T26L900")))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' One bill earns 40 points (p_trn 1) and the next redeems 15 (p_trn -1), both inside the
    ''' range. The report must give the member two rows, with 40 in Points and 15 in Redeemed.
    ''' </summary>
    <Fact>
    Public Sub The_loyalty_report_lists_the_points_earned_and_redeemed_in_the_dates()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Exec("insert into loyaltymas (lm_cod, lm_nm, lm_mobile, lm_brcod, lm_inactive) values ('T26L951', 'T26 REPORTED MEMBER', '5552651', 'HO', 0)")
                       Exec("insert into points (p_lmcod, p_dt, p_billno, p_brcod, p_pointamt, p_trn) values ('T26L951', '2026-09-27', 'T26B1', 'HO', 40, 1), ('T26L951', '2026-09-28', 'T26B2', 'HO', 15, -1)")
                       Dim f = OpenFrom(Of LoyaltyReport)(m.LoyaltyReportToolStripMenuItem)
                       f.MskDtf.Value = New Date(2026, 9, 27)
                       f.MskDtt.Value = New Date(2026, 9, 28)
                       Assert.False(TypeIn(f.TxtBranch, "HO"))
                       Click(f.BtnOk)
                       Dim mine = CType(GridSource(f), DataTable).Rows.Cast(Of DataRow)().Where(Function(r) Trim(r("Code").ToString()) = "T26L951").ToList()
                       Assert.Equal(2, mine.Count)
                       Assert.Equal(40.0, mine.Sum(Function(r) CDbl(r("Points"))))
                       Assert.Equal(15.0, mine.Sum(Function(r) CDbl(r("Redeemed"))))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Up to the chosen date, the member earned 50 and redeemed 20; a further 9 earned after that
    ''' date must be left out. The balance is therefore 50 - 20 = 30, not 39.
    ''' </summary>
    <Fact>
    Public Sub The_loyalty_summary_gives_each_member_the_points_left_on_a_date()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Exec("insert into loyaltymas (lm_cod, lm_nm, lm_mobile, lm_brcod, lm_inactive) values ('T26L952', 'T26 SUMMED MEMBER', '5552652', 'HO', 0)")
                       Exec("insert into points (p_lmcod, p_dt, p_billno, p_brcod, p_pointamt, p_trn) values ('T26L952', '2026-08-27', 'T26B3', 'HO', 50, 1), ('T26L952', '2026-08-28', 'T26B4', 'HO', 20, -1), ('T26L952', '2026-08-30', 'T26B5', 'HO', 9, 1)")
                       Dim f = OpenFrom(Of LoyaltySummary)(m.LoyaltySumaryToolStripMenuItem)
                       f.MskDtt.Value = New Date(2026, 8, 28)
                       Click(f.BtnOk)
                       ' Single fails if the member appears in more than one row, so the summary
                       ' must total per member.
                       Dim mine = CType(GridSource(f), DataTable).Rows.Cast(Of DataRow)().Single(Function(r) Trim(r("Code").ToString()) = "T26L952")
                       Assert.Equal(50.0, CDbl(mine("Points")))
                       Assert.Equal(20.0, CDbl(mine("Redeemed")))
                       Assert.Equal(30.0, CDbl(mine("Balance")))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub
End Class
