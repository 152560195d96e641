' Stand-in for the DBService web service: the web methods of the financial statements and the
' management reports (schedules, trial balance, profit and loss, balance sheet, their multi-unit,
' consolidated and month-wise forms, the profit-centre report, cash flow, fund flow and the income,
' expenditure and profit dash board), which read the ledger table of
' sql/accounts.vouchers.sql with the accounts (acmas), groups (groupmas), branches (brmas), business
' units (bunit) and profit centres (profit) of sql/accounts.sql. A group's gr_typ is the Group
' Master's type: 0 asset, 1 liability, 2 income, 3 expenditure; a balance is sum(le_amt * le_trn),
' debit positive.
Imports System.Globalization
Imports System.Xml
Imports Npgsql

Namespace allaNia.DBService
Partial Public Class DBService

    ''' <summary>A date as the statements send it (yyyy-MM-dd or yyyy/MM/dd).</summary>
    Private Function StmDate(ByVal S As String) As DateTime
        Dim D As DateTime
        If DateTime.TryParseExact(Trim(S), New String() {"yyyy-MM-dd", "yyyy/MM/dd", "dd/MM/yyyy", "yyyy-MM-ddTHH:mm:ss"},
                CultureInfo.InvariantCulture, DateTimeStyles.None, D) Then Return D
        Return DateTime.Parse(S, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' The branches a statement asks for: one code, "" for every branch (Nothing), or the client's
    ''' list (DataTable.WriteXml of BRCOD rows).
    ''' </summary>
    Private Function StmBranches(ByVal Brcod As String) As String()
        Brcod = Trim(Brcod)
        If Brcod = "" Then Return Nothing
        If Not Brcod.StartsWith("<") Then Return New String() {UCase(Brcod)}
        Dim Codes As New List(Of String)
        Dim Doc As New XmlDocument
        Doc.LoadXml(Brcod)
        For Each N As XmlNode In Doc.GetElementsByTagName("BRCOD")
            If Trim(N.InnerText) <> "" Then Codes.Add(UCase(Trim(N.InnerText)))
        Next
        Return Codes.ToArray()
    End Function

    ''' <summary>
    ''' Per account (and per By: "" none, "branch", "unit" or "month") its group, the balance of the
    ''' lines before PeriodFrom (opb) and the debits (dr) and credits (cr) from PeriodFrom to ToDt;
    ''' in branches Bcs (Nothing every branch), business unit Unit (0 every unit), under group Grp
    ''' and its sub-groups ("" every group).
    ''' </summary>
    Private Function StmSums(ByVal Cn As NpgsqlConnection, ByVal PeriodFrom As DateTime, ByVal ToDt As DateTime, ByVal Bcs() As String,
            ByVal Unit As Integer, ByVal Grp As String, ByVal By As String) As DataTable
        Dim ByCol As String = ""
        Select Case By
            Case "branch" : ByCol = "coalesce(b.br_nm, l.le_bc)"
            Case "unit" : ByCol = "coalesce(u.bu_nm, '')"
            Case "month" : ByCol = "to_char(l.le_dt, 'YYYY/MM')"
        End Select
        Dim Sql As String = "with recursive sub as (select gr_cod from groupmas where gr_cod = @grp " &
            "union select c.gr_cod from groupmas c join sub on c.gr_und = sub.gr_cod) " &
            "select a.ac_cod, a.ac_nm, a.ac_pl, a.ac_gc, coalesce(g.gr_nm, a.ac_gc) as gr_nm, coalesce(g.gr_sn, 0) as gr_sn, " &
            "coalesce(g.gr_typ, 0) as gr_typ, " & If(ByCol = "", "''", ByCol) & " as by_key, coalesce(max(u.bu_nm), '') as bu_nm, " &
            "coalesce(sum(case when l.le_dt < @f then l.le_amt * l.le_trn else 0 end), 0) as opb, " &
            "coalesce(sum(case when l.le_dt >= @f and l.le_trn > 0 then l.le_amt else 0 end), 0) as dr, " &
            "coalesce(sum(case when l.le_dt >= @f and l.le_trn < 0 then l.le_amt else 0 end), 0) as cr " &
            "from ledger l join acmas a on a.ac_id = l.le_acid left join groupmas g on g.gr_cod = a.ac_gc " &
            "left join brmas b on b.br_cod = l.le_bc left join bunit u on u.bu_cod = b.br_bunit " &
            "where l.le_dt < @t and (cast(@bcs as citext[]) is null or l.le_bc = any(cast(@bcs as citext[]))) " &
            "and (@unit = 0 or b.br_bunit = @unit) and (@grp = '' or a.ac_gc in (select gr_cod from sub)) " &
            "group by a.ac_cod, a.ac_nm, a.ac_pl, a.ac_gc, g.gr_nm, g.gr_sn, g.gr_typ" & If(ByCol = "", "", ", " & ByCol) & " " &
            "order by coalesce(g.gr_sn, 0), a.ac_gc, a.ac_cod"
        Return Fill(Cn, Sql, "", New Object() {"f", PeriodFrom, "t", ToDt.AddDays(1), "bcs", Bcs, "unit", Unit, "grp", UCase(Trim(Grp))}).Tables(0)
    End Function

    ''' <summary>The group codes of the sales and purchase accounts in the settings (sy_sa, sy_pr).</summary>
    Private Function StmTradingGroups(ByVal Cn As NpgsqlConnection) As String()
        Dim Ds As DataSet = Fill(Cn, "select coalesce(sy_sa, ''), coalesce(sy_pr, '') from sysc limit 1", "", New Object() {})
        If Ds.Tables(0).Rows.Count = 0 Then Return New String() {}
        Return New String() {UCase(Trim(Ds.Tables(0).Rows(0)(0).ToString())), UCase(Trim(Ds.Tables(0).Rows(0)(1).ToString()))}
    End Function

    Private Function StmBalance(ByVal R As DataRow) As Double
        Return CDbl(R("opb")) + CDbl(R("dr")) - CDbl(R("cr"))
    End Function

    Private Function StmIsPnl(ByVal R As DataRow) As Boolean
        Return CInt(R("gr_typ")) = 2 OrElse CInt(R("gr_typ")) = 3
    End Function

#Region "Schedules and trial balance"
    ''' <summary>
    ''' The schedule of group Code (its accounts and those of its sub-groups): per account its
    ''' group (grcod, grnm) and its net amount (debit, debit positive), cumulative (C 1: all lines
    ''' to ToDt) or of the period FromDt to ToDt.
    ''' </summary>
    Public Function fvGetSchedules(ByVal sC As String, ByVal C As Integer, ByVal Acs As String, ByVal FromDt As String, ByVal ToDt As String, ByRef Brcod As String, ByVal Code As String, ByVal G As String) As DataSet
        Dim Sums As DataTable
        Using Cn As NpgsqlConnection = Connect(sC)
            Sums = StmSums(Cn, StmDate(FromDt), StmDate(ToDt), StmBranches(Brcod), 0, If(Trim(Code) = "", "-", Code), "")
        End Using
        Dim T As New DataTable("Table")
        T.Columns.Add("grcod", GetType(String))
        T.Columns.Add("grnm", GetType(String))
        T.Columns.Add("accod", GetType(String))
        T.Columns.Add("acnm", GetType(String))
        T.Columns.Add("acpl", GetType(String))
        T.Columns.Add("debit", GetType(Double))
        For Each R As DataRow In Sums.Rows
            Dim Amt As Double = CDbl(R("dr")) - CDbl(R("cr"))
            If C = 1 Then Amt += CDbl(R("opb"))
            T.Rows.Add(R("ac_gc"), R("gr_nm"), R("ac_cod"), R("ac_nm"), R("ac_pl"), Math.Round(Amt, 2))
        Next
        Dim Ds As New DataSet
        Ds.Tables.Add(T)
        Return Ds
    End Function

    ''' <summary>
    ''' The trial balance under group G ("" every group): per account its group and its opening
    ''' balance (before the period), the period's debits and credits and its closing balance. The
    ''' period starts at Acs when cumulative (C 1), else at FromDt, and ends at ToDt.
    ''' </summary>
    Public Function fvGetTb(ByVal sConnStr As String, ByVal C As Integer, ByVal Acs As String, ByVal FromDt As String, ByVal ToDt As String, ByRef Brcod As String, ByVal G As String) As DataSet
        Dim Sums As DataTable
        Using Cn As NpgsqlConnection = Connect(sConnStr)
            Sums = StmSums(Cn, StmDate(If(C = 1, Acs, FromDt)), StmDate(ToDt), StmBranches(Brcod), 0, G, "")
        End Using
        Dim T As New DataTable("Table")
        For Each Nm As String In New String() {"grcod", "grnm", "accod", "acnm", "acpl"}
            T.Columns.Add(Nm, GetType(String))
        Next
        For Each Nm As String In New String() {"opb", "debit", "credit", "clb"}
            T.Columns.Add(Nm, GetType(Double))
        Next
        For Each R As DataRow In Sums.Rows
            T.Rows.Add(R("ac_gc"), R("gr_nm"), R("ac_cod"), R("ac_nm"), R("ac_pl"), Math.Round(CDbl(R("opb")), 2), Math.Round(CDbl(R("dr")), 2),
                Math.Round(CDbl(R("cr")), 2), Math.Round(StmBalance(R), 2))
        Next
        Dim Ds As New DataSet
        Ds.Tables.Add(T)
        Return Ds
    End Function

    ''' <summary>The trial balance per branch (BRANCH) of business unit Unit (0 every unit).</summary>
    Public Function Rpt_BranchBal(ByVal sConnStr As String, ByVal Unit As Integer, ByVal Dtf As String, ByVal ToDt As String, ByVal Wusr As String, ByVal Wpwd As String) As DataSet
        Return StmUnitBal(sConnStr, Unit, Dtf, ToDt, "branch")
    End Function

    ''' <summary>The trial balance per business unit (in the BRANCH column) of unit Unit (0 every unit).</summary>
    Public Function Rpt_BunitBal(ByVal sConnStr As String, ByVal Unit As Integer, ByVal Dtf As String, ByVal ToDt As String, ByVal Wusr As String, ByVal Wpwd As String) As DataSet
        Return StmUnitBal(sConnStr, Unit, Dtf, ToDt, "unit")
    End Function

    Private Function StmUnitBal(ByVal sConnStr As String, ByVal Unit As Integer, ByVal Dtf As String, ByVal ToDt As String, ByVal By As String) As DataSet
        Dim Sums As DataTable
        Using Cn As NpgsqlConnection = Connect(sConnStr)
            Sums = StmSums(Cn, StmDate(Dtf), StmDate(ToDt), Nothing, Unit, "", By)
        End Using
        Dim T As New DataTable("Table")
        For Each Nm As String In New String() {"ac_gc", "AC_NM", "BRANCH"}
            T.Columns.Add(Nm, GetType(String))
        Next
        For Each Nm As String In New String() {"OPB", "DEBIT", "CREDIT", "CLB"}
            T.Columns.Add(Nm, GetType(Double))
        Next
        For Each R As DataRow In Sums.Rows
            T.Rows.Add(R("gr_nm"), Trim(R("ac_nm").ToString()), R("by_key"), Math.Round(CDbl(R("opb")), 2), Math.Round(CDbl(R("dr")), 2),
                Math.Round(CDbl(R("cr")), 2), Math.Round(StmBalance(R), 2))
        Next
        Dim Ds As New DataSet
        Ds.Tables.Add(T)
        Return Ds
    End Function
#End Region

#Region "Profit and loss, balance sheet"
    ''' <summary>
    ''' A statement table: t_tc side ("1" debit: assets or expenditure, "2" credit: liabilities or
    ''' income), t_lgnm group, t_ldes account or result line, t_lamt amount (positive on its own
    ''' side), t_gsn group order, lbu_nm unit and lbr_nm branch of the consolidated sheet.
    ''' </summary>
    Private Function StmTable() As DataTable
        Dim T As New DataTable("Table")
        For Each Nm As String In New String() {"t_tc", "t_lgnm", "t_ldes"}
            T.Columns.Add(Nm, GetType(String))
        Next
        T.Columns.Add("t_lamt", GetType(Double))
        T.Columns.Add("t_gsn", GetType(Integer))
        T.Columns.Add("lbu_nm", GetType(String))
        T.Columns.Add("lbr_nm", GetType(String))
        Return T
    End Function

    ''' <summary>Adds the accounts of Rows (P&amp;L ones when Pnl) to T and returns their net balance.</summary>
    Private Function StmLines(ByVal T As DataTable, ByVal Rows As IEnumerable(Of DataRow), ByVal Pnl As Boolean, ByVal Cum As Boolean,
            ByVal Bu As String, ByVal Br As String) As Double
        Dim Net As Double = 0
        For Each R As DataRow In Rows
            If StmIsPnl(R) <> Pnl Then Continue For
            Dim Bal As Double = CDbl(R("dr")) - CDbl(R("cr"))
            If Cum Then Bal += CDbl(R("opb"))
            If Math.Abs(Bal) < 0.005 Then Continue For
            Net += Bal
            T.Rows.Add(If(Bal > 0, "1", "2"), R("gr_nm"), Trim(Trim(R("ac_nm").ToString()) & " " & Trim(R("ac_pl").ToString())),
                Math.Round(Math.Abs(Bal), 2), R("gr_sn"), Bu, Br)
        Next
        Return Net
    End Function

    ''' <summary>
    ''' The profit and loss account of FromDt to ToDt (C 1: every line to ToDt) in branch Brcod:
    ''' the income and expenditure accounts on their sides and the Net Profit (or Net Loss) that
    ''' balances the account.
    ''' </summary>
    Public Function fvGetPNL(ByVal sConnStr As String, ByVal C As Integer, ByVal FromDt As String, ByVal ToDt As String, ByRef Brcod As String, ByVal Opt As String) As DataSet
        Dim Sums As DataTable
        Using Cn As NpgsqlConnection = Connect(sConnStr)
            Sums = StmSums(Cn, StmDate(FromDt), StmDate(ToDt), StmBranches(Brcod), 0, "", "")
        End Using
        Dim T As DataTable = StmTable()
        Dim Net As Double = StmLines(T, Sums.Rows.Cast(Of DataRow)(), True, C = 1, "", "")
        T.Rows.Add(If(Net <= 0, "1", "2"), If(Net <= 0, "Net Profit", "Net Loss"), If(Net <= 0, "Net Profit", "Net Loss"),
            Math.Round(Math.Abs(Net), 2), 9999, "", "")
        Dim Ds As New DataSet
        Ds.Tables.Add(T)
        Return Ds
    End Function

    ''' <summary>
    ''' The balance sheet as on ToDt (C 1: every line from the books' start; else the lines from
    ''' FromDt) in branch Brcod, under group GRPCOD ("" every group): the asset and liability
    ''' accounts on their sides with the Net Profit (liabilities) or Net Loss (assets) of the
    ''' income and expenditure accounts.
    ''' </summary>
    Public Function fvGetBsheet(ByVal sConnStr As String, ByVal C As Integer, ByVal ACDTF As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal GRPCOD As String) As DataSet
        Dim Sums As DataTable
        Using Cn As NpgsqlConnection = Connect(sConnStr)
            Sums = StmSums(Cn, StmDate(If(C = 1, ACDTF, FromDt)), StmDate(ToDt), StmBranches(Brcod), 0, GRPCOD, "")
        End Using
        Dim T As DataTable = StmTable()
        StmSheet(T, Sums.Rows.Cast(Of DataRow)(), C = 1, "", "")
        Dim Ds As New DataSet
        Ds.Tables.Add(T)
        Return Ds
    End Function

    ''' <summary>The balance sheet lines of Rows with their Net Profit or Net Loss line.</summary>
    Private Sub StmSheet(ByVal T As DataTable, ByVal Rows As IEnumerable(Of DataRow), ByVal Cum As Boolean, ByVal Bu As String, ByVal Br As String)
        StmLines(T, Rows, False, Cum, Bu, Br)
        Dim Net As Double = 0
        For Each R As DataRow In Rows
            If StmIsPnl(R) Then Net += CDbl(R("dr")) - CDbl(R("cr")) + If(Cum, CDbl(R("opb")), 0)
        Next
        If Math.Abs(Net) >= 0.005 Then
            T.Rows.Add(If(Net < 0, "2", "1"), If(Net < 0, "Net Profit", "Net Loss"), If(Net < 0, "Net Profit", "Net Loss"),
                Math.Round(Math.Abs(Net), 2), 9999, Bu, Br)
        End If
    End Sub

    ''' <summary>
    ''' The consolidated balance sheet: the balance sheet of each branch (lbr_nm) with its business
    ''' unit (lbu_nm), of unit Unit (0 every unit).
    ''' </summary>
    Public Function fvGetBRBsheet(ByVal sConnStr As String, ByVal C As Integer, ByVal ACDTF As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Unit As Integer) As DataSet
        Dim Sums As DataTable
        Using Cn As NpgsqlConnection = Connect(sConnStr)
            Sums = StmSums(Cn, StmDate(If(C = 1, ACDTF, FromDt)), StmDate(ToDt), Nothing, Unit, "", "branch")
        End Using
        Dim T As DataTable = StmTable()
        Dim Branches As New List(Of String)
        For Each R As DataRow In Sums.Rows
            If Not Branches.Contains(R("by_key").ToString()) Then Branches.Add(R("by_key").ToString())
        Next
        For Each Br As String In Branches
            Dim Rows() As DataRow = Sums.Select("by_key = '" & Br.Replace("'", "''") & "'")
            StmSheet(T, Rows, C = 1, Rows(0)("bu_nm").ToString(), Br)
        Next
        Dim Ds As New DataSet
        Ds.Tables.Add(T)
        Return Ds
    End Function

    ''' <summary>
    ''' The month-wise profit and loss of the branches in brcod (the client's BRCOD list): per
    ''' group (ac_gc) and account (AC_NM) its amount (CLB, debit positive) in each month (MTH).
    ''' </summary>
    Public Function Rpt_MTHPNL(ByVal sConnStr As String, ByVal brcod As String, ByVal Dtf As String, ByVal ToDt As String, ByVal Wusr As String, ByVal Wpwd As String) As DataSet
        Using Cn As NpgsqlConnection = Connect(sConnStr)
            Return StmPnlBy(StmSums(Cn, StmDate(Dtf), StmDate(ToDt), StmBranches(brcod), 0, "", "month"), StmTradingGroups(Cn), "MTH")
        End Using
    End Function

    ''' <summary>The profit and loss per branch (BRANCH) of business unit Unit (0 every unit).</summary>
    Public Function Rpt_BranchPNL(ByVal sConnStr As String, ByVal Unit As Integer, ByVal Dtf As String, ByVal ToDt As String, ByVal Wusr As String, ByVal Wpwd As String) As DataSet
        Using Cn As NpgsqlConnection = Connect(sConnStr)
            Return StmPnlBy(StmSums(Cn, StmDate(Dtf), StmDate(ToDt), Nothing, Unit, "", "branch"), StmTradingGroups(Cn), "BRANCH")
        End Using
    End Function

    ''' <summary>The profit and loss per business unit (in the BRANCH column) of unit Unit (0 every unit).</summary>
    Public Function Rpt_BunitPNL(ByVal sConnStr As String, ByVal Unit As Integer, ByVal Dtf As String, ByVal ToDt As String, ByVal Wusr As String, ByVal Wpwd As String) As DataSet
        Using Cn As NpgsqlConnection = Connect(sConnStr)
            Return StmPnlBy(StmSums(Cn, StmDate(Dtf), StmDate(ToDt), Nothing, Unit, "", "unit"), StmTradingGroups(Cn), "BRANCH")
        End Using
    End Function

    ''' <summary>
    ''' The income and expenditure accounts of Sums per its by_key (in column Key): group (ac_gc),
    ''' account (AC_NM) and amount of the period (CLB, debit positive), with per key the Gross
    ''' Profit over the sales and purchase groups of the settings and the Net Profit (income less
    ''' expenditure). SLNO (group order) and GR_SN (line order) keep the lines in order.
    ''' </summary>
    Private Function StmPnlBy(ByVal Sums As DataTable, ByVal Trading() As String, ByVal Key As String) As DataSet
        Dim T As New DataTable("Table")
        For Each Nm As String In New String() {"ac_gc", "AC_NM", Key}
            T.Columns.Add(Nm, GetType(String))
        Next
        T.Columns.Add("CLB", GetType(Double))
        T.Columns.Add("SLNO", GetType(Integer))
        T.Columns.Add("GR_SN", GetType(Integer))
        Dim Gross As New SortedDictionary(Of String, Double)
        Dim Net As New SortedDictionary(Of String, Double)
        Dim Sn As Integer = 0
        For Each R As DataRow In Sums.Rows
            If Not StmIsPnl(R) Then Continue For
            Dim K As String = R("by_key").ToString()
            Dim Amt As Double = CDbl(R("dr")) - CDbl(R("cr"))
            Sn += 1
            T.Rows.Add(R("gr_nm"), Trim(R("ac_nm").ToString()), K, Math.Round(Amt, 2), CInt(R("gr_sn")), Sn)
            If Not Net.ContainsKey(K) Then Net(K) = 0 : Gross(K) = 0
            Net(K) -= Amt
            If Array.IndexOf(Trading, UCase(Trim(R("ac_gc").ToString()))) >= 0 Then Gross(K) -= Amt
        Next
        For Each K As String In Net.Keys
            T.Rows.Add("Gross Profit", "Gross Profit", K, Math.Round(Gross(K), 2), 9998, 9998)
            T.Rows.Add("Net Profit", "Net Profit", K, Math.Round(Net(K), 2), 9999, 9999)
        Next
        Dim Ds As New DataSet
        Ds.Tables.Add(T)
        Return Ds
    End Function
#End Region

#Region "Profit centres"
    ' The income (credit) and expenditure (debit) lines of the income and expenditure accounts
    ' with their profit centre.
    Private Const ProfitCentreLines As String = "from ledger l join acmas a on a.ac_id = l.le_acid join groupmas g on g.gr_cod = a.ac_gc " &
        "left join profit p on p.pr_id = l.le_prid or (l.le_prid is null and p.pr_cod = l.le_pc) " &
        "where g.gr_typ in (2, 3) and l.le_dt >= @f and l.le_dt < @t and (@bc = '' or l.le_bc = @bc) "

    ''' <summary>The profit centre report's lines: per line its profit centre, date, voucher, account, income and expense.</summary>
    Public Function fvGetProIncExpReg(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String) As DataSet
        Return GetDataSet(Scon, "select coalesce(p.pr_nm, 'NONE') as ""ProfitCentre"", to_char(l.le_dt, 'DD/MM/YYYY') as ""Date"", " &
            "l.le_vtyp || ' ' || l.le_vn as ""VouNo"", a.ac_nm as ""Account"", " &
            "case when l.le_trn < 0 then l.le_amt else 0 end as ""Income"", case when l.le_trn > 0 then l.le_amt else 0 end as ""Expense"" " &
            ProfitCentreLines & "order by 1, l.le_dt, l.le_vtyp, l.le_vn, l.le_sn",
            "f", StmDate(Dtfr), "t", StmDate(Dtto).AddDays(1), "bc", UCase(Trim(Brcod)))
    End Function

    ''' <summary>The profit centre report's summary: per profit centre its income and expense.</summary>
    Public Function fvGetProIncExpRegSummary(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String) As DataSet
        Return GetDataSet(Scon, "select coalesce(p.pr_nm, 'NONE') as ""ProfitCentre"", " &
            "sum(case when l.le_trn < 0 then l.le_amt else 0 end) as ""Income"", sum(case when l.le_trn > 0 then l.le_amt else 0 end) as ""Expense"" " &
            ProfitCentreLines & "group by 1 order by 1",
            "f", StmDate(Dtfr), "t", StmDate(Dtto).AddDays(1), "bc", UCase(Trim(Brcod)))
    End Function
#End Region

#Region "Cash flow and fund flow"
    ' The cash and bank accounts: those under the settings' bank group (sy_ba) and the group of its cash
    ' account (sy_ca, an account code), and their sub-groups.
    Private Const CashAccounts As String = "with recursive cg as (select gr_cod from groupmas where gr_cod in " &
        "(select sy_ca from sysc union select sy_ba from sysc union select ac_gc from acmas where ac_cod in (select sy_ca from sysc)) " &
        "union select c.gr_cod from groupmas c join cg on c.gr_und = cg.gr_cod), " &
        "cash as (select ac_id from acmas where ac_gc in (select gr_cod from cg)) "

    ' The lines of the other accounts of the vouchers that moved cash or bank between the dates in
    ' the branch (@bc "" every branch), with the cash that each brought in (flow: a credit to the
    ' other account is cash in).
    Private Const CashFlowLines As String = CashAccounts &
        ", v as (select distinct le_vtyp, le_vn from ledger where le_acid in (select ac_id from cash) and le_dt >= @f and le_dt < @t " &
        "and (@bc = '' or le_bc = @bc)) " &
        "select l.le_dt, l.le_vtyp, l.le_vn, l.le_sn, a.ac_cod, a.ac_nm, a.ac_gc, coalesce(g.gr_nm, a.ac_gc) as gr_nm, coalesce(g.gr_sn, 0) as gr_sn, " &
        "-(l.le_amt * l.le_trn) as flow from ledger l join v on v.le_vtyp = l.le_vtyp and v.le_vn = l.le_vn " &
        "join acmas a on a.ac_id = l.le_acid left join groupmas g on g.gr_cod = a.ac_gc " &
        "where l.le_acid not in (select ac_id from cash) "

    ''' <summary>The cash and bank balance before FromDt (Opening Balance, inflow) and to ToDt (Closing Balance, outflow).</summary>
    Public Function FvGetCASHFLOWSUM(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal WsName As String, ByVal WsPwd As String) As DataSet
        Return GetDataSet(sConnStr, CashAccounts & "select '' as grcod, 'Opening Balance' as grnm, " &
            "coalesce(sum(case when le_dt < @f then le_amt * le_trn else 0 end), 0) as inflow, 0.0 as outflow from ledger " &
            "where le_acid in (select ac_id from cash) and (@bc = '' or le_bc = @bc) " &
            "union all select '', 'Closing Balance', 0.0, coalesce(sum(le_amt * le_trn), 0) from ledger " &
            "where le_acid in (select ac_id from cash) and le_dt < @t and (@bc = '' or le_bc = @bc)",
            "f", StmDate(FromDt), "t", StmDate(ToDt).AddDays(1), "bc", UCase(Trim(Brcod)))
    End Function

    ''' <summary>The cash that came in (inflow) and went out (outflow) between the dates, per group of the other accounts.</summary>
    Public Function FvGetCASHFLOWGROUP(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal WsName As String, ByVal WsPwd As String) As DataSet
        Return GetDataSet(sConnStr, "select ac_gc as grcod, gr_nm as grnm, sum(case when flow > 0 then flow else 0 end) as inflow, " &
            "sum(case when flow < 0 then -flow else 0 end) as outflow from (" & CashFlowLines & ") x group by ac_gc, gr_nm, gr_sn order by gr_sn, ac_gc",
            "f", StmDate(FromDt), "t", StmDate(ToDt).AddDays(1), "bc", UCase(Trim(Brcod)))
    End Function

    ''' <summary>The cash flow of group gRCod per account.</summary>
    Public Function FvGetCASHFLOWSCH(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal gRCod As String, ByVal WsName As String, ByVal WsPwd As String) As DataSet
        Return GetDataSet(sConnStr, "select ac_cod as accod, ac_nm as acnm, sum(case when flow > 0 then flow else 0 end) as inflow, " &
            "sum(case when flow < 0 then -flow else 0 end) as outflow from (" & CashFlowLines & ") x where ac_gc = @gr group by ac_cod, ac_nm order by ac_cod",
            "f", StmDate(FromDt), "t", StmDate(ToDt).AddDays(1), "bc", UCase(Trim(Brcod)), "gr", UCase(Trim(gRCod)))
    End Function

    ''' <summary>The cash flow of account LECod line by line, with its voucher (s_vtyp, s_vou).</summary>
    Public Function FvGetCASHFLOWLED(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal LECod As String, ByVal WsName As String, ByVal WsPwd As String) As DataSet
        Return GetDataSet(sConnStr, "select to_char(le_dt, 'DD/MM/YYYY') as ""Date"", le_vtyp || ' ' || le_vn as ""VouNo"", " &
            "case when flow > 0 then flow else 0 end as ""Inflow"", case when flow < 0 then -flow else 0 end as ""Outflow"", " &
            "le_vtyp as s_vtyp, le_vn as s_vou from (" & CashFlowLines & ") x where ac_cod = @cod order by le_dt, le_vtyp, le_vn, le_sn",
            "f", StmDate(FromDt), "t", StmDate(ToDt).AddDays(1), "bc", UCase(Trim(Brcod)), "cod", UCase(Trim(LECod)))
    End Function

    ''' <summary>
    ''' The balance sheet accounts between the dates, per key (group or account): balance before
    ''' FromDt (opb), to ToDt (clb), and the change as a source of funds (a debit balance that fell
    ''' or a credit one that grew) or an application.
    ''' </summary>
    Private Function StmFundFlow(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Grcod As String) As DataSet
        Dim Sums As DataTable
        Using Cn As NpgsqlConnection = Connect(sConnStr)
            Sums = StmSums(Cn, StmDate(FromDt), StmDate(ToDt), StmBranches(Brcod), 0, Grcod, "")
        End Using
        Dim T As New DataTable("Table")
        For Each Nm As String In New String() {"grcod", "grnm", "accod", "acnm"}
            T.Columns.Add(Nm, GetType(String))
        Next
        For Each Nm As String In New String() {"opb", "clb", "source", "application"}
            T.Columns.Add(Nm, GetType(Double))
        Next
        For Each R As DataRow In Sums.Rows
            If StmIsPnl(R) Then Continue For
            Dim Chg As Double = CDbl(R("dr")) - CDbl(R("cr"))
            T.Rows.Add(R("ac_gc"), R("gr_nm"), R("ac_cod"), Trim(R("ac_nm").ToString()), Math.Round(CDbl(R("opb")), 2), Math.Round(StmBalance(R), 2),
                Math.Round(If(Chg < 0, -Chg, 0), 2), Math.Round(If(Chg > 0, Chg, 0), 2))
        Next
        Dim Ds As New DataSet
        Ds.Tables.Add(T)
        Return Ds
    End Function

    ''' <summary>The fund flow per balance sheet group (grcod, grnm, opb, clb, source, application).</summary>
    Public Function FvGetFUNDFLOWGRP(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal WsName As String, ByVal WsPwd As String) As DataSet
        Dim Acs As DataTable = StmFundFlow(sConnStr, FromDt, ToDt, Brcod, "").Tables(0)
        Dim T As DataTable = Acs.Clone()
        T.Columns.Remove("accod")
        T.Columns.Remove("acnm")
        For Each R As DataRow In Acs.Rows
            Dim Found() As DataRow = T.Select("grcod = '" & R("grcod").ToString().Replace("'", "''") & "'")
            If Found.Length = 0 Then
                T.Rows.Add(R("grcod"), R("grnm"), 0, 0, 0, 0)
                Found = T.Select("grcod = '" & R("grcod").ToString().Replace("'", "''") & "'")
            End If
            For Each Nm As String In New String() {"opb", "clb"}
                Found(0)(Nm) = CDbl(Found(0)(Nm)) + CDbl(R(Nm))
            Next
        Next
        For Each R As DataRow In T.Rows
            Dim Chg As Double = CDbl(R("clb")) - CDbl(R("opb"))
            R("source") = Math.Round(If(Chg < 0, -Chg, 0), 2)
            R("application") = Math.Round(If(Chg > 0, Chg, 0), 2)
        Next
        Dim Ds As New DataSet
        Ds.Tables.Add(T)
        Return Ds
    End Function

    ''' <summary>The fund flow of group Grcod and its sub-groups per account.</summary>
    Public Function FvGetFUNDFLOWSCH(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Grcod As String, ByVal WsName As String, ByVal WsPwd As String) As DataSet
        Return StmFundFlow(sConnStr, FromDt, ToDt, Brcod, If(Trim(Grcod) = "", "-", Grcod))
    End Function

    ''' <summary>
    ''' The result of the period's income and expenditure: Net Profit as a source of funds or Net
    ''' Loss as an application (grcod "", grnm, opb 0, clb the result, source, application).
    ''' </summary>
    Public Function FvGetFUNDFLOWSUM(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal WsName As String, ByVal WsPwd As String) As DataSet
        Dim Sums As DataTable
        Using Cn As NpgsqlConnection = Connect(sConnStr)
            Sums = StmSums(Cn, StmDate(FromDt), StmDate(ToDt), StmBranches(Brcod), 0, "", "")
        End Using
        Dim Net As Double = 0
        For Each R As DataRow In Sums.Rows
            If StmIsPnl(R) Then Net += CDbl(R("dr")) - CDbl(R("cr"))
        Next
        Dim T As New DataTable("Table")
        T.Columns.Add("grcod", GetType(String))
        T.Columns.Add("grnm", GetType(String))
        For Each Nm As String In New String() {"opb", "clb", "source", "application"}
            T.Columns.Add(Nm, GetType(Double))
        Next
        T.Rows.Add("", If(Net <= 0, "Net Profit", "Net Loss"), 0, Math.Round(-Net, 2), Math.Round(If(Net < 0, -Net, 0), 2), Math.Round(If(Net > 0, Net, 0), 2))
        Dim Ds As New DataSet
        Ds.Tables.Add(T)
        Return Ds
    End Function
#End Region

#Region "Dash board"
    ''' <summary>
    ''' The income, expenditure and profit of the branch (Brcod "" every branch) per month between
    ''' the dates: MTH (yyyy/MM), TYP (Income, Expenditure, Profit) and AMT.
    ''' </summary>
    Public Function GetINCOMEEXPPROFIT(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String) As DataSet
        Return GetDataSet(sConnStr, "with m as (select to_char(l.le_dt, 'YYYY/MM') as m_mth, " &
            "sum(case when g.gr_typ = 2 then -l.le_amt * l.le_trn else 0 end) as inc, sum(case when g.gr_typ = 3 then l.le_amt * l.le_trn else 0 end) as exp " &
            "from ledger l join acmas a on a.ac_id = l.le_acid join groupmas g on g.gr_cod = a.ac_gc " &
            "where g.gr_typ in (2, 3) and l.le_dt >= @f and l.le_dt < @t and (@bc = '' or l.le_bc = @bc) group by 1) " &
            "select m_mth as ""MTH"", 'Income' as ""TYP"", inc as ""AMT"", 1 as sn from m union all select m_mth, 'Expenditure', exp, 2 from m " &
            "union all select m_mth, 'Profit', inc - exp, 3 from m order by 1, 4",
            "f", StmDate(FromDt), "t", StmDate(ToDt).AddDays(1), "bc", UCase(Trim(Brcod)))
    End Function
#End Region

End Class
End Namespace
