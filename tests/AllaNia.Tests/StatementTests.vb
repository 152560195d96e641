Imports System.ComponentModel
Imports allaNia

''' <summary>Statements (Accounts menu): the tests' capital, sales and purchase accounts posted
''' through the program's ClassJVFn, the statement shown with BtnOk for the year and read from
''' its grid's table.</summary>
Public Class StatementTests
    ''' <summary>Capital 10000 into cash, a sale of 5000 to C001 and a purchase of 3000 from S001,
    ''' on the tests' own capital, sales and purchase accounts.</summary>
    Private Shared Sub Post()
        ' Account returns early when the code already exists, so each account is made once. Every
        ' call to Post still adds three new journal vouchers, so balances grow with each posting
        ' test, and the assertions compare against Bal and Profit rather than fixed amounts.
        Account("T2CP", "T2 CAPITAL", "CAP")
        Account("T2SA", "T2 SALES", "SA")
        Account("T2PU", "T2 PURCHASE", "PU")
        ' Lines are (code, debit, credit) triples. CASH is debited 10000 and T2CP credited 10000,
        ' so each posting moves T2CP's Bal by -10000. The date falls inside the period Show sets.
        PostJv(New Date(2026, 4, 2), "T2 CAPITAL", "CASH", "10000", "0", "T2CP", "0", "10000")
        ' The sale debits C001 and credits T2SA, and the purchase debits T2PU and credits S001.
        ' Both fall in August 2026, which the dashboard and monthly tests look up as 2026/08.
        PostJv(New Date(2026, 8, 3), "T2 SALE", "C001", "5000", "0", "T2SA", "0", "5000")
        PostJv(New Date(2026, 8, 4), "T2 PURCHASE", "T2PU", "3000", "0", "S001", "0", "3000")
    End Sub

    ''' <summary>
    ''' The grid property is found by name through reflection, public or not, and its DataSource is
    ''' read late-bound. A grid with no source gives Nothing, which the empty schedule test relies
    ''' on. A name the form lacks throws on p.GetValue.
    ''' </summary>
    Private Shared Function Grid(f As Object, Optional name As String = "GridControl1") As DataTable
        Dim p = f.GetType().GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
        Return CType(CallByName(p.GetValue(f), "DataSource", CallType.Get), DataTable)
    End Function

    ''' <summary>
    ''' The period 1 April 2026 to 31 March 2027 is set on whichever of MskDtt and MskDtf the form
    ''' has. BtnOk is then clicked to build the statement, and every form passed in must have a
    ''' BtnOk.
    ''' </summary>
    Private Shared Sub Show(f As Object)
        Dim t = f.GetType()
        Dim fl = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance
        Dim dtt = t.GetProperty("MskDtt", fl)
        ' Value is set late-bound, so any date control with a Value property works here.
        If dtt IsNot Nothing Then CallByName(dtt.GetValue(f), "Value", CallType.Let, New Date(2027, 3, 31))
        Dim dtf = t.GetProperty("MskDtf", fl)
        If dtf IsNot Nothing Then CallByName(dtf.GetValue(f), "Value", CallType.Let, New Date(2026, 4, 1))
        CType(t.GetProperty("BtnOk", fl).GetValue(f), Button).PerformClick()
    End Sub

    ''' <summary>Debit less credit of an account in the year at HO (the statements' default branch), as the ledger holds it.</summary>
    Private Shared Function Bal(code As String) As Double
        ' le_tc '1' adds and any other code subtracts, so a debit balance is positive and a credit
        ' balance negative. For example, one capital posting gives T2CP -10000. Only the upper
        ' date bound is applied, and coalesce gives 0 for an account with no rows.
        Return CDbl(Q("select coalesce(sum(case when le_tc='1' then le_amt else -le_amt end),0) from ledger where le_cod='" & code & "' and le_bc='HO' and le_dt<='2027-03-31'").Rows(0)(0))
    End Function

    ''' <summary>Income less expenditure of the year at branch bc ("" every branch; groups of type 2 and 3), as the ledger holds it.</summary>
    Private Shared Function Profit(Optional bc As String = "HO") As Double
        ' The sign is opposite to Bal: '2' adds and other codes subtract. A bc of "" matches every
        ' row, while any other bc must equal le_bc. If one 5000 credit and one 3000 debit are the
        ' only rows in type 2 and 3 groups, the result is 2000.
        Return CDbl(Q("select coalesce(sum(case when le_tc='2' then le_amt else -le_amt end),0) from ledger l join acmas a on a.ac_cod=l.le_cod join groupmas g on g.gr_cod=a.ac_gc where g.gr_typ in (2,3) and '" & bc & "' in ('', l.le_bc) and l.le_dt<='2027-03-31'").Rows(0)(0))
    End Function

    ''' <summary>The first row whose col is value (and, in a branch-wise table, whose BRANCH is branch).</summary>
    Private Shared Function Row(t As DataTable, col As String, value As String, Optional branch As String = Nothing) As DataRow
        ' Row asserts instead of returning Nothing, so a missing row fails with the whole table in
        ' the message. Cell values are trimmed before comparing, but BRANCH is compared untrimmed.
        Assert.True(t IsNot Nothing, "no table")
        Dim r = t.Rows.Cast(Of DataRow)().FirstOrDefault(Function(x) Convert.ToString(x(col)).Trim() = value AndAlso (branch Is Nothing OrElse x("BRANCH").ToString() = branch))
        Assert.True(r IsNot Nothing, value & " not in" & Environment.NewLine & Dump(t))
        Return r
    End Function

    <Fact>
    Public Sub The_trial_balance_lists_groups_and_accounts_with_balances()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Post()
                   Dim f = OpenFrom(Of TBNew)(m.Trialbalance)
                   ' txtBc limits the statement to branch HO, the same branch Bal filters on.
                   f.txtBc.Text = "HO"
                   Show(f)
                   Dim t = Grid(f)
                   ' The group codes CAP and SA carry s_flg '%', while the tests' accounts are
                   ' plain rows.
                   Assert.Equal("%", Row(t, "Code", "CAP")("s_flg").ToString())
                   Assert.Equal("%", Row(t, "Code", "SA")("s_flg").ToString())
                   Dim cp = Row(t, "Code", "T2CP")
                   Assert.Equal("T2 CAPITAL", cp("Ac_Head").ToString().Trim())
                   ' The trial balance shows credits as positive figures, so T2CP's Credit equals
                   ' the negated, debit-positive Bal.
                   Assert.Equal(-Bal("T2CP"), CDbl(cp("Credit")))
                   Assert.Equal(-Bal("T2CP"), CDbl(cp("CL-Credit")))
                   Assert.Equal(-Bal("T2SA"), CDbl(Row(t, "Code", "T2SA")("CL-Credit")))
                   Assert.Equal(Bal("T2PU"), CDbl(Row(t, "Code", "T2PU")("CL-Debit")))
                   ' Only rows without the '%' flag are summed. Their closing debits and closing
                   ' credits must agree to two decimal places.
                   Dim acs = t.Rows.Cast(Of DataRow)().Where(Function(r) Convert.ToString(r("s_flg")) <> "%").ToList()
                   Assert.Equal(acs.Sum(Function(r) CDbl(r("CL-Debit"))), acs.Sum(Function(r) CDbl(r("CL-Credit"))), 2)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Profit_and_loss_shows_income_expenditure_and_the_net_profit()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Post()
                   Dim f = OpenFrom(Of PNLNew)(m.Pnl)
                   f.txtBc.Text = "HO"
                   Show(f)
                   Dim t = Grid(f)
                   ' Sales sit on the Income side and purchases on Expenditure, each as a positive
                   ' amount. That is why the sales figure is the negated Bal.
                   Dim sa = Row(t, "A/C Head", "T2 SALES")
                   Assert.Equal("Income", sa("Side").ToString())
                   Assert.Equal(-Bal("T2SA"), CDbl(sa("Amount")))
                   Dim pu = Row(t, "A/C Head", "T2 PURCHASE")
                   Assert.Equal("Expenditure", pu("Side").ToString())
                   Assert.Equal(Bal("T2PU"), CDbl(pu("Amount")))
                   ' The last row must be Net Profit and must equal the HO Profit.
                   Dim np = t.Rows(t.Rows.Count - 1)
                   Assert.Equal("Net Profit", np("A/C Head").ToString())
                   Assert.Equal(Profit(), CDbl(np("Amount")), 2)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub The_balance_sheet_balances_with_the_net_profit()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Post()
                   Dim f = OpenFrom(Of BsheetNew)(m.Balancesheet)
                   f.txtBc.Text = "HO"
                   Show(f)
                   Dim t = Grid(f)
                   ' Capital appears positive on the Liabilities side. Cash is matched by its
                   ' account name, CASH ACCOUNT TOWN, not by its code.
                   Dim cp = Row(t, "A/C Head", "T2 CAPITAL")
                   Assert.Equal("Liabilities", cp("Side").ToString())
                   Assert.Equal(-Bal("T2CP"), CDbl(cp("Amount")))
                   Assert.Equal(Bal("CASH"), CDbl(Row(t, "A/C Head", "CASH ACCOUNT TOWN")("Amount")), 2)
                   Assert.Equal(Profit(), CDbl(Row(t, "A/C Head", "Net Profit")("Amount")), 2)
                   ' With Net Profit carried in, the Assets and Liabilities totals must agree to
                   ' two decimals.
                   Dim assets = t.Rows.Cast(Of DataRow)().Where(Function(r) r("Side").ToString() = "Assets").Sum(Function(r) CDbl(r("Amount")))
                   Dim liabilities = t.Rows.Cast(Of DataRow)().Where(Function(r) r("Side").ToString() = "Liabilities").Sum(Function(r) CDbl(r("Amount")))
                   Assert.Equal(assets, liabilities, 2)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Cash_flow_inflows_equal_outflows_with_the_balances()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Post()
                   Dim f = OpenFrom(Of CashFlowNew)(m.CashFlowToolStripMenuItem)
                   ' No branch is set before Show on this form.
                   Show(f)
                   Dim t = Grid(f)
                   ' When fewer than three rows come back, the failure message shows the table as
                   ' text, or "(no table)".
                   Assert.True(t IsNot Nothing AndAlso t.Rows.Count >= 3, Dump(t))
                   Assert.Equal("Opening Balance", t.Rows(0)("Particulars").ToString())
                   Assert.Equal("Closing Balance", t.Rows(t.Rows.Count - 1)("Particulars").ToString())
                   ' Summed over all rows, including the opening and closing balances, Inflow and
                   ' Outflow must match.
                   Assert.Equal(t.Rows.Cast(Of DataRow)().Sum(Function(r) CDbl(r("Inflow"))), t.Rows.Cast(Of DataRow)().Sum(Function(r) CDbl(r("Outflow"))), 2)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Fund_flow_sources_equal_applications_with_the_net_profit()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Post()
                   Dim f = OpenFrom(Of Fundflow)(m.FundFlowToolStripMenuItem)
                   Show(f)
                   Dim t = Grid(f)
                   ' The capital source takes every ledger row of accounts in group CAP, credits
                   ' positive, with no date or branch bound.
                   Dim cap = CDbl(Q("select coalesce(sum(case when le_tc='2' then le_amt else -le_amt end),0) from ledger l join acmas a on a.ac_cod=l.le_cod where a.ac_gc='CAP'").Rows(0)(0))
                   Assert.Equal(cap, CDbl(Row(t, "Code", "CAP")("Source")))
                   ' Net Profit is found by its Particulars text and must equal the HO Profit. All
                   ' Source figures together must then equal all Application figures.
                   Assert.Equal(Profit(), CDbl(Row(t, "Particulars", "Net Profit")("Source")), 2)
                   Assert.Equal(t.Rows.Cast(Of DataRow)().Sum(Function(r) CDbl(r("Source"))), t.Rows.Cast(Of DataRow)().Sum(Function(r) CDbl(r("Application"))), 2)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub The_dashboard_shows_a_month_s_income_expenditure_and_profit()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Post()
                   Dim f = OpenFrom(Of DashBoardFrm)(m.IncomeExpprofit)
                   Show(f)
                   Dim t = Grid(f)
                   ' Month keys read like 2026/08. Income counts credits positive for type 2
                   ' groups, and expenditure counts debits positive for type 3 groups, over that
                   ' calendar month in every branch. These are compared exactly, with no decimal
                   ' tolerance.
                   Dim aug = Row(t, "Month", "2026/08")
                   Dim inc = CDbl(Q("select coalesce(sum(case when le_tc='2' then le_amt else -le_amt end),0) from ledger l join acmas a on a.ac_cod=l.le_cod join groupmas g on g.gr_cod=a.ac_gc where g.gr_typ=2 and l.le_dt>='2026-08-01' and l.le_dt<'2026-09-01'").Rows(0)(0))
                   Dim exp = CDbl(Q("select coalesce(sum(case when le_tc='1' then le_amt else -le_amt end),0) from ledger l join acmas a on a.ac_cod=l.le_cod join groupmas g on g.gr_cod=a.ac_gc where g.gr_typ=3 and l.le_dt>='2026-08-01' and l.le_dt<'2026-09-01'").Rows(0)(0))
                   Assert.Equal(inc, CDbl(aug("Income")))
                   Assert.Equal(exp, CDbl(aug("Expenditure")))
                   Assert.Equal(inc - exp, CDbl(aug("Profit")))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_schedule_lists_the_accounts_under_a_group()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Post()
                   Dim f = OpenFrom(Of SCHNew)(m.SchedulesToolStripMenuItem)
                   ' The schedule is for group CUA. CA comes back as a '%' row, CASH and C001 show
                   ' their debit balances, and S001 must not appear.
                   f.TxtSch.Text = "CUA"
                   Show(f)
                   Dim t = Grid(f)
                   Assert.Equal("%", Row(t, "Code", "CA")("s_flg").ToString())
                   Assert.Equal(Bal("CASH"), CDbl(Row(t, "Code", "CASH")("Debit")), 2)
                   Assert.Equal(Bal("C001"), CDbl(Row(t, "Code", "C001")("Debit")), 2)
                   Assert.DoesNotContain(t.Rows.Cast(Of DataRow)(), Function(r) r("Code").ToString().Trim() = "S001")
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub A_schedule_without_a_group_shows_nothing()
        Ui.Run(Sub()
                   Dim m = Admin()
                   ' Nothing is posted here. With an empty group, BtnOk leaves the grid without a
                   ' DataSource, so Grid returns Nothing, and the button stays enabled.
                   Dim f = OpenFrom(Of SCHNew)(m.SchedulesToolStripMenuItem)
                   f.TxtSch.Text = ""
                   Show(f)
                   Assert.Null(Grid(f))
                   Assert.True(f.BtnOk.Enabled)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Branch_profit_and_loss_ends_with_the_net_profit()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Post()
                   Dim f = OpenFrom(Of BRPNL)(m.MPnl)
                   Show(f)
                   ' The pivot grid is read by its own property name. Here the sales CLB equals
                   ' Bal directly, so a credit balance shows as negative. Net Profit is compared
                   ' with Profit over every branch.
                   Dim t = Grid(f, "PivotGridControl1")
                   Assert.Equal(Bal("T2SA"), CDbl(Row(t, "AC_NM", "T2 SALES")("CLB")))
                   Assert.Equal(Profit(""), CDbl(Row(t, "AC_NM", "Net Profit")("CLB")), 2)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Branch_balances_show_opening_debit_credit_and_closing()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Post()
                   Dim f = OpenFrom(Of BRBALNEW)(m.MtyUnitTb)
                   Show(f)
                   Dim t = Grid(f, "PivotGridControl1")
                   ' For T2 CAPITAL, CLB must equal the debit-positive Bal and also OPB plus DEBIT
                   ' less CREDIT.
                   Dim cp = Row(t, "AC_NM", "T2 CAPITAL")
                   Assert.Equal(Bal("T2CP"), CDbl(cp("CLB")))
                   Assert.Equal(CDbl(cp("OPB")) + CDbl(cp("DEBIT")) - CDbl(cp("CREDIT")), CDbl(cp("CLB")))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub The_consolidated_balance_sheet_carries_the_net_profit()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Post()
                   Dim f = OpenFrom(Of BRBSHEET)(m.BalanceSheetConsolidatedToolStripMenuItem)
                   Show(f)
                   Dim t = Grid(f, "PivotGridControl1")
                   ' Rows here are per branch, so Row also matches BRANCH HEAD OFFICE. Capital
                   ' shows as the negated Bal, the opposite sign from the branch balances form.
                   Assert.Equal(-Bal("T2CP"), CDbl(Row(t, "AC_NM", "T2 CAPITAL", "HEAD OFFICE")("CLB")))
                   Assert.Equal(Profit(), CDbl(Row(t, "AC_NM", "Net Profit", "HEAD OFFICE")("CLB")), 2)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Monthly_profit_and_loss_puts_a_sale_in_its_month()
        Ui.Run(Sub()
                   Dim m = Admin()
                   Post()
                   Dim f = OpenFrom(Of MTHPNL)(m.MonthwiseProfitAndLossToolStripMenuItem)
                   Show(f)
                   Dim t = Grid(f, "PivotGridControl1")
                   ' Single fails when T2 SALES has no row, or more than one, for 2026/08. CLB can
                   ' equal the whole HO balance only because every T2SA posting falls in August.
                   Dim sa = t.Rows.Cast(Of DataRow)().Single(Function(r) r("AC_NM").ToString() = "T2 SALES" AndAlso r("MTH").ToString() = "2026/08")
                   Assert.Equal(Bal("T2SA"), CDbl(sa("CLB")))
                   f.Close()
               End Sub)
    End Sub
End Class
