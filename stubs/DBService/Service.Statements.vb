' Stand-in for the DBService web service: the web methods of the financial statements and the
' management reports (schedules, trial balance, profit and loss, balance sheet, their multi-unit,
' consolidated and month-wise forms, the profit-centre report), which read the ledger table of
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
    ''' group (ac_gc) and account (AC_NM) its amount (CLB, debit positive) in each month (MTH), with
    ''' Gross Profit over the sales and purchase groups and Net Profit (income less expenditure)
    ''' per month; SLNO and GR_SN keep the groups and lines in order.
    ''' </summary>
    Public Function Rpt_MTHPNL(ByVal sConnStr As String, ByVal brcod As String, ByVal Dtf As String, ByVal ToDt As String, ByVal Wusr As String, ByVal Wpwd As String) As DataSet
        Dim Sums As DataTable
        Dim Trading() As String
        Using Cn As NpgsqlConnection = Connect(sConnStr)
            Sums = StmSums(Cn, StmDate(Dtf), StmDate(ToDt), StmBranches(brcod), 0, "", "month")
            Trading = StmTradingGroups(Cn)
        End Using
        Dim T As New DataTable("Table")
        For Each Nm As String In New String() {"ac_gc", "AC_NM", "MTH"}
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
            Dim Mth As String = R("by_key").ToString()
            Dim Amt As Double = CDbl(R("dr")) - CDbl(R("cr"))
            Sn += 1
            T.Rows.Add(R("gr_nm"), Trim(R("ac_nm").ToString()), Mth, Math.Round(Amt, 2), CInt(R("gr_sn")), Sn)
            If Not Net.ContainsKey(Mth) Then Net(Mth) = 0 : Gross(Mth) = 0
            Net(Mth) -= Amt
            If Array.IndexOf(Trading, UCase(Trim(R("ac_gc").ToString()))) >= 0 Then Gross(Mth) -= Amt
        Next
        For Each Mth As String In Net.Keys
            T.Rows.Add("Gross Profit", "Gross Profit", Mth, Math.Round(Gross(Mth), 2), 9998, 9998)
            T.Rows.Add("Net Profit", "Net Profit", Mth, Math.Round(Net(Mth), 2), 9999, 9999)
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

End Class
End Namespace
