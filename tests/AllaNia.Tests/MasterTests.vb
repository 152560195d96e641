Imports allaNia

''' <summary>The account masters through the screens Mainform opens, logged in as ADMIN.</summary>
Public Class MasterTests
    ''' <summary>
    ''' Saves a salesman through the form, then types the same code again and checks that the form
    ''' reloads the saved name and short name from repmas.
    ''' </summary>
    <Fact>
    Public Sub A_salesman_is_saved_and_refills_when_its_code_is_entered_again()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of SalesManMaster)(m.SalesmanMasterToolStripMenuItem1)
                       ' The test expects False here for a code that repmas does not yet hold, so
                       ' entry moves on to the other fields. The empty-code case in the next test
                       ' expects True when the code box keeps the focus.
                       Assert.False(TypeIn(f.TxtCode, "T14R"))
                       f.Txtname.Text = "TEST REP"
                       f.TxtShort.Text = "TR"
                       f.TxtPassword.Text = "rp14"
                       Click(f.CmdSave)
                       ' After a successful save the form is expected to blank the code box, ready
                       ' for the next entry.
                       Assert.Equal("", f.TxtCode.Text)
                       ' Columns read back are trimmed before comparing, so padding in the stored
                       ' values does not fail the check. A count of exactly 1 also rules out a
                       ' duplicate insert.
                       Dim r = Rows("select rm_nm, rm_sf, rm_password from repmas where rm_cod = 'T14R'")
                       Assert.Equal(1, r.Count)
                       Assert.Equal("TR", Trim(r(0)("rm_sf")))
                       Assert.Equal("rp14", Trim(r(0)("rm_password")))
                       ' Re-entering an existing code is what makes the form refill its fields.
                       ' The result is not checked because the code now names a stored record.
                       Call TypeIn(f.TxtCode, "T14R")
                       Assert.Equal("TEST REP", f.Txtname.Text)
                       Assert.Equal("TR", f.TxtShort.Text)
                   Finally
                       ' CloseAll sits in Finally, so a failed assertion still closes the opened
                       ' screens and the next test starts with no forms left over.
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub A_salesman_without_a_name_is_not_saved()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of SalesManMaster)(m.SalesmanMasterToolStripMenuItem1)
                       ' An empty code keeps the focus in the code box.
                       Assert.True(TypeIn(f.TxtCode, ""))
                       ' A valid code is typed first so that the save is refused only because the
                       ' name is empty.
                       Call TypeIn(f.TxtCode, "T14X")
                       f.Txtname.Text = ""
                       ' The message count is taken before the click, so the wait below looks only
                       ' for a message raised by this save.
                       Dim before = Ui.Messages.Count
                       Click(f.CmdSave)
                       ' Ui.Until keeps waiting until the save's message has been recorded, so
                       ' LastMessage is not read too early.
                       Ui.Until(Function() Ui.Messages.Count > before)
                       ' The message text that the login sets (M_Transalator).
                       Assert.Equal("Invalid entry. Cannot Save", Ui.LastMessage())
                       ' No row for the code shows that the refusal came before anything was
                       ' written to repmas.
                       Assert.Equal(0, Rows("select rm_cod from repmas where rm_cod = 'T14X'").Count)
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Saves a narration under a new code and reads its text back from narm.
    ''' </summary>
    <Fact>
    Public Sub A_narration_is_saved()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of NarrationMaster)(m.Narration_Master)
                       Assert.False(TypeIn(f.TxtCode, "T14N"))
                       f.TxtNarration.Text = "TEST NARRATION"
                       Click(f.CmdSave)
                       ' Scalar returns a single value, which is enough here because nm_cod picks
                       ' one row.
                       Assert.Equal("TEST NARRATION", Scalar("select nm_nm from narm where nm_cod = 'T14N'"))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' The currency code is numeric, so the query below compares c_cod with 714 unquoted.
    ''' </summary>
    <Fact>
    Public Sub A_currency_is_saved()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of CurrencyMas)(m.Currency_Master)
                       Assert.False(TypeIn(f.TxtCode, "714"))
                       f.Txtname.Text = "DOLLAR"
                       ' The rate typed as "83.25" must come back as the Double 83.25. The decimal
                       ' position count of 2 is checked as an integer.
                       f.TxtRate.Text = "83.25"
                       f.TxtDecpos.Text = "2"
                       Click(f.CmdSave)
                       Dim r = Rows("select c_nm, c_rate, c_decpos from currencymas where c_cod = 714")
                       Assert.Equal(1, r.Count)
                       Assert.Equal("DOLLAR", Trim(r(0)("c_nm")))
                       ' The stored rate is converted with CDbl before an exact comparison with
                       ' 83.25.
                       Assert.Equal(83.25, CDbl(r(0)("c_rate")))
                       Assert.Equal(2, CInt(r(0)("c_decpos")))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Saves a location and reads its description back from the location table by l_no.
    ''' </summary>
    <Fact>
    Public Sub A_location_is_saved()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of Location)(m.LocationMasterToolStripMenuItem)
                       Assert.False(TypeIn(f.TxtCode, "T14L"))
                       f.Txtname.Text = "TEST SHELF"
                       Click(f.CmdSave)
                       Assert.Equal("TEST SHELF", Scalar("select l_des from location where l_no = 'T14L'"))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' A group that has a subgroup must refuse deletion, while the subgroup itself can still be
    ''' deleted.
    ''' </summary>
    <Fact>
    Public Sub A_group_with_a_subgroup_is_kept_and_the_subgroup_is_deleted()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of GroupMaster)(m.Group_Master)
                       ' Each array holds code, name and parent code. The first group is entered
                       ' under its own code, and the second goes under the first, so the parent
                       ' must be saved before the child.
                       For Each g In {New String() {"T14G", "TEST EXPENSES", "T14G"}, New String() {"T14S", "TEST TRAVEL", "T14G"}}
                           Assert.False(TypeIn(f.TxtCode, g(0)))
                           f.Txtname.Text = g(1)
                           ' False is expected when the parent code is accepted. For T14S that
                           ' needs T14G to be already saved in the previous pass of the loop.
                           Assert.False(TypeIn(f.TxtUnder, g(2)))
                           Click(f.CmdSave)
                       Next
                       ' Confirms that the subgroup was stored with T14G as its parent (gr_und)
                       ' before deletion is tried.
                       Assert.Equal("T14G", Scalar("select gr_und from groupmas where gr_cod = 'T14S'"))
                       ' AnswerYes answers the delete confirmation with Yes. It is reset in
                       ' Finally so later tests do not inherit it.
                       Ui.AnswerYes = True
                       Call TypeIn(f.TxtCode, "T14G")
                       Dim before = Ui.Messages.Count
                       Click(f.CmdDelete)
                       ' Deleting T14G is expected to show m_MsgCannotDelete, because T14S still
                       ' names it as its parent.
                       Assert.Equal(m_MsgCannotDelete, Ui.LastMessage())
                       ' The group row must still be there after the refused delete.
                       Assert.Equal(1, Rows("select gr_cod from groupmas where gr_cod = 'T14G'").Count)
                       ' T14S has no subgroup under it, so its delete is expected to go through
                       ' and remove the row.
                       Call TypeIn(f.TxtCode, "T14S")
                       Click(f.CmdDelete)
                       Assert.Equal(0, Rows("select gr_cod from groupmas where gr_cod = 'T14S'").Count)
                   Finally
                       Ui.AnswerYes = False
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' No code is typed: the customer screen is expected to make one itself, starting with "SD",
    ''' and to file the account under SD with main group CUA.
    ''' </summary>
    <Fact>
    Public Sub A_customer_is_saved_under_sundry_debtors_with_its_salesman()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of Cusmas)(m.CustomerMasterToolStripMenuItem)
                       f.TxtName.Text = "T14 CUSTOMER"
                       f.TxtAddress1.Text = "T14 STREET"
                       f.TxtPlace.Text = "T14 TOWN"
                       f.TxtStno.Text = "REG14"
                       ' The salesman code is expected to be accepted, and the label beside the
                       ' box is then filled with that salesman's name.
                       Assert.False(TypeIn(f.TxtRc, "R01"))
                       Assert.Equal("RAVI", Trim(f.LblRc.Text))
                       f.TxtPhone.Text = "5551414"
                       Click(f.CmdSave)
                       ' The join on ad_acid = ac_id reads the account and its address row
                       ' together. Exactly one row means one account with one address.
                       Dim r = Rows("select ac_cod, ac_gc, ac_untyp, ac_maingc, ad_ad1, ad_rc, ad_ph from acmas join acaddress on ad_acid = ac_id where ac_nm = 'T14 CUSTOMER'")
                       Assert.Equal(1, r.Count)
                       ' Only the prefix of the generated code is checked, since the rest of it
                       ' depends on what acmas already holds.
                       Assert.StartsWith("SD", Trim(r(0)("ac_cod")))
                       Assert.Equal("SD", Trim(r(0)("ac_gc")))
                       Assert.Equal("SD", Trim(r(0)("ac_untyp")))
                       Assert.Equal("CUA", Trim(r(0)("ac_maingc")))
                       Assert.Equal("T14 STREET", Trim(r(0)("ad_ad1")))
                       Assert.Equal("R01", Trim(r(0)("ad_rc")))
                       Assert.Equal("5551414", Trim(r(0)("ad_ph")))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' A code of another kind is refused, and a blank code lets the screen make a creditor code
    ''' starting with "SC", which it reports in a message.
    ''' </summary>
    <Fact>
    Public Sub A_supplier_saved_with_a_blank_code_gets_a_creditor_code_and_another_kind_of_code_is_refused()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of Supmas)(m.SupplierMasterToolStripMenuItem)
                       ' "CASH" is expected to be refused (True). A blank code is then expected to
                       ' be accepted (False).
                       Assert.True(TypeIn(f.Txtcode, "CASH"))
                       Assert.False(TypeIn(f.Txtcode, ""))
                       f.TxtName.Text = "T14 SUPPLIER"
                       f.TxtPlace.Text = "T14 PORT"
                       f.TxtAddress1.Text = "T14 DOCK"
                       f.TxtPhone.Text = "5551415"
                       Dim before = Ui.Messages.Count
                       Click(f.CmdSave)
                       ' The save reports the generated code in a message, so the test waits for
                       ' that message before reading the database.
                       Ui.Until(Function() Ui.Messages.Count > before)
                       Dim r = Rows("select ac_cod, ac_gc, ac_untyp, ad_ad1, ad_ph from acmas join acaddress on ad_acid = ac_id where ac_nm = 'T14 SUPPLIER'")
                       Assert.Equal(1, r.Count)
                       ' The message is "Code " followed by the new code, which is compared with
                       ' the code stored in acmas.
                       Assert.Equal("Code " & Trim(r(0)("ac_cod")), Ui.LastMessage())
                       Assert.StartsWith("SC", Trim(r(0)("ac_cod")))
                       Assert.Equal("SC", Trim(r(0)("ac_gc")))
                       Assert.Equal("SC", Trim(r(0)("ac_untyp")))
                       Assert.Equal("T14 DOCK", Trim(r(0)("ad_ad1")))
                       Assert.Equal("5551415", Trim(r(0)("ad_ph")))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' An account saved under group SD must refill when its code is typed again, and must refuse
    ''' deletion while a ledger line names it.
    ''' </summary>
    <Fact>
    Public Sub An_account_refills_and_is_kept_while_the_ledger_names_it()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   ' A service client is opened on m_URL so the test can write a ledger line
                   ' directly, without going through a screen.
                   Dim Srv As New DBService.DBService With {.Url = m_URL}
                   Try
                       Dim f = OpenFrom(Of AccMas)(m.Account_Master)
                       Assert.False(TypeIn(f.Txtcode, "T14A"))
                       f.TxtName.Text = "T14 ACCOUNT"
                       Assert.False(TypeIn(f.TxtGroup, "SD"))
                       Assert.False(TypeIn(f.TxtRc, "R01"))
                       f.TxtAddress1.Text = "T14 ROAD"
                       Click(f.CmdSave)
                       ' ac_untyp is expected to follow the group typed (SD).
                       Assert.Equal("SD", Scalar("select ac_untyp from acmas where ac_cod = 'T14A'"))
                       Call TypeIn(f.Txtcode, "T14A")
                       Assert.Equal("T14 ACCOUNT", f.TxtName.Text)
                       Assert.Equal("SD", f.TxtGroup.Text)
                       Assert.Equal("R01", f.TxtRc.Text)
                       Assert.Equal("T14 ROAD", f.TxtAddress1.Text)
                       ' A ledger line for the account (made here) keeps it from being deleted.
                       Assert.True(Srv.fbUPDAquery(m_Constring, "insert into ledger (le_vtyp, le_cod, le_amt, le_rem) values ('T14', 'T14A', 1, 'T14 TEST')", "QUERY_USER", "QUERY_PASSWORD"))
                       Ui.AnswerYes = True
                       Dim before = Ui.Messages.Count
                       Click(f.CmdDelete)
                       ' With a ledger line naming T14A, the delete must show m_MsgCannotDelete
                       ' and keep the account row.
                       Assert.Equal(m_MsgCannotDelete, Ui.LastMessage())
                       Assert.Equal(1, Rows("select ac_cod from acmas where ac_cod = 'T14A'").Count)
                   Finally
                       Ui.AnswerYes = False
                       ' The ledger line is removed in Finally, matched on both code and voucher
                       ' type. Otherwise the line would stay and keep blocking deletion of T14A.
                       Srv.fbUPDAquery(m_Constring, "delete from ledger where le_cod = 'T14A' and le_vtyp = 'T14'", "QUERY_USER", "QUERY_PASSWORD")
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' The branch form uses lower-case control names and Btnsave. The business unit is typed as "1"
    ''' and must be stored as the integer 1 in br_bunit.
    ''' </summary>
    <Fact>
    Public Sub A_branch_is_saved_and_refills()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of Brmas)(m.Branch_Master)
                       Assert.False(TypeIn(f.txtcode, "T14B"))
                       f.txtname.Text = "T14 BRANCH"
                       f.txtaddress1.Text = "T14 AVENUE"
                       f.txtphone.Text = "5551416"
                       f.txtprefx.Text = "T"
                       Assert.False(TypeIn(f.TxtBunit, "1"))
                       Click(f.Btnsave)
                       Dim r = Rows("select br_nm, br_ad1, br_ph, br_bunit, br_prefix from brmas where br_cod = 'T14B'")
                       Assert.Equal(1, r.Count)
                       Assert.Equal("T14 BRANCH", Trim(r(0)("br_nm")))
                       Assert.Equal("T14 AVENUE", Trim(r(0)("br_ad1")))
                       Assert.Equal("5551416", Trim(r(0)("br_ph")))
                       Assert.Equal(1, CInt(r(0)("br_bunit")))
                       ' Typing the code again must reload name, address and business unit from
                       ' brmas.
                       Call TypeIn(f.txtcode, "T14B")
                       Assert.Equal("T14 BRANCH", Trim(f.txtname.Text))
                       Assert.Equal("T14 AVENUE", Trim(f.txtaddress1.Text))
                       Assert.Equal("1", Trim(f.TxtBunit.Text))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Branch change accepts the user's own branch, sets m_BranchCode and m_Branchid from it, and
    ''' refuses a code outside it.
    ''' </summary>
    <Fact>
    Public Sub Branch_change_takes_the_branch_and_its_id_and_refuses_another_branch_for_a_user_tied_to_one()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of BranchSwap)(m.Brchnge)
                       ' ADMIN works in HO (its user branch): another branch is refused.
                       Assert.True(TypeIn(f.TxtBranch, "T14NOBR"))
                       ' m_Branchid is set to -1 first, so the final check proves that the OK
                       ' click wrote the id rather than leaving the value from login.
                       m_Branchid = -1
                       Assert.False(TypeIn(f.TxtBranch, "HO"))
                       Assert.Equal("HEAD OFFICE", Trim(f.LblBranch.Text))
                       Click(f.BtnOk)
                       Assert.Equal("HO", m_BranchCode)
                       ' The id must equal br_id of HO in brmas.
                       Assert.Equal(CInt(Scalar("select br_id from brmas where br_cod = 'HO'")), CInt(m_Branchid))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' The sequence typed as "14" must be stored as the integer 14 in pr_sn.
    ''' </summary>
    <Fact>
    Public Sub A_profit_centre_is_saved_with_its_sequence()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of ProfitCentre)(m.Profit_Centre)
                       Assert.False(TypeIn(f.TxtCode, "T14P"))
                       f.Txtname.Text = "T14 CENTRE"
                       f.TxtSeqno.Text = "14"
                       Click(f.CmdSave)
                       Dim r = Rows("select pr_nm, pr_sn from profit where pr_cod = 'T14P'")
                       Assert.Equal(1, r.Count)
                       Assert.Equal("T14 CENTRE", Trim(r(0)("pr_nm")))
                       Assert.Equal(14, CInt(r(0)("pr_sn")))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' The business unit code is numeric, so bunit is queried with bu_cod = 714 unquoted.
    ''' </summary>
    <Fact>
    Public Sub A_business_unit_is_saved()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of BunitMas)(m.BusinessUnitToolStripMenuItem)
                       Assert.False(TypeIn(f.TxtCode, "714"))
                       f.Txtname.Text = "T14 UNIT"
                       f.TxtAddress1.Text = "T14 PARK"
                       Click(f.CmdSave)
                       Dim r = Rows("select bu_nm, bu_ad1 from bunit where bu_cod = 714")
                       Assert.Equal(1, r.Count)
                       Assert.Equal("T14 UNIT", Trim(r(0)("bu_nm")))
                       Assert.Equal("T14 PARK", Trim(r(0)("bu_ad1")))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Saves a delivery man and checks that his name and mobile number are in delmas.
    ''' </summary>
    <Fact>
    Public Sub A_delivery_man_is_saved()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of DispatchMaster)(m.DeliveryMasterToolStripMenuItem)
                       Assert.False(TypeIn(f.TxtCode, "T14D"))
                       f.Txtname.Text = "T14 RIDER"
                       f.TxtMobile.Text = "5551417"
                       Click(f.CmdSave)
                       Dim r = Rows("select dm_nm, dm_mob from delmas where dm_cod = 'T14D'")
                       Assert.Equal(1, r.Count)
                       Assert.Equal("T14 RIDER", Trim(r(0)("dm_nm")))
                       Assert.Equal("5551417", Trim(r(0)("dm_mob")))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Each list's grid must show exactly the acmas codes of its kind: all accounts, SD accounts
    ''' for customers, and SC accounts for suppliers.
    ''' </summary>
    <Fact>
    Public Sub The_account_customer_and_supplier_lists_show_their_accounts()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       ' The codes are taken from the grid's "Code" column, trimmed and sorted, so
                       ' the grid's row order does not matter.
                       Dim codes = Function(dt As DataTable) dt.Rows.Cast(Of DataRow)().Select(Function(r) Trim(CStr(r("Code")))).OrderBy(Function(x) x).ToList()
                       ' The where text is appended straight after "acmas", which is why the
                       ' filters passed in start with a space. An empty string lists every
                       ' account.
                       Dim want = Function(where As String) Rows("select ac_cod from acmas" & where).Cast(Of DataRow)().Select(Function(r) Trim(CStr(r(0)))).OrderBy(Function(x) x).ToList()
                       Dim a = OpenFrom(Of Aclist)(m.Aclist)
                       Click(a.BtnOk)
                       Assert.Equal(want(""), codes(CType(a.GridControl1.DataSource, DataTable)))
                       Dim c = OpenFrom(Of Cuslist)(m.CustomerListToolStripMenuItem)
                       Click(c.BtnOk)
                       Dim cs = codes(CType(c.GridControl1.DataSource, DataTable))
                       ' Requiring C001 keeps the equality check below from passing on two empty
                       ' lists. S001 plays the same part for suppliers.
                       Assert.Contains("C001", cs)
                       Assert.Equal(want(" where ac_untyp = 'SD'"), cs)
                       Dim s = OpenFrom(Of Suplist)(m.SupplierListToolStripMenuItem)
                       Click(s.BtnOk)
                       Dim ss = codes(CType(s.GridControl1.DataSource, DataTable))
                       Assert.Contains("S001", ss)
                       Assert.Equal(want(" where ac_untyp = 'SC'"), ss)
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Uses the profit centre search, picks the first row with Enter, and checks that the code
    ''' comes back and both windows are enabled again.
    ''' </summary>
    <Fact>
    Public Sub The_search_of_Profit_Centre_picks_a_row_from_the_search_and_hands_the_windows_back()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of ProfitCentre)(m.Profit_Centre)
                       ' picked stays Nothing until the timer has found the search window and
                       ' chosen a row. The wait below uses that.
                       Dim picked As String = Nothing
                       ' The pick runs from a timer tick every 200 ms, so it happens from the
                       ' message loop while the search window is open, whichever way the click
                       ' shows it.
                       Dim pick As New System.Windows.Forms.Timer With {.Interval = 200}
                       AddHandler pick.Tick, Sub()
                                                 Dim s = Ui.Open(Of Search_FrmNew)()
                                                 ' The tick returns early until the search window
                                                 ' exists, is visible and has rows, so later ticks
                                                 ' try again.
                                                 If s Is Nothing OrElse Not s.Visible OrElse s.DgvSearch.RowCount = 0 Then Return
                                                 ' The timer is stopped before acting, so Enter is
                                                 ' sent only once.
                                                 pick.Stop()
                                                 ' The PR_COD of row 0 is kept to compare with what
                                                 ' the form receives.
                                                 picked = Trim(CStr(s.DgvSearch.GetRowCellValue(0, "PR_COD")))
                                                 ' Enter on the list, as the message loop hands the key to the focused grid.
                                                 s.DgvSearch.Focus()
                                                 Key(s.GridControl1.Controls.OfType(Of DataGridView)().First(), Keys.Enter)
                                             End Sub
                       pick.Start()
                       Click(f.BtnSrch)
                       ' The wait ends only when a row was picked and the search window is gone.
                       Ui.Until(Function() picked IsNot Nothing AndAlso Ui.Open(Of Search_FrmNew)() Is Nothing, 20)
                       ' One more DoEvents lets the form finish handling the close before the
                       ' checks.
                       Application.DoEvents()
                       Assert.Equal(picked, f.TxtCode.Text.Trim())
                       ' If the search left either window disabled, the user could not go on
                       ' working. Both must be enabled again.
                       Assert.True(f.Enabled)
                       Assert.True(m.Enabled)
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Closing a master must give control back to the main window, and the next menu click must
    ''' open a new instance.
    ''' </summary>
    <Fact>
    Public Sub A_master_closed_by_its_title_bar_X_leaves_the_main_window_answering()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Dim f = OpenFrom(Of ProfitCentre)(m.Profit_Centre)
                   ' Mono draws an MDI child's title bar itself; its X calls Close.
                   f.Close()
                   ' DoEvents lets the close be processed before Enabled and MdiChildren are
                   ' checked.
                   Application.DoEvents()
                   Assert.True(m.Enabled)
                   Assert.DoesNotContain(f, m.MdiChildren)
                   Dim again = OpenFrom(Of ProfitCentre)(m.Profit_Centre)
                   ' The closed form must not be reused: the menu has to build a new one, and it
                   ' has to be visible.
                   Assert.NotSame(f, again)
                   Assert.True(again.Visible)
                   again.Close()
               End Sub)
    End Sub
End Class
