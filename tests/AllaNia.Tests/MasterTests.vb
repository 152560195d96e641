Imports allaNia

''' <summary>The account masters (issue 14) through the screens Mainform opens, logged in as ADMIN.</summary>
Public Class MasterTests
    <Fact>
    Public Sub A_salesman_is_saved_and_refills_when_its_code_is_entered_again()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of SalesManMaster)(m.SalesmanMasterToolStripMenuItem1)
                       f.TxtCode.Text = "T14R"
                       Assert.False(Validate(f, "TxtCode_Validating"))
                       f.Txtname.Text = "TEST REP"
                       f.TxtShort.Text = "TR"
                       f.TxtPassword.Text = "rp14"
                       f.CmdSave.PerformClick()
                       Assert.Equal("", f.TxtCode.Text)
                       Dim r = Rows("select rm_nm, rm_sf, rm_password from repmas where rm_cod = 'T14R'")
                       Assert.Equal(1, r.Count)
                       Assert.Equal("TR", Trim(r(0)("rm_sf")))
                       Assert.Equal("rp14", Trim(r(0)("rm_password")))
                       f.TxtCode.Text = "T14R"
                       Validate(f, "TxtCode_Validating")
                       Assert.Equal("TEST REP", f.Txtname.Text)
                       Assert.Equal("TR", f.TxtShort.Text)
                   Finally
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
                       f.TxtCode.Text = ""
                       Assert.True(Validate(f, "TxtCode_Validating"))
                       f.TxtCode.Text = "T14X"
                       Validate(f, "TxtCode_Validating")
                       f.Txtname.Text = ""
                       Dim before = Ui.Messages.Count
                       f.CmdSave.PerformClick()
                       Ui.Until(Function() Ui.Messages.Count > before)
                       ' The message text that the login sets (M_Transalator).
                       Assert.Equal("Invalid entry. Cannot Save", Ui.LastMessage())
                       Assert.Equal(0, Rows("select rm_cod from repmas where rm_cod = 'T14X'").Count)
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub A_narration_is_saved()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of NarrationMaster)(m.Narration_Master)
                       f.TxtCode.Text = "T14N"
                       Assert.False(Validate(f, "TxtCode_Validating"))
                       f.TxtNarration.Text = "TEST NARRATION"
                       f.CmdSave.PerformClick()
                       Assert.Equal("TEST NARRATION", Scalar("select nm_nm from narm where nm_cod = 'T14N'"))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub A_currency_is_saved()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of CurrencyMas)(m.Currency_Master)
                       f.TxtCode.Text = "714"
                       Assert.False(Validate(f, "TxtCode_Validating"))
                       f.Txtname.Text = "DOLLAR"
                       f.TxtRate.Text = "83.25"
                       f.TxtDecpos.Text = "2"
                       f.CmdSave.PerformClick()
                       Dim r = Rows("select c_nm, c_rate, c_decpos from currencymas where c_cod = 714")
                       Assert.Equal(1, r.Count)
                       Assert.Equal("DOLLAR", Trim(r(0)("c_nm")))
                       Assert.Equal(83.25, CDbl(r(0)("c_rate")))
                       Assert.Equal(2, CInt(r(0)("c_decpos")))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub A_location_is_saved()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of Location)(m.LocationMasterToolStripMenuItem)
                       f.TxtCode.Text = "T14L"
                       Assert.False(Validate(f, "TxtCode_Validating"))
                       f.Txtname.Text = "TEST SHELF"
                       f.CmdSave.PerformClick()
                       Assert.Equal("TEST SHELF", Scalar("select l_des from location where l_no = 'T14L'"))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub A_group_with_a_subgroup_is_kept_and_the_subgroup_is_deleted()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of GroupMaster)(m.Group_Master)
                       For Each g In {New String() {"T14G", "TEST EXPENSES", "T14G"}, New String() {"T14S", "TEST TRAVEL", "T14G"}}
                           f.TxtCode.Text = g(0)
                           Assert.False(Validate(f, "TxtCode_Validating"))
                           f.Txtname.Text = g(1)
                           f.TxtUnder.Text = g(2)
                           Assert.False(Validate(f, "TxtUnder_Validating"))
                           f.CmdSave.PerformClick()
                       Next
                       Assert.Equal("T14G", Scalar("select gr_und from groupmas where gr_cod = 'T14S'"))
                       Ui.AnswerYes = True
                       f.TxtCode.Text = "T14G"
                       Validate(f, "TxtCode_Validating")
                       Dim before = Ui.Messages.Count
                       f.CmdDelete.PerformClick()
                       Assert.Equal(m_MsgCannotDelete, Ui.LastMessage())
                       Assert.Equal(1, Rows("select gr_cod from groupmas where gr_cod = 'T14G'").Count)
                       f.TxtCode.Text = "T14S"
                       Validate(f, "TxtCode_Validating")
                       f.CmdDelete.PerformClick()
                       Assert.Equal(0, Rows("select gr_cod from groupmas where gr_cod = 'T14S'").Count)
                   Finally
                       Ui.AnswerYes = False
                       CloseAll()
                   End Try
               End Sub)
    End Sub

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
                       f.TxtRc.Text = "R01"
                       Assert.False(Validate(f, "TxtRc_Validating"))
                       Assert.Equal("RAVI", Trim(f.LblRc.Text))
                       f.TxtPhone.Text = "5551414"
                       f.CmdSave.PerformClick()
                       Dim r = Rows("select ac_cod, ac_gc, ac_untyp, ac_maingc, ad_ad1, ad_rc, ad_ph from acmas join acaddress on ad_acid = ac_id where ac_nm = 'T14 CUSTOMER'")
                       Assert.Equal(1, r.Count)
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

    <Fact>
    Public Sub A_supplier_saved_with_a_blank_code_gets_a_creditor_code_and_another_kind_of_code_is_refused()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of Supmas)(m.SupplierMasterToolStripMenuItem)
                       f.Txtcode.Text = "CASH"
                       Assert.True(Validate(f, "Txtcode_Validating"))
                       f.Txtcode.Text = ""
                       Assert.False(Validate(f, "Txtcode_Validating"))
                       f.TxtName.Text = "T14 SUPPLIER"
                       f.TxtPlace.Text = "T14 PORT"
                       f.TxtAddress1.Text = "T14 DOCK"
                       f.TxtPhone.Text = "5551415"
                       Dim before = Ui.Messages.Count
                       f.CmdSave.PerformClick()
                       Ui.Until(Function() Ui.Messages.Count > before)
                       Dim r = Rows("select ac_cod, ac_gc, ac_untyp, ad_ad1, ad_ph from acmas join acaddress on ad_acid = ac_id where ac_nm = 'T14 SUPPLIER'")
                       Assert.Equal(1, r.Count)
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

    <Fact>
    Public Sub An_account_refills_and_is_kept_while_the_ledger_names_it()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Dim Srv As New DBService.DBService With {.Url = m_URL}
                   Try
                       Dim f = OpenFrom(Of AccMas)(m.Account_Master)
                       f.Txtcode.Text = "T14A"
                       Assert.False(Validate(f, "Txtcode_Validating"))
                       f.TxtName.Text = "T14 ACCOUNT"
                       f.TxtGroup.Text = "SD"
                       Assert.False(Validate(f, "TxtGroup_Validating"))
                       f.TxtRc.Text = "R01"
                       Assert.False(Validate(f, "TxtRc_Validating"))
                       f.TxtAddress1.Text = "T14 ROAD"
                       f.CmdSave.PerformClick()
                       Assert.Equal("SD", Scalar("select ac_untyp from acmas where ac_cod = 'T14A'"))
                       f.Txtcode.Text = "T14A"
                       Validate(f, "Txtcode_Validating")
                       Assert.Equal("T14 ACCOUNT", f.TxtName.Text)
                       Assert.Equal("SD", f.TxtGroup.Text)
                       Assert.Equal("R01", f.TxtRc.Text)
                       Assert.Equal("T14 ROAD", f.TxtAddress1.Text)
                       ' A ledger line for the account (made here) keeps it from being deleted.
                       Assert.True(Srv.fbUPDAquery(m_Constring, "insert into ledger (le_vtyp, le_cod, le_amt, le_rem) values ('T14', 'T14A', 1, 'T14 TEST')", "QUERY_USER", "QUERY_PASSWORD"))
                       Ui.AnswerYes = True
                       Dim before = Ui.Messages.Count
                       f.CmdDelete.PerformClick()
                       Assert.Equal(m_MsgCannotDelete, Ui.LastMessage())
                       Assert.Equal(1, Rows("select ac_cod from acmas where ac_cod = 'T14A'").Count)
                   Finally
                       Ui.AnswerYes = False
                       Srv.fbUPDAquery(m_Constring, "delete from ledger where le_cod = 'T14A' and le_vtyp = 'T14'", "QUERY_USER", "QUERY_PASSWORD")
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub A_branch_is_saved_and_refills()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of Brmas)(m.Branch_Master)
                       f.txtcode.Text = "T14B"
                       Assert.False(Validate(f, "txtcode_Validating"))
                       f.txtname.Text = "T14 BRANCH"
                       f.txtaddress1.Text = "T14 AVENUE"
                       f.txtphone.Text = "5551416"
                       f.txtprefx.Text = "T"
                       f.TxtBunit.Text = "1"
                       Assert.False(Validate(f, "TxtBunit_Validating"))
                       f.Btnsave.PerformClick()
                       Dim r = Rows("select br_nm, br_ad1, br_ph, br_bunit, br_prefix from brmas where br_cod = 'T14B'")
                       Assert.Equal(1, r.Count)
                       Assert.Equal("T14 BRANCH", Trim(r(0)("br_nm")))
                       Assert.Equal("T14 AVENUE", Trim(r(0)("br_ad1")))
                       Assert.Equal("5551416", Trim(r(0)("br_ph")))
                       Assert.Equal(1, CInt(r(0)("br_bunit")))
                       f.txtcode.Text = "T14B"
                       Validate(f, "txtcode_Validating")
                       Assert.Equal("T14 BRANCH", Trim(f.txtname.Text))
                       Assert.Equal("T14 AVENUE", Trim(f.txtaddress1.Text))
                       Assert.Equal("1", Trim(f.TxtBunit.Text))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub Branch_change_takes_the_branch_and_its_id_and_refuses_another_branch_for_a_user_tied_to_one()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of BranchSwap)(m.Brchnge)
                       ' ADMIN works in HO (its user branch): another branch is refused.
                       f.TxtBranch.Text = "T14NOBR"
                       Assert.True(Validate(f, "TxtBranch_Validating"))
                       m_Branchid = -1
                       f.TxtBranch.Text = "HO"
                       Assert.False(Validate(f, "TxtBranch_Validating"))
                       Assert.Equal("HEAD OFFICE", Trim(f.LblBranch.Text))
                       f.BtnOk.PerformClick()
                       Assert.Equal("HO", m_BranchCode)
                       Assert.Equal(CInt(Scalar("select br_id from brmas where br_cod = 'HO'")), CInt(m_Branchid))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub A_profit_centre_is_saved_with_its_sequence()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of ProfitCentre)(m.Profit_Centre)
                       f.TxtCode.Text = "T14P"
                       Assert.False(Validate(f, "TxtCode_Validating"))
                       f.Txtname.Text = "T14 CENTRE"
                       f.TxtSeqno.Text = "14"
                       f.CmdSave.PerformClick()
                       Dim r = Rows("select pr_nm, pr_sn from profit where pr_cod = 'T14P'")
                       Assert.Equal(1, r.Count)
                       Assert.Equal("T14 CENTRE", Trim(r(0)("pr_nm")))
                       Assert.Equal(14, CInt(r(0)("pr_sn")))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub A_business_unit_is_saved()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of BunitMas)(m.BusinessUnitToolStripMenuItem)
                       f.TxtCode.Text = "714"
                       Assert.False(Validate(f, "TxtCode_Validating"))
                       f.Txtname.Text = "T14 UNIT"
                       f.TxtAddress1.Text = "T14 PARK"
                       f.CmdSave.PerformClick()
                       Dim r = Rows("select bu_nm, bu_ad1 from bunit where bu_cod = 714")
                       Assert.Equal(1, r.Count)
                       Assert.Equal("T14 UNIT", Trim(r(0)("bu_nm")))
                       Assert.Equal("T14 PARK", Trim(r(0)("bu_ad1")))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub A_delivery_man_is_saved()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of DispatchMaster)(m.DeliveryMasterToolStripMenuItem)
                       f.TxtCode.Text = "T14D"
                       Assert.False(Validate(f, "TxtCode_Validating"))
                       f.Txtname.Text = "T14 RIDER"
                       f.TxtMobile.Text = "5551417"
                       f.CmdSave.PerformClick()
                       Dim r = Rows("select dm_nm, dm_mob from delmas where dm_cod = 'T14D'")
                       Assert.Equal(1, r.Count)
                       Assert.Equal("T14 RIDER", Trim(r(0)("dm_nm")))
                       Assert.Equal("5551417", Trim(r(0)("dm_mob")))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub The_account_customer_and_supplier_lists_show_their_accounts()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim codes = Function(dt As DataTable) dt.Rows.Cast(Of DataRow)().Select(Function(r) Trim(CStr(r("Code")))).OrderBy(Function(x) x).ToList()
                       Dim want = Function(where As String) Rows("select ac_cod from acmas" & where).Cast(Of DataRow)().Select(Function(r) Trim(CStr(r(0)))).OrderBy(Function(x) x).ToList()
                       Dim a = OpenFrom(Of Aclist)(m.Aclist)
                       a.BtnOk.PerformClick()
                       Assert.Equal(want(""), codes(CType(a.GridControl1.DataSource, DataTable)))
                       Dim c = OpenFrom(Of Cuslist)(m.CustomerListToolStripMenuItem)
                       c.BtnOk.PerformClick()
                       Dim cs = codes(CType(c.GridControl1.DataSource, DataTable))
                       Assert.Contains("C001", cs)
                       Assert.Equal(want(" where ac_untyp = 'SD'"), cs)
                       Dim s = OpenFrom(Of Suplist)(m.SupplierListToolStripMenuItem)
                       s.BtnOk.PerformClick()
                       Dim ss = codes(CType(s.GridControl1.DataSource, DataTable))
                       Assert.Contains("S001", ss)
                       Assert.Equal(want(" where ac_untyp = 'SC'"), ss)
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub The_search_of_Profit_Centre_picks_a_row_from_the_search_and_hands_the_windows_back()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Try
                       Dim f = OpenFrom(Of ProfitCentre)(m.Profit_Centre)
                       Dim picked As String = Nothing
                       Dim pick As New System.Windows.Forms.Timer With {.Interval = 200}
                       AddHandler pick.Tick, Sub()
                                                 Dim s = Ui.Open(Of Search_FrmNew)()
                                                 If s Is Nothing OrElse Not s.Visible OrElse s.DgvSearch.RowCount = 0 Then Return
                                                 pick.Stop()
                                                 picked = Trim(CStr(s.DgvSearch.GetRowCellValue(0, "PR_COD")))
                                                 ' Enter on the list, as the message loop hands the key to the focused grid.
                                                 s.DgvSearch.Focus()
                                                 Key(s.GridControl1.Controls.OfType(Of DataGridView)().First(), Keys.Enter)
                                             End Sub
                       pick.Start()
                       f.BtnSrch.PerformClick()
                       Ui.Until(Function() picked IsNot Nothing AndAlso Ui.Open(Of Search_FrmNew)() Is Nothing, 20)
                       Application.DoEvents()
                       Assert.Equal(picked, f.TxtCode.Text.Trim())
                       Assert.True(f.Enabled)
                       Assert.True(m.Enabled)
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub A_master_closed_by_its_title_bar_X_leaves_the_main_window_answering()
        Ui.Run(Sub()
                   Dim m = Ui.Login("ADMIN", "admin")
                   Dim f = OpenFrom(Of ProfitCentre)(m.Profit_Centre)
                   ' Mono draws an MDI child's title bar itself; its X calls Close.
                   f.Close()
                   Application.DoEvents()
                   Assert.True(m.Enabled)
                   Assert.DoesNotContain(f, m.MdiChildren)
                   Dim again = OpenFrom(Of ProfitCentre)(m.Profit_Centre)
                   Assert.NotSame(f, again)
                   Assert.True(again.Visible)
                   again.Close()
               End Sub)
    End Sub
End Class
