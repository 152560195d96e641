' Stand-in for the DBService web service: the web methods of the account books (ledgers, day book,
' outstanding, payment, collection and unadjusted statements, bank pass book and reconciliation,
' transaction lists, interest, saved report layouts), which read the ledger, nar and col tables of
' sql/accounts.vouchers.sql and keep the layouts in the reportformat table of sql/accounts.books.sql.
Imports System.Globalization
Imports System.Xml
Imports Npgsql

Namespace allaNia.DBService
Partial Public Class DBService

    ' The postings of the discounts allowed in bill-wise adjustments: the outstanding and the
    ' statements leave them out, as the adjustments (col) already hold them.
    Private Const DiscountTypes As String = "('RD', 'PD', 'JD', 'SD', 'TD', 'Cd')"

    ''' <summary>
    ''' The branches a report asks for: one code, "" for every branch, or the client's list
    ''' (DataTable.WriteXml of BRCOD rows). Nothing means every branch.
    ''' </summary>
    Private Function BranchCodes(ByVal Brcod As String) As String()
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

    ''' <summary>A balance as the ledgers print it: the amount with Dr (debit) or Cr (credit).</summary>
    Private Function DrCr(ByVal Bal As Double) As String
        If Math.Abs(Bal) < 0.005 Then Return "0.00"
        Return Math.Abs(Bal).ToString("0.00", CultureInfo.InvariantCulture) & If(Bal > 0, " Dr", " Cr")
    End Function

    ''' <summary>The short label of a voucher type, as the day book shows it.</summary>
    Private Function VouLabel(ByVal Vtyp As String) As String
        Select Case Vtyp
            Case "01", "50", "M1", "RD" : Return "Rv"
            Case "02" : Return "Sv"
            Case "03", "55", "M3", "PD" : Return "Pv"
            Case "04" : Return "Pu"
            Case "05", "JD", "MJ", "JX", "JY" : Return "Jv"
            Case "06" : Return "Pr"
            Case "07", "SD" : Return "Sr"
            Case "60" : Return "Cv"
            Case "Op" : Return "Ob"
            Case "OC" : Return "Cn"
            Case "OD" : Return "Dn"
            Case Else : Return Vtyp
        End Select
    End Function

#Region "Ledgers"
    ' Each ledger line with the account on the other side of its voucher (le_opc, or else the
    ' first line of the other side) as its particulars.
    Private Const LedgerLines As String = "select le_id, le_dt, le_vtyp, le_vn, le_sn, le_tc, le_amt, le_amt * le_trn as bal, le_rn, le_chn, le_chdt, le_cdt, le_rem, " &
        "le_bc, br_nm, na_nar, a.ac_cod, a.ac_nm, a.ac_pl, a.ac_untyp, " &
        "coalesce(o.ac_nm, (select x.ac_nm from ledger y join acmas x on x.ac_id = y.le_acid where y.le_vtyp = l.le_vtyp and y.le_vn = l.le_vn " &
        "and y.le_tc <> l.le_tc order by y.le_sn limit 1)) as particulars " &
        "from ledger l join acmas a on a.ac_id = l.le_acid left join acmas o on o.ac_cod = nullif(l.le_opc, '') and o.ac_cod <> a.ac_cod " &
        "left join brmas on br_cod = l.le_bc left join nar on na_vtyp = l.le_vtyp and na_vn = l.le_vn "

    ''' <summary>
    ''' The ledgers of the accounts Cf to Ct between the dates, in branch Brcod ("" every branch) and,
    ''' with Unit not 0, in the branches of that business unit: per account an opening balance row,
    ''' its lines with the running balance, and a closing balance row (s_flg "*").
    ''' </summary>
    Private Function LedgerBook(ByVal C As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Cf As String,
            ByVal Ct As String, ByVal Unit As Integer) As DataSet
        Dim Bcs() As String = BranchCodes(Brcod)
        Dim Where As String = "where a.ac_cod between @cf and @ct and (cast(@bcs as citext[]) is null or l.le_bc = any(cast(@bcs as citext[]))) " &
            "and (@unit = 0 or l.le_bc in (select br_cod from brmas where br_bunit = @unit)) "
        Dim Pars() As Object = {"cf", UCase(Trim(Cf)), "ct", UCase(Trim(If(Trim(Ct) = "", Cf, Ct))), "bcs", Bcs, "unit", Unit,
            "f", StmDate(FromDt), "t", StmDate(ToDt)}
        Dim Opening As DataSet
        Dim Lines As DataSet
        Using Cn As NpgsqlConnection = Connect(C)
            Opening = Fill(Cn, "select a.ac_cod, a.ac_nm, a.ac_pl, a.ac_untyp, coalesce(sum(le_amt * le_trn), 0) as opb from ledger l " &
                "join acmas a on a.ac_id = l.le_acid " & Where & "and l.le_dt < @f group by a.ac_cod, a.ac_nm, a.ac_pl, a.ac_untyp", "", Pars)
            Lines = Fill(Cn, LedgerLines & Where & "and l.le_dt >= @f and l.le_dt < @t + interval '1 day' " &
                "order by a.ac_cod, l.le_dt, l.le_vtyp, l.le_vn, l.le_sn", "", Pars)
        End Using

        Dim T As New DataTable("Table")
        For Each Nm As String In New String() {"Date", "VouNo", "Particulars"}
            T.Columns.Add(Nm, GetType(String))
        Next
        T.Columns.Add("Debit", GetType(Double))
        T.Columns.Add("Credit", GetType(Double))
        For Each Nm As String In New String() {"Balance", "ChequeNo", "RefNo", "Narration", "Remark", "Description", "Branch", "BrCode",
                "Achead", "UNTYP", "s_flg", "s_slno", "s_vtyp", "s_vou"}
            T.Columns.Add(Nm, GetType(String))
        Next

        ' The accounts in code order, each with its opening balance (0 when it had no earlier lines).
        Dim Accounts As New SortedDictionary(Of String, DataRow)(StringComparer.OrdinalIgnoreCase)
        For Each R As DataRow In Opening.Tables(0).Rows
            Accounts(R("ac_cod").ToString()) = R
        Next
        For Each R As DataRow In Lines.Tables(0).Rows
            If Not Accounts.ContainsKey(R("ac_cod").ToString()) Then Accounts(R("ac_cod").ToString()) = R
        Next
        Dim F As DateTime = StmDate(FromDt)
        Dim Tt As DateTime = StmDate(ToDt)
        For Each Cod As String In Accounts.Keys
            Dim A As DataRow = Accounts(Cod)
            Dim Head As String = Trim(A("ac_nm").ToString()) & " " & Trim(A("ac_pl").ToString())
            Dim Untyp As String = Trim(A("ac_untyp").ToString())
            Dim Bal As Double = If(A.Table.Columns.Contains("opb"), CDbl(A("opb")), 0)
            T.Rows.Add(F.ToString("dd/MM/yyyy"), "", "Opening Balance", If(Bal > 0, Bal, 0), If(Bal < 0, -Bal, 0), DrCr(Bal), "", "", "", "", "",
                "", "", Head, Untyp, "*", "0", "", "0")
            Dim Dr, Cr As Double
            For Each R As DataRow In Lines.Tables(0).Select("ac_cod = '" & Cod.Replace("'", "''") & "'")
                Dim Amt As Double = CDbl(R("le_amt"))
                Bal += CDbl(R("bal"))
                If R("le_tc").ToString() = "1" Then Dr += Amt Else Cr += Amt
                Dim Chn As String = Trim(R("le_chn").ToString())
                T.Rows.Add(CDate(R("le_dt")).ToString("dd/MM/yyyy"), VouLabel(R("le_vtyp").ToString()) & " " & R("le_vn").ToString(),
                    Trim(R("particulars").ToString()), If(R("le_tc").ToString() = "1", Amt, 0), If(R("le_tc").ToString() = "1", 0, Amt), DrCr(Bal),
                    If(Chn <> "", Chn, Trim(R("le_rn").ToString())), Trim(R("le_rn").ToString()), Trim(R("na_nar").ToString()),
                    Trim(R("le_rem").ToString()), VouLabel(R("le_vtyp").ToString()), Trim(R("br_nm").ToString()), Trim(R("le_bc").ToString()),
                    Head, Untyp, "", R("le_sn").ToString(), R("le_vtyp").ToString(), R("le_vn").ToString())
            Next
            T.Rows.Add(Tt.ToString("dd/MM/yyyy"), "", "Closing Balance", If(Bal > 0, Bal, 0), If(Bal < 0, -Bal, 0), DrCr(Bal), "", "", "", "", "",
                "", "", Head, Untyp, "*", "0", "", "0")
        Next
        Dim Ds As New DataSet
        Ds.Tables.Add(T)
        Return Ds
    End Function

    Public Function fvGetLEDGERUNITWISE(ByVal C As String, ByVal FromDt As String, ByVal ToDt As String, ByRef Brcod As String, ByVal Cf As String, ByVal Ct As String, ByVal sort As String, ByVal UNIT As Integer) As DataSet
        Return LedgerBook(C, FromDt, ToDt, Brcod, Cf, Ct, UNIT)
    End Function

    Public Function fvGetLEDGERNEW(ByVal C As String, ByVal FromDt As String, ByVal ToDt As String, ByRef Brcod As String, ByVal Cf As String, ByVal Ct As String, ByVal sort As String) As DataSet
        Dim Ds As DataSet = LedgerBook(C, FromDt, ToDt, Brcod, Cf, Ct, 0)
        ' The ledger is kept for fvGetLEDGERCRY, which the printed ledger calls next.
        Using Cn As NpgsqlConnection = Connect(C)
            Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                Run(Cn, "delete from rptledger")
                Dim Sn As Integer = 0
                For Each R As DataRow In Ds.Tables(0).Rows
                    Sn += 1
                    Dim Pars As New List(Of Object) From {"sn", Sn}
                    For i As Integer = 0 To Ds.Tables(0).Columns.Count - 1
                        Pars.Add("c" & i)
                        Pars.Add(R(i))
                    Next
                    Run(Cn, "insert into rptledger values (@sn, @c0, @c1, @c2, @c3, @c4, @c5, @c6, @c7, @c8, @c9, @c10, @c11, @c12, @c13, @c14, @c15, @c16, @c17, @c18)", Pars.ToArray())
                Next
                Tr.Commit()
            End Using
        End Using
        Return Ds
    End Function

    ''' <summary>The ledger fvGetLEDGERNEW last gave, for the printed ledger.</summary>
    Public Function fvGetLEDGERCRY(ByVal sConnStr As String, ByVal Wname As String, ByVal pwd As String) As DataSet
        Return GetDataSet(sConnStr, "select ""Date"", ""VouNo"", ""Particulars"", ""Debit"", ""Credit"", ""Balance"", ""ChequeNo"", ""RefNo"", ""Narration"", " &
            """Remark"", ""Description"", ""Branch"", ""BrCode"", ""Achead"", ""UNTYP"", s_flg, s_slno, s_vtyp, s_vou from rptledger order by rl_sn")
    End Function

    ''' <summary>
    ''' The lines of account Code (every account when blank) between the dates, in branch Brcod,
    ''' whose voucher narration holds Nar, each with the account on the other side as ac_nm and the
    ''' branch name.
    ''' </summary>
    Public Function fvGetNARLEDGER(ByVal sCons As String, ByVal Nar As String, ByVal Dtf As Date, ByVal Dtt As Date, ByVal Code As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sCons, "select le_dt, le_vtyp, le_vn, le_sn, le_rn, le_tc, le_amt, le_rem, na_nar, br_nm, ac_cod, particulars as ac_nm, le_bc " &
            "from (" & LedgerLines & "where (cast(@cod as text) = '' or a.ac_cod = @cod) and (cast(@bc as text) = '' or l.le_bc = @bc) " &
            "and l.le_dt >= @f and l.le_dt < @t + interval '1 day' and coalesce(na_nar, '') like '%' || @nar || '%') b " &
            "order by le_dt, le_vtyp, le_vn, le_sn",
            "cod", Trim(Code), "bc", Trim(Brcod), "f", Dtf.Date, "t", Dtt.Date, "nar", Trim(Nar))
    End Function
#End Region

#Region "Day book"
    ''' <summary>
    ''' The cash balance (the account of sysc.sy_ca) before date Dt, in branch sBrcod ("" every
    ''' branch), as opb.
    ''' </summary>
    Public Function fvGetOpb(ByVal sConnStr As String, ByVal Dt As Date, ByVal sBrcod As String) As DataSet
        Return GetDataSet(sConnStr, "select coalesce(sum(le_amt * le_trn), 0) as opb from ledger " &
            "where le_cod = (select sy_ca from sysc limit 1) and le_dt < @dt and (cast(@bc as text) = '' or le_bc = @bc)",
            "dt", Dt.Date, "bc", UCase(Trim(sBrcod)))
    End Function

    ''' <summary>
    ''' The voucher lines between the dates in branch Brcod, but for the cash account CASHCOD's own
    ''' lines: ctyp 0 when the voucher moves cash (its lines are the cash receipts and payments),
    ''' 1 otherwise; with the account's name and the voucher's narration.
    ''' </summary>
    Public Function fvGetDayBook4(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByRef Brcod As String, ByVal CASHCOD As String) As DataSet
        Return GetDataSet(sConnStr, "select le_dt, le_vtyp, le_vn, le_sn, le_rn, le_tc, le_amt, le_rem, le_cod, ac_nm, na_nar, " &
            "case when exists (select 1 from ledger c where c.le_vtyp = l.le_vtyp and c.le_vn = l.le_vn and c.le_cod = @cash) then 0 else 1 end as ctyp " &
            "from ledger l left join acmas on ac_id = le_acid left join nar on na_vtyp = le_vtyp and na_vn = le_vn " &
            "where le_dt >= @f and le_dt < @t + interval '1 day' and (cast(@bc as text) = '' or le_bc = @bc) and le_cod <> @cash and le_amt <> 0 " &
            "order by le_dt, le_vtyp, le_vn, le_sn",
            "cash", UCase(Trim(CASHCOD)), "f", StmDate(FromDt), "t", StmDate(ToDt), "bc", UCase(Trim(Brcod)))
    End Function
#End Region

#Region "Outstanding"
    ' The bills and unadjusted entries of the accounts as on @t: bills (tc "1") are the lines on
    ' the account's bill side (debit for customers, credit for suppliers) less what vouchers up to
    ' @t settled of them; unadjusted entries (tc "2", amounts negative) are the lines on the other
    ' side less what of them was set against bills. {0} stands for the conditions on the lines.
    Private Const OutstandingSelect As String = "select * from (" &
        "select '1' as tc, a.ac_cod, a.ac_nm, a.ac_pl, gr_cod, gr_nm, coalesce(ad_crp, 0) as ac_crp, l.le_rn as billno, l.le_dt as bdate, " &
        "max(coalesce(l.le_bdt, l.le_chdt, l.le_dt)) as le_chdt, sum(l.le_amt) as le_amt, l.le_bc as lebc, " &
        "sum(l.le_amt) - coalesce((select sum(co_amt) from col where co_tc = l.le_tc and co_bno = l.le_rn and co_bdt = l.le_dt " &
        "and co_acid = l.le_acid and co_brid = l.le_brid and co_dt < @t + interval '1 day'), 0) as amount, " &
        "max(l.le_rem) as reference, max(coalesce(nullif(case when @mrep = 1 then ad_rc end, ''), l.le_rc)) as rep, " &
        "max(l.le_vn) as s_vou, max(l.le_vtyp) as s_vtyp " &
        "from ledger l join acmas a on a.ac_id = l.le_acid left join groupmas on gr_cod = a.ac_gc left join acaddress on ad_acid = a.ac_id " &
        "where l.le_tc = case when a.ac_untyp = 'SC' then '2' else '1' end {0}" &
        "group by a.ac_cod, a.ac_nm, a.ac_pl, gr_cod, gr_nm, ad_crp, l.le_acid, l.le_brid, l.le_bc, l.le_tc, l.le_rn, l.le_dt " &
        "union all " &
        "select '2', a.ac_cod, a.ac_nm, a.ac_pl, gr_cod, gr_nm, coalesce(ad_crp, 0), l.le_rn, l.le_dt, coalesce(l.le_bdt, l.le_chdt, l.le_dt), -l.le_amt, l.le_bc, " &
        "-(l.le_amt - coalesce((select sum(co_amt - coalesce(co_ldis, 0)) from col where co_vtyp = l.le_vtyp and co_vn = l.le_vn and co_sn = l.le_sn " &
        "and co_bno <> 'OAC' and co_dt < @t + interval '1 day'), 0)), l.le_rem, coalesce(nullif(case when @mrep = 1 then ad_rc end, ''), l.le_rc), l.le_vn, l.le_vtyp " &
        "from ledger l join acmas a on a.ac_id = l.le_acid left join groupmas on gr_cod = a.ac_gc left join acaddress on ad_acid = a.ac_id " &
        "where l.le_tc = case when a.ac_untyp = 'SC' then '1' else '2' end {0}" &
        ") b left join repmas on rm_cod = rep where (cast(@rep as text) = '' or rep = @rep) "

    ' The accounts, branches and dates of the lines an outstanding report reads.
    Private Const OutstandingLines As String = "and (cast(@untyp as citext[]) is null or a.ac_untyp = any(cast(@untyp as citext[]))) and (cast(@cod as text) = '' or a.ac_cod = @cod) " &
        "and (cast(@gc as text) = '' or a.ac_gc = @gc) and (cast(@bcs as citext[]) is null or l.le_bc = any(cast(@bcs as citext[]))) " &
        "and l.le_dt < @t + interval '1 day' and l.le_amt <> 0 and l.le_vtyp not in " & DiscountTypes & " "

    ''' <summary>
    ''' The outstanding of the accounts of types Untyp (or account COD) as on ToDt in the branches
    ''' Brcod, bill by bill ("O": bills less their settlements, and unadjusted entries) or from the
    ''' ledger ("L": each account's balance set against its latest bills), with rep Repcod only
    ''' (Mrep 1: the account's rep, else the bill's) and group Gcod only when given.
    ''' </summary>
    Private Function Outstanding(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal ofrom As String,
            ByVal Untyp() As String, ByVal Repcod As String, ByVal Mrep As Integer, ByVal Gcod As String) As DataSet
        Dim Sql As String = String.Format(OutstandingSelect, OutstandingLines)
        Dim Pars() As Object = {"t", StmDate(ToDt), "untyp", Untyp, "cod", UCase(Trim(COD)), "gc", Trim(Gcod), "bcs", BranchCodes(Brcod),
            "mrep", Mrep, "rep", Trim(Repcod)}
        Dim Ds As DataSet
        Using Cn As NpgsqlConnection = Connect(sConnStr)
            If UCase(Trim(ofrom)) = "L" Then
                Ds = FromLedger(Fill(Cn, "select b.*, rm_nm as salesman, '' as s_flg from (" & Sql & ") b order by ac_cod, tc, bdate desc, billno desc", "", Pars))
            Else
                Ds = Fill(Cn, "select b.*, rm_nm as salesman, '' as s_flg from (" & Sql & ") b where abs(amount) > 0.001 order by ac_cod, tc, bdate, billno", "", Pars)
            End If
        End Using
        Dim T As DataTable = Ds.Tables(0)
        T.Columns.Add("days", GetType(Integer))
        For Each R As DataRow In T.Rows
            R("days") = CInt((StmDate(ToDt) - CDate(R("bdate")).Date).TotalDays)
        Next
        Ds.AcceptChanges()
        Return Ds
    End Function

    ''' <summary>
    ''' Outstanding from the ledger (All: every bill and entry of the accounts, latest first): each
    ''' account's balance is set against its bills from the latest back; a balance on the other
    ''' side is one unadjusted row of the latest entry.
    ''' </summary>
    Private Function FromLedger(ByVal All As DataSet) As DataSet
        Dim Src As DataTable = All.Tables(0)
        Dim T As DataTable = Src.Clone()
        Dim Codes As New List(Of String)
        For Each R As DataRow In Src.Rows
            If Not Codes.Contains(R("ac_cod").ToString()) Then Codes.Add(R("ac_cod").ToString())
        Next
        For Each Cod As String In Codes
            Dim Rows() As DataRow = Src.Select("ac_cod = '" & Cod.Replace("'", "''") & "'", "tc, bdate desc, billno desc")
            Dim Bal As Double = 0
            For Each R As DataRow In Rows
                Bal += CDbl(R("le_amt"))
            Next
            If Math.Abs(Bal) < 0.001 Then Continue For
            Dim Kept As New List(Of DataRow)
            For Each R As DataRow In Rows
                If Bal > 0 AndAlso R("tc").ToString() = "1" AndAlso Bal >= 0.001 Then
                    Dim N As DataRow = T.NewRow()
                    N.ItemArray = R.ItemArray
                    N("amount") = Math.Min(Bal, CDbl(R("le_amt")))
                    Bal -= CDbl(N("amount"))
                    Kept.Insert(0, N)
                ElseIf Bal < 0 AndAlso R("tc").ToString() = "2" Then
                    Dim N As DataRow = T.NewRow()
                    N.ItemArray = R.ItemArray
                    N("amount") = Bal
                    Kept.Add(N)
                    Exit For
                End If
            Next
            For Each N As DataRow In Kept
                T.Rows.Add(N)
            Next
        Next
        Dim Ds As New DataSet
        Ds.Tables.Add(T)
        Return Ds
    End Function

    ''' <summary>The accounts of the receivables: customers, or the account given whatever its type.</summary>
    Private Function Receivable(ByVal COD As String) As String()
        If Trim(COD) <> "" Then Return Nothing
        Return New String() {"SD"}
    End Function

    Public Function GetOUTNEW(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal ofrom As String, ByVal WsName As String, ByVal WsPwd As String) As DataSet
        Return Outstanding(sConnStr, ToDt, Brcod, COD, ofrom, Receivable(COD), "", 0, "")
    End Function

    Public Function GetOUT(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal ofrom As String, ByVal WsName As String, ByVal WsPwd As String) As DataSet
        Return Outstanding(sConnStr, ToDt, Brcod, COD, ofrom, Receivable(COD), "", 0, "")
    End Function

    Public Function GetOUTREPNEW(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal ofrom As String, ByVal Repcod As String, ByVal Mrep As Integer, ByVal WsName As String, ByVal WsPwd As String) As DataSet
        Return Outstanding(sConnStr, ToDt, Brcod, COD, ofrom, Receivable(COD), Repcod, Mrep, "")
    End Function

    Public Function GetOUTREP(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal ofrom As String, ByVal Repcod As String, ByVal Mrep As Integer, ByVal WsName As String, ByVal WsPwd As String) As DataSet
        Return Outstanding(sConnStr, ToDt, Brcod, COD, ofrom, Receivable(COD), Repcod, Mrep, "")
    End Function

    Public Function GetoutgrpNEW(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal Gcod As String, ByVal ofrom As String, ByVal MRep As Integer, ByVal WsName As String, ByVal WsPwd As String) As DataSet
        Return Outstanding(sConnStr, ToDt, Brcod, COD, ofrom, Receivable(COD), "", MRep, Gcod)
    End Function

    ''' <summary>
    ''' The post-dated cheques received (PDC in: 'PI', 'PX', '65') from account COD (every customer
    ''' when blank) up to ToDt, in the branches Brcod, whose cheque dates are still to come on ToDt;
    ''' the subreport of the account statement.
    ''' </summary>
    Public Function GetOUTPDC(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal ofrom As String, ByVal WsName As String, ByVal WsPwd As String) As DataSet
        Return GetDataSet(sConnStr, "select ac_cod, ac_nm, ac_pl, le_vtyp, le_vn, le_dt, le_chn, le_chdt, le_rn, le_amt, le_bc as lebc " &
            "from ledger join acmas on ac_id = le_acid where le_vtyp in ('PI', 'PX', '65') and le_tc = '2' " &
            "and (cast(@cod as text) = '' and ac_untyp = 'SD' or ac_cod = @cod) " &
            "and (cast(@bcs as citext[]) is null or le_bc = any(cast(@bcs as citext[]))) " &
            "and le_dt < @t + interval '1 day' and le_chdt >= @t + interval '1 day' order by ac_cod, le_chdt, le_vn",
            "cod", UCase(Trim(COD)), "bcs", BranchCodes(Brcod), "t", StmDate(ToDt))
    End Function

    ''' <summary>The accounts of type UNTYP (or the account ACCOD) with their mail addresses.</summary>
    Public Function fvGetUNTYP(ByVal TC As String, ByVal UNTYP As String, ByVal ACCOD As String) As DataSet
        Return GetDataSet(TC, "select ac_cod as ""AC_COD"", ac_nm, ac_pl, ad_mail as ""AD_MAIL"" from acmas left join acaddress on ad_acid = ac_id " &
            "where (cast(@cod as text) = '' and ac_untyp = @untyp or ac_cod = @cod) order by ac_cod", "untyp", Trim(UNTYP), "cod", UCase(Trim(ACCOD)))
    End Function

    ''' <summary>The suppliers' outstanding (the payables).</summary>
    Public Function fvGetAcpay(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal ofrom As String) As DataSet
        Return Outstanding(sConnStr, ToDt, Brcod, COD, ofrom, New String() {"SC"}, "", 0, "")
    End Function

    ''' <summary>
    ''' The suppliers' payments (their debit lines) between the dates in branch Brcod, each with the
    ''' bills it settled (one row per col row; none when it settled nothing).
    ''' </summary>
    Public Function fvGetSUPPAY(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByRef Brcod As String) As DataSet
        Return GetDataSet(sConnStr, "select le_vtyp, le_vn, le_sn, le_dt, ac_cod, ac_nm, le_rn, le_rem, le_amt, co_bno, co_bdt, co_amt " &
            "from ledger join acmas on ac_id = le_acid left join col on co_vtyp = le_vtyp and co_vn = le_vn and co_sn = le_sn and co_bno <> 'OAC' " &
            "where ac_untyp = 'SC' and le_tc = '1' and le_vtyp not in " & DiscountTypes & " and le_amt <> 0 and le_dt >= @f and le_dt < @t + interval '1 day' " &
            "and (cast(@bc as text) = '' or le_bc = @bc) order by ac_cod, le_dt, le_vtyp, le_vn, le_sn, co_bdt",
            "f", StmDate(FromDt), "t", StmDate(ToDt), "bc", UCase(Trim(Brcod)))
    End Function

    ''' <summary>
    ''' What the suppliers' payments (of account COD, or every supplier) between the dates in branch
    ''' Brcod left on account (their 'OAC' col rows).
    ''' </summary>
    Public Function fvGetUNADJPAY(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String) As DataSet
        Return GetDataSet(sConnStr, "select co_vtyp, co_vn, co_sn, co_dt, co_amt, le_rn, ac_cod, ac_nm, ac_pl from col join acmas on ac_id = co_acid " &
            "left join ledger on le_vtyp = co_vtyp and le_vn = co_vn and le_sn = co_sn where co_bno = 'OAC' and ac_untyp = 'SC' " &
            "and (cast(@cod as text) = '' or co_cod = @cod) and (cast(@bc as text) = '' or co_bc = @bc) and co_dt >= @f and co_dt < @t + interval '1 day' " &
            "and co_amt > 0.001 order by co_dt, co_vtyp, co_vn, co_sn",
            "cod", UCase(Trim(COD)), "bc", UCase(Trim(Brcod)), "f", StmDate(FromDt), "t", StmDate(ToDt))
    End Function
#End Region

#Region "Account and bank reports"
    ''' <summary>
    ''' The balances of the accounts Cf to Ct ("" from the first, to the last) in branch Brcod:
    ''' opening before FromDt (with Cum 1; else 0), debits and credits between the dates, and the
    ''' closing balance; accounts whose closing balance is 0 are left out. Sorted by code ("C") or
    ''' name.
    ''' </summary>
    Public Function fvGetSdOut(ByVal C As String, ByVal Cum As Integer, ByVal FromDt As String, ByVal ToDt As String, ByRef Brcod As String, ByVal Cf As String, ByVal Ct As String, ByVal sort As String) As DataSet
        Return GetDataSet(C, "select * from (select ac_cod, ac_nm, ac_pl, gr_nm, " &
            "coalesce(sum(case when le_dt < @f and @cum = 1 then le_amt * le_trn end), 0) as opb, " &
            "coalesce(sum(case when le_dt >= @f and le_tc = '1' then le_amt end), 0) as debit, " &
            "coalesce(sum(case when le_dt >= @f and le_tc = '2' then le_amt end), 0) as credit, " &
            "coalesce(sum(case when le_dt >= @f or @cum = 1 then le_amt * le_trn end), 0) as balance " &
            "from ledger join acmas on ac_id = le_acid left join groupmas on gr_cod = ac_gc " &
            "where (cast(@cf as text) = '' or ac_cod >= @cf) and (cast(@ct as text) = '' or ac_cod <= @ct) " &
            "and (cast(@bc as text) = '' or le_bc = @bc) and le_dt < @t + interval '1 day' " &
            "group by ac_cod, ac_nm, ac_pl, gr_nm) b where abs(balance) > 0.001 " &
            "order by case when @sort = 'C' then ac_cod else ac_nm end, ac_cod",
            "cum", Cum, "f", StmDate(FromDt), "t", StmDate(ToDt), "cf", UCase(Trim(Cf)), "ct", UCase(Trim(Ct)), "bc", UCase(Trim(Brcod)),
            "sort", UCase(Trim(sort)))
    End Function

    ''' <summary>
    ''' The pass book of bank account Cf: its lines the bank cleared (flagged 'Y' by the cheque
    ''' clearing entry, on le_cdt) between the dates, in branch Brcod, by clearing date, with the
    ''' account on the other side; Table1 holds the cleared balance before FromDt (opb).
    ''' </summary>
    Public Function fvGetPASSBOOK(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByRef Brcod As String, ByVal Cf As String, ByVal Wusr As String, ByVal Wpwd As String) As DataSet
        Return GetDataSet(sConnStr, "select le_cdt, le_dt, le_vtyp, le_vn, " & LineChequeNo & ", le_chdt, le_rn, particulars, le_tc, le_amt, na_nar from (" &
            LedgerLines & "where a.ac_cod = @cod and (cast(@bc as text) = '' or l.le_bc = @bc) " &
            "and coalesce(l.le_flg, '') = 'Y' and l.le_cdt >= @f and l.le_cdt < @t + interval '1 day') b " &
            "order by le_cdt, le_dt, le_vtyp, le_vn, le_sn; " &
            "select coalesce(sum(le_amt * le_trn), 0) as opb from ledger where le_cod = @cod and (cast(@bc as text) = '' or le_bc = @bc) " &
            "and coalesce(le_flg, '') = 'Y' and le_cdt < @f",
            "cod", UCase(Trim(Cf)), "bc", UCase(Trim(Brcod)), "f", StmDate(FromDt), "t", StmDate(ToDt))
    End Function

    ' A bank line's cheque number: its own (le_chn), else the number its voucher gave it (le_rn: Receipt and
    ' Payment Voucher send their cheque number there), as Cheque Clearing shows it.
    Private Const LineChequeNo As String = "coalesce(nullif(le_chn, ''), le_rn) as le_chn"

    ' The lines of a bank account not cleared as on @t: not flagged 'Y' by the cheque clearing entry
    ' (ChequeReal), or cleared (le_cdt) later.
    Private Const UnclearedLines As String = "select le_dt, le_vtyp, le_vn, le_sn, " & LineChequeNo & ", le_chdt, le_rn, a.ac_cod, a.ac_nm, particulars, le_tc, " &
        "case when le_tc = '1' then le_amt else 0 end as debit, case when le_tc = '2' then le_amt else 0 end as credit, le_bc from (" &
        "select l.*, a.ac_cod, a.ac_nm, a.ac_untyp, coalesce(o.ac_nm, (select x.ac_nm from ledger y join acmas x on x.ac_id = y.le_acid " &
        "where y.le_vtyp = l.le_vtyp and y.le_vn = l.le_vn and y.le_tc <> l.le_tc order by y.le_sn limit 1)) as particulars " &
        "from ledger l join acmas a on a.ac_id = l.le_acid left join acmas o on o.ac_cod = nullif(l.le_opc, '') and o.ac_cod <> a.ac_cod) a " &
        "where (cast(@cod as text) = '' and a.ac_untyp = 'BA' or a.ac_cod = @cod) and (cast(@bc as text) = '' or le_bc = @bc) " &
        "and le_dt < @t + interval '1 day' and not (coalesce(le_flg, '') = 'Y' and le_cdt < @t + interval '1 day') and le_amt <> 0 "

    ''' <summary>
    ''' The cheques of bank account Ct (every bank account when blank) not cleared as on ToDt, in
    ''' branch Brcod.
    ''' </summary>
    Public Function GetUncleared(ByVal sConnStr As String, ByVal ToDt As String, ByRef Brcod As String, ByVal Ct As String) As DataSet
        Return GetDataSet(sConnStr, UnclearedLines & "order by a.ac_cod, le_dt, le_vtyp, le_vn",
            "cod", UCase(Trim(Ct)), "bc", UCase(Trim(Brcod)), "t", StmDate(ToDt))
    End Function

    ''' <summary>
    ''' The bank reconciliation of bank account Ct as on ToDt in branch Brcod: its lines not cleared
    ''' by the bank by then, with their sides; Table1 holds the balance as per the books (bookbal)
    ''' and as per the bank (bankbal).
    ''' </summary>
    Public Function GetBRS(ByVal sConnStr As String, ByVal ToDt As String, ByRef Brcod As String, ByVal Ct As String) As DataSet
        Return GetDataSet(sConnStr, UnclearedLines & "order by le_tc, le_dt, le_vtyp, le_vn; " &
            "select coalesce(sum(le_amt * le_trn), 0) as bookbal, " &
            "coalesce(sum(case when coalesce(le_flg, '') = 'Y' and le_cdt < @t + interval '1 day' then le_amt * le_trn end), 0) as bankbal " &
            "from ledger where le_cod = @cod and (cast(@bc as text) = '' or le_bc = @bc) and le_dt < @t + interval '1 day'",
            "cod", UCase(Trim(Ct)), "bc", UCase(Trim(Brcod)), "t", StmDate(ToDt))
    End Function

    ''' <summary>
    ''' The voucher lines of type Vtyp numbered Vf to Vt (Vt 0: no upper bound) between the dates in
    ''' branch sBrcod, with their accounts, sides and narrations.
    ''' </summary>
    Public Function fvGetTrnList(ByVal sConnStr As String, ByVal sBrcod As String, ByVal Dtf As String, ByVal Dtt As String, ByVal Vtyp As String, ByVal Vf As Double, ByVal Vt As Double, ByVal Usr As String, ByVal Pwd As String) As DataSet
        Return GetDataSet(sConnStr, "select le_dt, le_vtyp, le_vn, le_sn, ac_cod, ac_nm, case when le_tc = '1' then le_amt else 0 end as debit, " &
            "case when le_tc = '2' then le_amt else 0 end as credit, le_rn, le_chn, le_rem, na_nar, le_bc " &
            "from ledger join acmas on ac_id = le_acid left join nar on na_vtyp = le_vtyp and na_vn = le_vn " &
            "where le_vtyp = @vtyp and le_vn >= @vf and (@vt = 0 or le_vn <= @vt) and le_dt >= @f and le_dt < @t + interval '1 day' " &
            "and (cast(@bc as text) = '' or le_bc = @bc) order by le_dt, le_vn, le_sn",
            "vtyp", Trim(Vtyp), "vf", Vf, "vt", Vt, "f", StmDate(Dtf), "t", StmDate(Dtt), "bc", UCase(Trim(sBrcod)))
    End Function

    ''' <summary>
    ''' The day's business between the dates in branch Brcod: per date and voucher type the number
    ''' of vouchers and their total (the debit side).
    ''' </summary>
    Public Function fvGetDaytrn(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByRef Brcod As String) As DataSet
        Return GetDataSet(sConnStr, "select le_dt, le_vtyp, count(distinct le_vn) as nos, sum(case when le_tc = '1' then le_amt else 0 end) as amount " &
            "from ledger where le_dt >= @f and le_dt < @t + interval '1 day' and (cast(@bc as text) = '' or le_bc = @bc) " &
            "and le_vtyp not in " & DiscountTypes & " group by le_dt, le_vtyp order by le_dt, le_vtyp",
            "f", StmDate(FromDt), "t", StmDate(ToDt), "bc", UCase(Trim(Brcod)))
    End Function

    ''' <summary>
    ''' The extract of the accounts Cf to Ct between the dates in branch Brcod: their ledgers, with
    ''' the opening balance rows when Opb is "Y".
    ''' </summary>
    Public Function fvGetEXTRACT(ByVal C As String, ByVal FromDt As String, ByVal ToDt As String, ByRef Brcod As String, ByVal Cf As String, ByVal Ct As String, ByVal sort As String, ByVal Opb As String, ByVal Opt As String) As DataSet
        Dim Ds As DataSet = LedgerBook(C, FromDt, ToDt, Brcod, Cf, Ct, 0)
        If UCase(Trim(Opb)) <> "Y" Then
            For Each R As DataRow In Ds.Tables(0).Select("Particulars = 'Opening Balance' and s_flg = '*'")
                R.Delete()
            Next
            Ds.AcceptChanges()
        End If
        Return Ds
    End Function

    ''' <summary>
    ''' The customers' receipts (their credit lines) between the dates in branch Brcod, each with
    ''' the bills it settled (one row per col row; none when it settled nothing).
    ''' </summary>
    Public Function fvGetRptCOLSTA(ByVal SC As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String) As DataSet
        Return GetDataSet(SC, "select le_vtyp, le_vn, le_sn, le_dt, ac_cod, ac_nm, ac_pl, le_rn, le_chn, le_amt, co_bno, co_bdt, co_amt " &
            "from ledger join acmas on ac_id = le_acid left join col on co_vtyp = le_vtyp and co_vn = le_vn and co_sn = le_sn and co_bno <> 'OAC' " &
            "where ac_untyp = 'SD' and le_tc = '2' and le_vtyp not in " & DiscountTypes & " and le_amt <> 0 and le_dt >= @f and le_dt < @t + interval '1 day' " &
            "and (cast(@bc as text) = '' or le_bc = @bc) order by le_dt, le_vtyp, le_vn, le_sn, co_bdt",
            "f", StmDate(FromDt), "t", StmDate(ToDt), "bc", UCase(Trim(Brcod)))
    End Function

    ''' <summary>
    ''' The balance of account Accod (every customer when blank) in branch sBrcod from Dtf to Dtt,
    ''' one row per change: the date, the balance from it on and the days it stood (to the next
    ''' change or to Dtt inclusive), for the interest on it.
    ''' </summary>
    Public Function fvGetIntCal(ByVal sConnStr As String, ByVal Dtf As String, ByVal Dtt As String, ByVal sBrcod As String, ByVal Accod As String, ByVal Opt As String, ByVal usr As String, ByVal pwd As String) As DataSet
        Return GetDataSet(sConnStr, "select ac_cod, ac_nm, ac_pl, dt as le_dt, debit, credit, balance, " &
            "(coalesce(lead(dt) over (partition by ac_cod order by dt), cast(@t as timestamp) + interval '1 day')::date - dt::date) as days " &
            "from (select ac_cod, ac_nm, ac_pl, greatest(le_dt, cast(@f as timestamp)) as dt, " &
            "sum(case when le_dt >= @f and le_tc = '1' then le_amt else 0 end) as debit, sum(case when le_dt >= @f and le_tc = '2' then le_amt else 0 end) as credit, " &
            "sum(sum(le_amt * le_trn)) over (partition by ac_cod order by greatest(le_dt, cast(@f as timestamp))) as balance " &
            "from ledger join acmas on ac_id = le_acid where (cast(@cod as text) = '' and ac_untyp = 'SD' or ac_cod = @cod) " &
            "and (cast(@bc as text) = '' or le_bc = @bc) and le_dt < @t + interval '1 day' " &
            "group by ac_cod, ac_nm, ac_pl, greatest(le_dt, cast(@f as timestamp))) b order by ac_cod, dt",
            "f", StmDate(Dtf), "t", StmDate(Dtt), "cod", UCase(Trim(Accod)), "bc", UCase(Trim(sBrcod)))
    End Function

    ''' <summary>The balance of account Code in each branch: opening before Dtf, debits and credits to ToDt, closing.</summary>
    Public Function Rpt_BranchLEDBal(ByVal sConnStr As String, ByVal Code As String, ByVal Dtf As String, ByVal ToDt As String, ByVal Wusr As String, ByVal Wpwd As String) As DataSet
        Return GetDataSet(sConnStr, "select br_cod, br_nm, coalesce(sum(case when le_dt < @f then le_amt * le_trn end), 0) as opb, " &
            "coalesce(sum(case when le_dt >= @f and le_tc = '1' then le_amt end), 0) as debit, " &
            "coalesce(sum(case when le_dt >= @f and le_tc = '2' then le_amt end), 0) as credit, coalesce(sum(le_amt * le_trn), 0) as balance " &
            "from ledger join brmas on br_cod = le_bc where le_cod = @cod and le_dt < @t + interval '1 day' group by br_cod, br_nm order by br_cod",
            "cod", UCase(Trim(Code)), "f", StmDate(Dtf), "t", StmDate(ToDt))
    End Function
#End Region

#Region "Report layouts"
    ''' <summary>
    ''' The saved grid layouts of report sTyp: with Sname "" one row per layout name, else the
    ''' fields of layout Sname in their order.
    ''' </summary>
    Public Function Get_Reportformat(ByVal Sc As String, ByVal sTyp As String, ByVal Sname As String) As DataSet
        If Trim(Sname) = "" Then
            Return GetDataSet(Sc, "select distinct rf_name as ""RF_NAME"" from reportformat where rf_typ = @typ order by 1", "typ", Trim(sTyp))
        End If
        Return GetDataSet(Sc, "select rf_typ as ""RF_TYP"", rf_name as ""RF_NAME"", rf_fld as ""RF_FLD"", rf_visible as ""RF_VISIBLE"", " &
            "rf_vindex as ""RF_VINDEX"", rf_grindex as ""RF_GRINDEX"", rf_width as ""RF_WIDTH"" from reportformat " &
            "where rf_typ = @typ and rf_name = @nm order by rf_vindex, rf_id", "typ", Trim(sTyp), "nm", Trim(Sname))
    End Function

    ''' <summary>
    ''' Saves layout Nm of report Typ from its fields (Tdet: CRF_FLD, CRF_VISIBLE, CRF_VINDEX,
    ''' CRF_GRINDEX, CRF_WIDTH rows), in place of a layout of that name.
    ''' </summary>
    Public Function fbAddReportFormat(ByVal Typ As String, ByVal Nm As String, ByVal Tdet As String, ByVal sC As String) As String
        Try
            Using Cn As NpgsqlConnection = Connect(sC)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    Run(Cn, "delete from reportformat where rf_typ = @typ and rf_name = @nm", "typ", Trim(Typ), "nm", Trim(Nm))
                    For Each R As Dictionary(Of String, String) In DetRows(Tdet)
                        Run(Cn, "insert into reportformat (rf_typ, rf_name, rf_fld, rf_visible, rf_vindex, rf_grindex, rf_width) " &
                            "values (@typ, @nm, @fld, @vis, @vindex, @grindex, @width)", "typ", Trim(Typ), "nm", Trim(Nm), "fld", Field(R, "CRF_FLD"),
                            "vis", Field(R, "CRF_VISIBLE"), "vindex", CInt(Val(Field(R, "CRF_VINDEX"))), "grindex", CInt(Val(Field(R, "CRF_GRINDEX"))),
                            "width", CInt(Val(Field(R, "CRF_WIDTH"))))
                    Next
                    Tr.Commit()
                End Using
            End Using
            Return "1"
        Catch ex As Exception
            Console.Error.WriteLine("fbAddReportFormat: " & ex.Message)
            Return ex.Message
        End Try
    End Function
#End Region

    ''' <summary>
    ''' The lines of bank account Cod between the dates in branch Brcod for reconciliation, each
    ''' with its id and clearing date: with Opt 0 only those not cleared as on dtt, else all.
    ''' </summary>
    Public Function fvGetBrsentry(ByVal sCons As String, ByVal dtf As String, ByVal dtt As String, ByVal Brcod As String, ByVal Cod As String, ByVal Opt As Integer, ByVal Wusr As String, ByVal Wpwd As String) As DataSet
        Return GetDataSet(sCons, "select le_id, le_dt, le_vtyp, le_vn, le_chn, le_chdt, le_rn, particulars, " &
            "case when le_tc = '1' then le_amt else 0 end as debit, case when le_tc = '2' then le_amt else 0 end as credit, le_cdt from (" &
            LedgerLines &
            "where a.ac_cod = @cod and (cast(@bc as text) = '' or l.le_bc = @bc) and l.le_dt >= @f and l.le_dt < @t + interval '1 day' " &
            "and (@opt <> 0 or l.le_cdt is null or l.le_cdt >= @t + interval '1 day')) b order by le_dt, le_vtyp, le_vn, le_id",
            "cod", UCase(Trim(Cod)), "bc", UCase(Trim(Brcod)), "f", StmDate(dtf), "t", StmDate(dtt), "opt", Opt)
    End Function

    ''' <summary>Sets (fLG "1") or clears the clearing date DT of ledger line ID, and its cleared flag 'Y' that the pass book reads.</summary>
    Public Function fbUPD_BRSENT(ByVal DT As String, ByVal fLG As String, ByVal ID As Double, ByVal sCons As String, ByVal Wusr As String, ByVal Wpwd As String) As Boolean
        Return Execute(sCons, "update ledger set le_cdt = case when @flg = '1' then cast(@dt as timestamp) end, le_flg = case when @flg = '1' then 'Y' else '' end where le_id = @id",
            "flg", Trim(fLG), "dt", If(Trim(fLG) = "1", StmDate(DT), Nothing), "id", CLng(ID)) > 0
    End Function

    ''' <summary>
    ''' The balances of account acid (branch Brid, every branch when 0) as on ToDt: as per the books
    ''' (bookbal), its uncleared debits and credits, and as per the bank (bankbal, the cleared lines).
    ''' </summary>
    Public Function GetBRSBAL(ByVal TS As String, ByVal ToDt As String, ByRef Brid As Double, ByVal acid As Double) As DataSet
        Return GetDataSet(TS, "select coalesce(sum(le_amt * le_trn), 0) as bookbal, " &
            "coalesce(sum(case when uncl and le_tc = '1' then le_amt end), 0) as uncleareddr, " &
            "coalesce(sum(case when uncl and le_tc = '2' then le_amt end), 0) as unclearedcr, " &
            "coalesce(sum(case when not uncl then le_amt * le_trn end), 0) as bankbal " &
            "from (select le_amt, le_trn, le_tc, (le_cdt is null or le_cdt >= @t + interval '1 day') as uncl from ledger " &
            "where le_acid = @acid and (@brid = 0 or le_brid = @brid) and le_dt < @t + interval '1 day') b",
            "t", StmDate(ToDt), "acid", CLng(acid), "brid", CLng(Brid))
    End Function

    ''' <summary>A customer's outstanding bills for Billing's Outstanding button (BillOut), as the account statements have them.</summary>
    Public Function fvGetOUTBILLING(ByVal sConnStr As String, ByVal ToDt As String, ByVal Brcod As String, ByVal COD As String, ByVal ofrom As String) As DataSet
        Return Outstanding(sConnStr, ToDt, Brcod, COD, ofrom, Receivable(COD), "", 0, "")
    End Function

End Class
End Namespace
