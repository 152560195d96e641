' Stand-in for the DBService web service: the web methods of the purchase and stock reports (and of
' the bill screens' and Product Info's stock ledger and sales movement of a product). The
' account-side purchase register (AcPurRegNew) and purchase return register (AcPretRegNew) read the
' purchase vouchers ('04': supplier credited on line 0, purchase and tax heads debited) and purchase
' return vouchers ('06': supplier debited, heads credited) of the ledger table
' (sql/accounts.vouchers.sql) with the accounts (acmas, acaddress). The stock reports are given the
' inventory catalog (m_InvConstring); the products (promas) and their stock batches (stomas) are in
' the accounts catalog of the same year (sql/accounts.products.sql), which the master's yearmas names.
' The stock statement, ledger and movement and the non-moving items take the stock's movements from
' the sales and delivery note lines (sql/accounts.Sales.sql) and the posted stock adjustments
' (sql/accounts.Purchase.sql); the indent report reads the branch indents (sql/accounts.Purchase.sql).
' The purchase order, purchase and purchase return registers read the purchase orders (lpohead,
' lpodet), the posted GRNs (rcthead, rctdet) and purchase returns (prethead, pretdet) of
' sql/accounts.Purchase.sql; the pending transfers the branch transfers (tfrhead, sql/accounts.Sales.sql);
' the updated PDT stock report the posted physical stock entries (stkentry, stkentrydet).
Imports System.Xml
Imports Npgsql

Namespace allaNia.DBService
Partial Public Class DBService

#Region "Purchase and purchase return registers (ledger)"
    ' The head lines of the register's vouchers: type @vtyp, side @tc, in the dates and branch.
    Private Const PurRegLines As String = "from ledger l join acmas a on a.ac_id = l.le_acid " &
        "where l.le_vtyp = @vtyp and l.le_tc = @tc and l.le_dt >= @f and l.le_dt < @t and (@bc = '' or l.le_bc = @bc) "

    ''' <summary>The register's heads: each account its vouchers' lines post to (LE_COD, AC_NM).</summary>
    Private Function PurRegHeads(ByVal Scon As String, ByVal Vtyp As String, ByVal Tc As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String) As DataSet
        Return GetDataSet(Scon, "select l.le_cod as ""LE_COD"", min(a.ac_nm) as ""AC_NM"" " & PurRegLines &
            "and l.le_sn > 0 group by l.le_cod order by l.le_cod",
            "vtyp", Vtyp, "tc", Tc, "f", StmDate(Dtfr), "t", StmDate(Dtto).AddDays(1), "bc", UCase(Trim(Brcod)))
    End Function

    ''' <summary>The register's lines in date and voucher order (LE_VTYP, LE_VN, LE_DT, LE_RN, LE_COD, LE_AMT).</summary>
    Private Function PurRegGrid(ByVal Scon As String, ByVal Vtyp As String, ByVal Tc As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String) As DataSet
        Return GetDataSet(Scon, "select l.le_vtyp as ""LE_VTYP"", l.le_vn as ""LE_VN"", l.le_dt as ""LE_DT"", l.le_rn as ""LE_RN"", " &
            "l.le_cod as ""LE_COD"", l.le_amt as ""LE_AMT"" " & PurRegLines &
            "and l.le_sn > 0 order by l.le_dt, l.le_vtyp, l.le_vn, l.le_sn",
            "vtyp", Vtyp, "tc", Tc, "f", StmDate(Dtfr), "t", StmDate(Dtto).AddDays(1), "bc", UCase(Trim(Brcod)))
    End Function

    ''' <summary>The party of one voucher: the account on side Tc of its line 0, with its registration number.</summary>
    Private Function PurRegParty(ByVal SC As String, ByVal VN As Double, ByVal VTYP As String, ByVal Tc As String) As DataSet
        Return GetDataSet(SC, "select a.ac_nm, d.ad_stno from ledger l join acmas a on a.ac_id = l.le_acid " &
            "left join acaddress d on d.ad_acid = a.ac_id where l.le_vtyp = @vtyp and l.le_vn = @vn and l.le_tc = @tc " &
            "order by l.le_sn limit 1", "vtyp", Trim(VTYP), "vn", VN, "tc", Tc)
    End Function

    Public Function fvGetACPURreghead(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String) As DataSet
        Return PurRegHeads(Scon, "04", "1", Dtfr, Dtto, Brcod)
    End Function

    Public Function fvGetRptACPURREG(ByVal SC As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String) As DataSet
        Return PurRegGrid(SC, "04", "1", FromDt, ToDt, Brcod)
    End Function

    Public Function fvGetRptACPURREGCR(ByVal SC As String, ByVal VN As Double, ByVal VTYP As String) As DataSet
        Return PurRegParty(SC, VN, VTYP, "2")
    End Function

    Public Function fvGetACPRETreghead(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String) As DataSet
        Return PurRegHeads(Scon, "06", "2", Dtfr, Dtto, Brcod)
    End Function

    Public Function fvGetRptACPRETREG(ByVal SC As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String) As DataSet
        Return PurRegGrid(SC, "06", "2", FromDt, ToDt, Brcod)
    End Function

    Public Function fvGetRptACPRETREGDR(ByVal SC As String, ByVal VN As Double, ByVal VTYP As String) As DataSet
        Return PurRegParty(SC, VN, VTYP, "1")
    End Function
#End Region

#Region "Stock reports (promas, stomas)"
    ''' <summary>The accounts catalog of the year whose inventory catalog InvCon names (yearmas.i_data).</summary>
    Private Function StockCon(ByVal InvCon As String) As String
        Dim Inv As String = CatalogOf(InvCon)
        Using Cn As NpgsqlConnection = Connect("Initial Catalog=ALLANIAMAS")
            Dim Ac As Object = Scalar(Cn, "select yr_database from yearmas where i_data = @inv and coalesce(yr_database, '') <> '' limit 1", "inv", Inv)
            If Ac Is Nothing OrElse IsDBNull(Ac) Then Return InvCon
            Return "Initial Catalog=" & Trim(CStr(Ac))
        End Using
    End Function

    ' The list a stock report is chosen by: C companies (PM_CC), G groups (PM_IG), T sub groups (PM_SG);
    ' S the suppliers a request for proposal goes to (RFP).
    Private Function StockListOf(ByVal Opt As String) As String()
        Select Case UCase(Trim(Opt))
            Case "S" : Return New String() {"(select * from acmas where ac_untyp = 'SC') s", "ac_cod", "ac_nm", ""}
            Case "G" : Return New String() {"genmas", "ge_cod", "ge_nm", "pm_ig"}
            Case "T" : Return New String() {"sgroup", "sg_cod", "sg_nm", "pm_sg"}
            Case Else : Return New String() {"commas", "cm_cod", "cm_nm", "pm_cc"}
        End Select
    End Function

    ''' <summary>The codes ticked (Sel) in the list the client sends as DataTable XML (code, Name, Sel).</summary>
    Private Function StockListCodes(ByVal List As String) As String()
        Dim Codes As New List(Of String)
        If Trim(List) = "" Then Return Codes.ToArray()
        Dim Doc As New XmlDocument
        Doc.LoadXml(List)
        For Each N As XmlNode In Doc.DocumentElement.ChildNodes
            Dim C As XmlNode = N.Item("code")
            Dim Sel As XmlNode = N.Item("Sel")
            If C Is Nothing Then Continue For
            If Sel IsNot Nothing AndAlso LCase(Trim(Sel.InnerText)) <> "true" Then Continue For
            Codes.Add(UCase(Trim(C.InnerText)))
        Next
        Return Codes.ToArray()
    End Function

    ''' <summary>The companies (C), groups (G) or sub groups (T) a stock report lists: code, Name.</summary>
    Public Function fvGetRPTLIST(ByVal sCons As String, ByVal Opt As String, ByVal Wusr As String, ByVal Wpwd As String) As DataSet
        Dim L() As String = StockListOf(Opt)
        Return GetDataSet(StockCon(sCons), "select " & L(1) & " as code, " & L(2) & " as ""Name"" from " & L(0) & " order by " & L(2))
    End Function

    ''' <summary>
    ''' The batch-wise stock: each batch in stock (stomas, quantity in loose units) of the products of
    ''' the ticked companies, groups or sub groups, in branch Brcod ("" every branch), received by Dt.
    ''' </summary>
    Public Function fvGetBatchStock(ByVal Scon As String, ByVal Dt As String, ByVal Opt As String, ByVal List As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Dim L() As String = StockListOf(Opt)
        Return GetDataSet(StockCon(Scon), "select coalesce(g." & L(2) & ", p." & L(3) & ") as ""NAME"", p.pm_cod as ""PM_COD"", p.pm_nm, " &
            "coalesce(p.pm_un, 1) as pm_un, s.st_brcod, s.st_bn, s.st_exp, s.st_rn, s.st_bdt, s.st_qty, s.st_prt, s.st_srt, s.st_mrp, " &
            "s.st_qty * coalesce(s.st_prt, 0) / case when coalesce(p.pm_un, 0) = 0 then 1 else p.pm_un end as st_value " &
            "from stomas s join promas p on p.pm_cod = s.st_cod left join " & L(0) & " g on g." & L(1) & " = p." & L(3) & " " &
            "where s.st_qty <> 0 and upper(p." & L(3) & "::text) = any(@codes) and (@bc = '' or s.st_brcod = @bc) " &
            "and (s.st_dt is null or s.st_dt < @dt) order by 1, p.pm_nm, s.st_id",
            "codes", StockListCodes(List), "bc", UCase(Trim(Brcod)), "dt", StmDate(Dt).AddDays(1))
    End Function
    ' An expiry as stomas keeps it (dd-MM-yyyy, dd/MM/yyyy or yyyy-MM-dd text), as a date.
    Private Const StockExpiry As String = "(case when s.st_exp ~ '^[0-9]{1,2}[-/][0-9]{1,2}[-/][0-9]{4}' then to_date(replace(s.st_exp::text, '/', '-'), 'DD-MM-YYYY') " &
        "when s.st_exp ~ '^[0-9]{4}[-/][0-9]{1,2}[-/][0-9]{1,2}' then to_date(replace(s.st_exp::text, '/', '-'), 'YYYY-MM-DD') end)::timestamp"

    ''' <summary>
    ''' The expiry list: each batch in stock in branch Brcod ("" every branch) whose expiry falls from
    ''' Dtf to Dtt; Opt 1 only the batches bought from supplier sCode (ST_SUP).
    ''' </summary>
    Public Function fvGetExpList(ByVal sCons As String, ByVal Dtf As String, ByVal Dtt As String, ByVal Opt As Integer, ByVal sCode As String, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String) As DataSet
        Return GetDataSet(StockCon(sCons), "select p.pm_cod, p.pm_nm, s.st_brcod, s.st_bn, " & StockExpiry & " as st_expdt, " &
            "s.st_qty / case when coalesce(p.pm_un, 0) = 0 then 1 else p.pm_un end as st_qty, s.st_prt, s.st_mrp, s.st_sup, a.ac_nm " &
            "from stomas s join promas p on p.pm_cod = s.st_cod left join acmas a on a.ac_cod = s.st_sup " &
            "where s.st_qty <> 0 and " & StockExpiry & " between @f and @t and (@bc = '' or s.st_brcod = @bc) " &
            "and (@opt <> 1 or s.st_sup = @sup) order by 5, p.pm_nm",
            "f", StmDate(Dtf), "t", StmDate(Dtt), "bc", UCase(Trim(Brcod)), "opt", Opt, "sup", Trim(sCode))
    End Function
    ''' <summary>
    ''' The branch-wise stock: per product of the ticked companies, groups or sub groups and per
    ''' branch, the stock (stomas, in loose units) of the batches received by Dt.
    ''' </summary>
    Public Function fvGetBranchStockstatement(ByVal Scon As String, ByVal Dt As String, ByVal Opt As String, ByVal List As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Dim L() As String = StockListOf(Opt)
        Return GetDataSet(StockCon(Scon), "select coalesce(min(g." & L(2) & "), p." & L(3) & ") as ""NAME"", p.pm_cod, p.pm_nm, coalesce(p.pm_un, 1) as pm_un, " &
            "s.st_brcod, sum(s.st_qty) as st_qty from stomas s join promas p on p.pm_cod = s.st_cod " &
            "left join " & L(0) & " g on g." & L(1) & " = p." & L(3) & " " &
            "where upper(p." & L(3) & "::text) = any(@codes) and (s.st_dt is null or s.st_dt < @dt) " &
            "group by p." & L(3) & ", p.pm_cod, p.pm_nm, p.pm_un, s.st_brcod having sum(s.st_qty) <> 0 order by 1, p.pm_nm, s.st_brcod",
            "codes", StockListCodes(List), "dt", StmDate(Dt).AddDays(1))
    End Function
    ''' <summary>
    ''' The stock adjustment register: the lines of the posted stock adjustments (adjhead, adjdet of
    ''' sql/accounts.Purchase.sql) dated Dtfr to Dtto in branch Brcod ("" every branch), each with the
    ''' packs and loose units added and taken off, the net in loose units and its value at the rate.
    ''' </summary>
    Public Function fvGetStkAdjReg(ByVal S As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String) As DataSet
        Return GetDataSet(S, "select h.ah_billno, h.ah_dt, h.ah_brcod, d.ad_slno, d.ad_cod, p.pm_nm, coalesce(nullif(p.pm_un, 0), 1) as pm_un, st.st_bn, " &
            "d.ad_rate, d.ad_aqty, d.ad_alqty, d.ad_mqty, d.ad_mlqty, " &
            "(d.ad_aqty - d.ad_mqty) * coalesce(nullif(p.pm_un, 0), 1) + d.ad_alqty - d.ad_mlqty as ad_netqty, " &
            "((d.ad_aqty - d.ad_mqty) + (d.ad_alqty - d.ad_mlqty) / coalesce(nullif(p.pm_un, 0), 1)) * coalesce(d.ad_rate, 0) as ad_value " &
            "from adjhead h join adjdet d on d.ad_vn = h.ah_vn left join promas p on p.pm_cod = d.ad_cod left join stomas st on st.st_id = d.ad_stid " &
            "where h.ah_flg = 'Y' and h.ah_dt >= @f and h.ah_dt < @t and (@bc = '' or h.ah_brcod = @bc) " &
            "order by h.ah_dt, h.ah_brcod, h.ah_vn, d.ad_slno",
            "f", StmDate(Dtfr), "t", StmDate(Dtto).AddDays(1), "bc", UCase(Trim(Brcod)))
    End Function
    ''' <summary>
    ''' The indent report: the lines of the branch indents (brindent, brindentdet of
    ''' sql/accounts.Purchase.sql) dated Dtf to Dtto; Opt 0 every indent, 1 the pending ones, 2 the
    ''' approved ones; store 0 the indents of branch Brcod, 1 those of every branch.
    ''' </summary>
    Public Function fvGetIndentReport(ByVal SC As String, ByVal Dtf As String, ByVal Dtto As String, ByVal Opt As Integer, ByVal Brcod As String, ByVal store As Integer) As DataSet
        Return GetDataSet(SC, "select h.bi_vno, h.bi_dt, h.bi_brcod, b.br_nm, a.ac_nm, d.bi_sno, d.bi_pmcod, p.pm_nm, p.pm_un, d.bi_stk, d.bi_qty, d.bi_rt, " &
            "d.bi_qty * coalesce(d.bi_rt, 0) as bi_value, case when h.bi_flg = 'A' then 'Approved' else 'Pending' end as bi_status " &
            "from brindent h join brindentdet d on d.bi_brcod = h.bi_brcod and d.bi_vno = h.bi_vno " &
            "left join promas p on p.pm_cod = d.bi_pmcod left join acmas a on a.ac_cod = h.bi_sucod left join brmas b on b.br_cod = h.bi_brcod " &
            "where h.bi_dt >= @f and h.bi_dt < @t and (@store = 1 or h.bi_brcod = @bc) " &
            "and (@opt = 0 or (@opt = 1 and h.bi_flg <> 'A') or (@opt = 2 and h.bi_flg = 'A')) " &
            "order by h.bi_dt, h.bi_brcod, h.bi_vno, d.bi_sno",
            "f", StmDate(Dtf), "t", StmDate(Dtto).AddDays(1), "store", store, "bc", UCase(Trim(Brcod)), "opt", Opt)
    End Function
    ''' <summary>
    ''' The non-moving items: the products in stock in branch Brcod ("" every branch) whose last issue
    ''' (PM_LID or their last sale in saldet) is before FromDt or never was, of company (Opt C), group
    ''' (G), sub group (T) or supplier (S) Grcod ("" every one); with the last receipt (PM_LRD or the
    ''' latest batch date), the stock in packs and its value at the purchase rate.
    ''' </summary>
    Public Function fvRPTNonMov(ByVal sConnStr As String, ByVal FromDt As String, ByRef Brcod As String, ByVal Grcod As String, ByVal Opt As String) As DataSet
        Dim L() As String
        If UCase(Trim(Opt)) = "S" Then
            L = New String() {"acmas", "ac_cod", "ac_nm", "pm_sup"}
        Else
            L = StockListOf(Opt)
        End If
        Return GetDataSet(sConnStr, "select * from (select p.pm_cod as ""PM_COD"", p.pm_nm as ""PM_NM"", " &
            "coalesce(p.pm_lrd, max(s.st_dt)) as ""PM_LRD"", " &
            "greatest(p.pm_lid, (select max(d.sd_dt) from saldet d where d.sd_pc = p.pm_cod and (@bc = '' or d.sd_brcod = @bc))) as ""PM_LID"", " &
            "sum(s.st_qty) / coalesce(nullif(p.pm_un, 0), 1) as st_qty, sum(s.st_qty * coalesce(s.st_prt, 0)) / coalesce(nullif(p.pm_un, 0), 1) as st_val, " &
            "coalesce(min(g." & L(2) & "), p." & L(3) & ") as cm_nm " &
            "from promas p join stomas s on s.st_cod = p.pm_cod left join " & L(0) & " g on g." & L(1) & " = p." & L(3) & " " &
            "where (@bc = '' or s.st_brcod = @bc) and (@code = '' or p." & L(3) & " = @code) " &
            "group by p.pm_id, p.pm_cod, p.pm_nm, p.pm_un, p.pm_lrd, p.pm_lid, p." & L(3) & ") x " &
            "where x.""PM_LID"" is null or x.""PM_LID"" < @f order by x.cm_nm, x.""PM_NM""",
            "bc", UCase(Trim(Brcod)), "code", Trim(Grcod), "f", StmDate(FromDt))
    End Function
    ' A stock report's movements in branch @bc ("" every branch), in loose units, each with its date and
    ' the order it was entered in (ord): the sales (cancelled bills and the lines of an invoiced delivery
    ' note, whose note took the stock, left out) and delivery note lines that took stock from a batch
    ' (saldet, dcsaldet of sql/accounts.Sales.sql; issues, with their value at the selling rate);
    ' the GRN lines (rctdet; receipts), a cancelled GRN's lines taken back out when it was cancelled; and as other receipts
    ' and other issues the posted stock adjustments and PDT entries (adjdet, stkentrydet of
    ' sql/accounts.Purchase.sql), purchase returns (pretdet), sales returns (sretdet, cancelled ones left out) and branch
    ' transfers out of @bc (tfrdet; the branch a transfer went to takes it in by its GRN).
    Private Const StockMoves As String = "mv as (" &
        "select sd_pc as cod, sd_dt as dt, sd_no::text as vno, 'Sales' as typ, 0::float8 as rct, 0::float8 as othrct, " &
        "coalesce(sd_qty, 0) + coalesce(sd_frq, 0) as iss, 0::float8 as othiss, coalesce(sd_qty, 0) * coalesce(sd_srt, 0) as issval, sd_entry as ord " &
        "from saldet where coalesce(sd_stid, 0) <> 0 and coalesce(sd_dcsdid, 0) = 0 and (@bc = '' or sd_brcod = @bc) and not exists (select 1 from salhead where sh_id = sd_shid and sh_flg = 'C') " &
        "union all select sd_pc, sd_dt, sd_no::text, 'Delivery Note', 0, 0, coalesce(sd_qty, 0) + coalesce(sd_frq, 0), 0, coalesce(sd_qty, 0) * coalesce(sd_srt, 0), sd_entry " &
        "from dcsaldet where coalesce(sd_stid, 0) <> 0 and (@bc = '' or sd_brcod = @bc) " &
        "union all select d.ad_cod, h.ah_dt, h.ah_billno::text, 'Stock Adjustment', 0, " &
        "greatest((d.ad_aqty - d.ad_mqty) * coalesce(nullif(p.pm_un, 0), 1) + d.ad_alqty - d.ad_mlqty, 0), 0, " &
        "greatest(-((d.ad_aqty - d.ad_mqty) * coalesce(nullif(p.pm_un, 0), 1) + d.ad_alqty - d.ad_mlqty), 0), 0, d.ad_entry " &
        "from adjhead h join adjdet d on d.ad_vn = h.ah_vn left join promas p on p.pm_cod = d.ad_cod " &
        "where h.ah_flg = 'Y' and (@bc = '' or h.ah_brcod = @bc) " &
        "union all select d.rd_pc, d.rd_dt, d.rd_grn::text, 'GRN', (d.rd_qty + d.rd_frq + coalesce(s.st_repl, 0)) * coalesce(nullif(d.rd_bun, 0), 1), 0, 0, 0, 0, d.rd_entry " &
        "from rctdet d left join stomas s on s.st_id = d.rd_stid where (@bc = '' or d.rd_brcod = @bc) " &
        "union all select d.rd_pc, coalesce(h.rh_cdt, d.rd_dt), d.rd_grn::text, 'GRN Cancel', 0, 0, 0, (d.rd_qty + d.rd_frq) * coalesce(nullif(d.rd_bun, 0), 1), 0, coalesce(h.rh_centry, d.rd_entry) " &
        "from rctdet d join rcthead h on h.rh_id = d.rd_rhid where h.rh_flg = 'C' and (@bc = '' or d.rd_brcod = @bc) " &
        "union all select d.rd_pc, d.rd_dt, d.rd_no::text, 'Purchase Return', 0, 0, 0, (d.rd_qty + d.rd_frq) * coalesce(nullif(d.rd_bun, 0), 1), 0, d.rd_entry " &
        "from pretdet d join prethead h on h.rh_id = d.rd_rhid where coalesce(h.rh_flg, '') <> 'C' and (@bc = '' or d.rd_brcod = @bc) " &
        "union all select sd_pc, sd_dt, sd_no::text, 'Sales Return', 0, coalesce(sd_qty, 0) + coalesce(sd_frq, 0), 0, 0, 0, sd_entry " &
        "from sretdet where coalesce(sd_stid, 0) <> 0 and (@bc = '' or sd_brcod = @bc) and not exists (select 1 from srethead where sh_id = sd_shid and sh_flg = 'C') " &
        "union all select d.sd_pc, d.sd_dt, d.sd_no::text, 'Branch Transfer Out', 0, 0, 0, coalesce(d.sd_qty, 0) + coalesce(d.sd_frq, 0), 0, d.sd_entry " &
        "from tfrdet d join tfrhead h on h.sh_id = d.sd_shid where coalesce(d.sd_stid, 0) <> 0 and coalesce(h.sh_flg, '') <> 'C' and (@bc = '' or d.sd_brcod = @bc) " &
        "union all select d.sd_pc, h.sh_dt, h.sh_vn::text, 'PDT Conversion', 0, greatest(d.sd_qty - d.sd_bqty, 0), 0, greatest(d.sd_bqty - d.sd_qty, 0), 0, d.sd_entry " &
        "from stkentrydet d join stkentry h on h.sh_vn = d.sd_vn and h.sh_brcod = d.sd_brcod where h.sh_uflg = 'Y' and (@bc = '' or h.sh_brcod = @bc))"

    ''' <summary>
    ''' The stock statement: per product of the ticked companies, groups or sub groups, in branch Brcod,
    ''' its stock at the end of Dt (opening), its receipts, other receipts, issues and other issues
    ''' from dtf to dtt and its stock at the end of dtt (closing), in loose units, valued at the
    ''' product's purchase rate (issues at the selling rate). A day's stock is the batches' stock now
    ''' (stomas) less the movements after it.
    ''' </summary>
    Public Function fvGetStockstatement(ByVal Scon As String, ByVal Dt As String, ByVal dtf As String, ByVal dtt As String, ByVal Opt As String, ByVal List As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Dim L() As String = StockListOf(Opt)
        Return GetDataSet(StockCon(Scon), "with " & StockMoves & ", " &
            "st as (select st_cod, sum(coalesce(st_qty, 0)) as qty from stomas where (@bc = '' or st_brcod = @bc) group by st_cod), " &
            "m as (select cod, sum(case when dt >= @o then rct + othrct - iss - othiss else 0 end) as aftop, " &
            "sum(case when dt >= @c then rct + othrct - iss - othiss else 0 end) as aftcl, " &
            "sum(case when dt >= @o and dt < @c then rct else 0 end) as rct, sum(case when dt >= @o and dt < @c then othrct else 0 end) as othrct, " &
            "sum(case when dt >= @o and dt < @c then iss else 0 end) as iss, sum(case when dt >= @o and dt < @c then othiss else 0 end) as othiss, " &
            "sum(case when dt >= @o and dt < @c then issval else 0 end) as issval from mv group by cod), " &
            "x as (select coalesce(g." & L(2) & ", p." & L(3) & ") as ""NAME"", p.pm_cod as code, p.pm_cod as ""PM_COD"", p.pm_barcode as ""PM_BARCODE"", " &
            "p.pm_hsn as ""PM_HSN"", p.pm_nm, coalesce(nullif(p.pm_un, 0), 1) as pm_un, p.pm_rck, coalesce(p.pm_prt, 0) as prt, " &
            "coalesce(st.qty, 0) - coalesce(m.aftop, 0) as opqty, coalesce(m.rct, 0) as rctqty, 0::float8 as rctfqty, coalesce(m.othrct, 0) as othrctqty, " &
            "coalesce(m.iss, 0) as issqty, coalesce(m.othiss, 0) as othissqty, coalesce(st.qty, 0) - coalesce(m.aftcl, 0) as clqty, coalesce(m.issval, 0) as issval " &
            "from promas p left join st on st.st_cod = p.pm_cod left join m on m.cod = p.pm_cod left join " & L(0) & " g on g." & L(1) & " = p." & L(3) & " " &
            "where upper(p." & L(3) & "::text) = any(@codes) and (st.st_cod is not null or m.cod is not null)) " &
            "select ""NAME"", code, ""PM_COD"", ""PM_BARCODE"", ""PM_HSN"", pm_nm, pm_un, pm_rck, opqty, rctqty, rctfqty, othrctqty, issqty, othissqty, clqty, " &
            "opqty / pm_un * prt as opprtval, rctqty / pm_un * prt as rctprtval, othrctqty / pm_un * prt as othrctprtval, issval as ""issSrtval"", " &
            "othissqty / pm_un * prt as othissprtval, clqty / pm_un * prt as clprtval from x order by ""NAME"", pm_nm",
            "bc", UCase(Trim(Brcod)), "codes", StockListCodes(List), "o", StmDate(Dt).AddDays(1), "c", StmDate(dtt).AddDays(1))
    End Function
    ''' <summary>
    ''' The stock ledger of product Code in branch Brcod: its opening stock at the end of Dt, then each
    ''' movement from dtf to dtt by date (within a day as entered) with the receipts, issues and running balance, in packs
    ''' (id, Product, Date, Particulars, VouNo, Receipts, Issues, Balance).
    ''' </summary>
    Public Function fvGetStockLEDGER(ByVal Scon As String, ByVal Dt As String, ByVal dtf As String, ByVal dtt As String, ByVal Code As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(StockCon(Scon), "with " & StockMoves & ", " &
            "p as (select pm_cod, pm_nm, coalesce(nullif(pm_un, 0), 1) as un from promas where pm_cod = @code), " &
            "op as (select coalesce((select sum(coalesce(st_qty, 0)) from stomas where st_cod = @code and (@bc = '' or st_brcod = @bc)), 0) - " &
            "coalesce((select sum(rct + othrct - iss - othiss) from mv where cod = @code and dt >= @o), 0) as qty), " &
            "l as (select 0 as id, @o - interval '1 day' as dt, 'Opening Stock' as typ, '' as vno, case when op.qty > 0 then op.qty else 0 end as rct, " &
            "case when op.qty < 0 then -op.qty else 0 end as iss from op " &
            "union all select row_number() over (order by dt, ord, iss), dt, typ, vno, rct + othrct, iss + othiss from mv where cod = @code and dt >= @o and dt < @c) " &
            "select l.id, p.pm_nm as ""Product"", l.dt as ""Date"", l.typ as ""Particulars"", l.vno as ""VouNo"", l.rct / p.un as ""Receipts"", l.iss / p.un as ""Issues"", " &
            "sum(l.rct - l.iss) over (order by l.id) / p.un as ""Balance"" from l cross join p order by l.id",
            "code", Trim(Code), "bc", UCase(Trim(Brcod)), "o", StmDate(Dt).AddDays(1), "c", StmDate(dtt).AddDays(1))
    End Function
    ''' <summary>
    ''' The stock movement: per product of company (Opt C), group (G) or sub group (T) Code ("" every
    ''' product) in branch Brcod, its stock at the end of Dt, its receipts and issues from dtf to dtt
    ''' (other receipts and issues included), its stock at the end of dtt and the share of the stock
    ''' on hand that moved (issues / (opening + receipts) %), the fastest moving first.
    ''' </summary>
    Public Function fvGetStockMovement(ByVal Scon As String, ByVal Dt As String, ByVal dtf As String, ByVal dtt As String, ByVal Opt As String, ByVal Code As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Dim L() As String = StockListOf(Opt)
        Return GetDataSet(StockCon(Scon), "with " & StockMoves & ", " &
            "st as (select st_cod, sum(coalesce(st_qty, 0)) as qty from stomas where (@bc = '' or st_brcod = @bc) group by st_cod), " &
            "m as (select cod, sum(case when dt >= @o then rct + othrct - iss - othiss else 0 end) as aftop, " &
            "sum(case when dt >= @c then rct + othrct - iss - othiss else 0 end) as aftcl, " &
            "sum(case when dt >= @o and dt < @c then rct + othrct else 0 end) as rct, sum(case when dt >= @o and dt < @c then iss + othiss else 0 end) as iss " &
            "from mv group by cod), " &
            "x as (select p.pm_cod, p.pm_nm, coalesce(nullif(p.pm_un, 0), 1) as un, coalesce(st.qty, 0) - coalesce(m.aftop, 0) as opqty, " &
            "coalesce(m.rct, 0) as rctqty, coalesce(m.iss, 0) as issqty, coalesce(st.qty, 0) - coalesce(m.aftcl, 0) as clqty " &
            "from promas p left join st on st.st_cod = p.pm_cod left join m on m.cod = p.pm_cod " &
            "where (@code = '' or p." & L(3) & " = @code) and (st.st_cod is not null or m.cod is not null)) " &
            "select pm_cod, pm_nm, opqty / un as opqty, rctqty / un as rctqty, issqty / un as issqty, clqty / un as clqty, " &
            "case when opqty + rctqty > 0 then round((issqty * 100 / (opqty + rctqty))::numeric, 2)::float8 else 0 end as movper " &
            "from x order by movper desc, pm_nm",
            "bc", UCase(Trim(Brcod)), "code", Trim(Code), "o", StmDate(Dt).AddDays(1), "c", StmDate(dtt).AddDays(1))
    End Function
    ''' <summary>
    ''' The combo ledger: each sale of a combo pack (combopack, combodet) dated dtf to dtt in branch
    ''' Brcod, with the quantity of each of its items that went out with it (packs sold times the
    ''' item's quantity in the pack).
    ''' </summary>
    Public Function fvGetCOMBOLEDGER(ByVal Scon As String, ByVal dtf As String, ByVal dtt As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(StockCon(Scon), "select c.co_pmcod, cp.pm_nm as co_nm, d.sd_dt, d.sd_no, d.sd_brcod, " &
            "(coalesce(d.sd_qty, 0) + coalesce(d.sd_frq, 0)) / coalesce(nullif(d.sd_bun, 0), 1) as co_qty, cd.cd_slno, cd.cd_pmcod, ip.pm_nm as cd_nm, " &
            "(coalesce(d.sd_qty, 0) + coalesce(d.sd_frq, 0)) / coalesce(nullif(d.sd_bun, 0), 1) * coalesce(cd.cd_qty, 0) as cd_qty " &
            "from saldet d join combopack c on c.co_pmcod = d.sd_pc join combodet cd on cd.cd_coid = c.co_id " &
            "left join promas cp on cp.pm_cod = c.co_pmcod left join promas ip on ip.pm_cod = cd.cd_pmcod " &
            "where d.sd_dt >= @f and d.sd_dt < @t and (@bc = '' or d.sd_brcod = @bc) order by c.co_pmcod, d.sd_dt, d.sd_no, d.sd_id, cd.cd_slno",
            "f", StmDate(dtf), "t", StmDate(dtt).AddDays(1), "bc", UCase(Trim(Brcod)))
    End Function
#End Region

#Region "Purchase order and adhoc registers"
    ''' <summary>
    ''' The purchase orders' lines (lpohead, lpodet of sql/accounts.Purchase.sql) dated DTF to Dtto in
    ''' branch Brcod; Opt 0 every order, 1 the pending ones (not received in full), 2 the approved ones.
    ''' </summary>
    Public Function fvGetLPOReport(ByVal SC As String, ByVal DTF As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer) As DataSet
        Return GetDataSet(SC, "select h.bi_no, h.bi_vno, h.bi_dt, a.ac_nm, d.bi_sno, d.bi_pmcod, p.pm_nm, p.pm_un, d.bi_qty, d.bi_frq, d.bi_rt, " &
            "coalesce(nullif(d.bi_amt, 0), d.bi_qty * coalesce(d.bi_rt, 0) - coalesce(d.bi_disamt, 0)) as bi_amt, " &
            "case when h.bi_flg = 'A' then 'Approved' else 'Pending' end as bi_status " &
            "from lpohead h join lpodet d on d.bi_vno = h.bi_vno left join promas p on p.pm_cod = d.bi_pmcod left join acmas a on a.ac_cod = h.bi_sucod " &
            "where h.bi_dt >= @f and h.bi_dt < @t and h.bi_brcod = @bc " &
            "and (@opt = 0 or (@opt = 1 and h.bi_flg <> 'A' and " & LpoOpen & ") or (@opt = 2 and h.bi_flg = 'A')) order by h.bi_dt, h.bi_vno, d.bi_sno",
            "f", StmDate(DTF), "t", StmDate(Dtto).AddDays(1), "bc", UCase(Trim(Brcod)), "opt", Opt)
    End Function

    ''' <summary>
    ''' The consolidated PO (PoAnalysis): for the products of company Code (Opt 0, the list's one
    ''' entry, Companywise; "" every company), their sales (saldet) in branch Brcod ("" every branch)
    ''' from Dtf to Dtt (sq) and in the current month (CDTF to CDTT), the last month, the month before
    ''' and the last 3, 6 and 12 months, their stock (stomas) and their quantity on pending purchase
    ''' orders (lpohead, lpodet), in packs; qty is what to order to cover into days at the period's
    ''' daily sales (over range days) beyond the stock and the pending orders. All 0 lists only the
    ''' products sold in the period.
    ''' </summary>
    Public Function fvRPTPOANALYSIS(ByVal sc As String, ByVal Dtf As String, ByVal Brcod As String, ByVal Dtt As String, ByVal range As Integer, ByVal into As Double, ByVal All As Integer, ByVal DTF1 As String, ByVal DTT1 As String, ByVal DTF2 As String, ByVal DTT2 As String, ByVal CDTF As String, ByVal CDTT As String, ByVal DTF3 As String, ByVal DTT3 As String, ByVal DTF6 As String, ByVal DTT6 As String, ByVal DTF12 As String, ByVal DTT12 As String, ByVal Opt As Integer, ByVal Code As String) As DataSet
        Dim W As New List(Of Object)
        Dim Cols As New List(Of String)
        For Each P As String() In {New String() {"sq", Dtf, Dtt}, New String() {"cms", CDTF, CDTT}, New String() {"lms1", DTF1, DTT1}, New String() {"lms2", DTF2, DTT2},
                                   New String() {"lms3", DTF3, DTT3}, New String() {"lms6", DTF6, DTT6}, New String() {"lms12", DTF12, DTT12}}
            Cols.Add("sum(case when d.sd_dt >= @" & P(0) & "f and d.sd_dt < @" & P(0) & "t then d.sd_qty else 0 end) as " & P(0))
            W.AddRange(New Object() {P(0) & "f", StmDate(P(1)), P(0) & "t", StmDate(P(2)).AddDays(1)})
        Next
        W.AddRange(New Object() {"bc", UCase(Trim(Brcod)), "code", Trim(Code), "opt", Opt, "all", All, "range", Math.Max(range, 1), "into", into})
        Return GetDataSet(sc, "select pm_cod, pm_nm, pm_un, sq, stk, po, cms, lms1, lms2, lms3, lms6, lms12, " &
            "greatest(ceil(sq / @range * @into) - stk - po, 0) as qty from (" &
            "select p.pm_cod, p.pm_nm, coalesce(nullif(p.pm_un, 0), 1) as pm_un, " &
            "coalesce(s.sq, 0) / coalesce(nullif(p.pm_un, 0), 1) as sq, coalesce(s.cms, 0) / coalesce(nullif(p.pm_un, 0), 1) as cms, " &
            "coalesce(s.lms1, 0) / coalesce(nullif(p.pm_un, 0), 1) as lms1, coalesce(s.lms2, 0) / coalesce(nullif(p.pm_un, 0), 1) as lms2, " &
            "coalesce(s.lms3, 0) / coalesce(nullif(p.pm_un, 0), 1) as lms3, coalesce(s.lms6, 0) / coalesce(nullif(p.pm_un, 0), 1) as lms6, " &
            "coalesce(s.lms12, 0) / coalesce(nullif(p.pm_un, 0), 1) as lms12, " &
            "coalesce((select sum(st.st_qty) from stomas st where st.st_cod = p.pm_cod and (@bc = '' or st.st_brcod = @bc)), 0) / coalesce(nullif(p.pm_un, 0), 1) as stk, " &
            "coalesce((select sum(l.bi_qty) from lpodet l join lpohead h on h.bi_vno = l.bi_vno where l.bi_pmcod = p.pm_cod and h.bi_flg <> 'A' " &
            "and (@bc = '' or h.bi_brcod = @bc)), 0) as po " &
            "from promas p left join (select d.sd_pc, " & String.Join(", ", Cols) & " from saldet d where (@bc = '' or d.sd_brcod = @bc) group by d.sd_pc) s on s.sd_pc = p.pm_cod " &
            "where (@opt <> 0 or @code = '' or p.pm_cc = @code) and (@all = 1 or coalesce(s.sq, 0) <> 0)) x order by pm_nm",
            W.ToArray())
    End Function
    ''' <summary>
    ''' The adhoc pending register: the stock a sale beyond the stock added to the branch (stomas rows
    ''' whose ST_MI, the quantity sold without stock in loose units, is still above 0) dated Dtfr to
    ''' Dtto in branch Brcod, in packs, with its value at the purchase rate.
    ''' </summary>
    Public Function fvGetAdhocregister(ByVal S As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String) As DataSet
        Return GetDataSet(S, "select s.st_dt, s.st_cod, p.pm_nm, coalesce(nullif(p.pm_un, 0), 1) as pm_un, " &
            "s.st_mi::text::float8 / coalesce(nullif(p.pm_un, 0), 1) as st_mi, s.st_prt, " &
            "s.st_mi::text::float8 / coalesce(nullif(p.pm_un, 0), 1) * coalesce(s.st_prt, 0) as st_value " &
            "from stomas s left join promas p on p.pm_cod = s.st_cod " &
            "where coalesce(nullif(trim(s.st_mi::text), ''), '0')::float8 > 0 and s.st_dt >= @f and s.st_dt < @t and s.st_brcod = @bc " &
            "order by s.st_dt, s.st_cod, s.st_id",
            "f", StmDate(Dtfr), "t", StmDate(Dtto).AddDays(1), "bc", UCase(Trim(Brcod)))
    End Function

    ''' <summary>
    ''' The updated PDT stock report (UPDStocklist): the lines of the branch's physical stock entries
    ''' (stkentry, stkentrydet of sql/accounts.Purchase.sql) posted (sh_uflg 'Y') and dated Dtf to
    ''' Dtt: the count, the book stock the posting found, their difference and its value at the cost.
    ''' </summary>
    Public Function fvGetRPT_UPDATEDSTOCKLIST(ByVal sC As String, ByVal Brcod As String, ByVal Dtf As Date, ByVal Dtt As Date, ByVal Wusr As String, ByVal Wpwd As String) As DataSet
        Return GetDataSet(StockCon(sC), "select h.sh_vn as ""EntryNo"", to_char(h.sh_dt, 'DD/MM/YYYY') as ""Date"", d.sd_pc as ""Code"", p.pm_nm as ""Product"", " &
            "d.sd_qty as ""PhyQty"", coalesce(d.sd_bqty, 0) as ""BookQty"", d.sd_qty - coalesce(d.sd_bqty, 0) as ""Difference"", coalesce(d.sd_rate, 0) as ""Rate"", " &
            "(d.sd_qty - coalesce(d.sd_bqty, 0)) * coalesce(d.sd_rate, 0) as ""Value"" from stkentry h join stkentrydet d on d.sd_vn = h.sh_vn and d.sd_brcod = h.sh_brcod " &
            "left join promas p on p.pm_cod = d.sd_pc where h.sh_uflg = 'Y' and h.sh_dt >= @f and h.sh_dt < @t and h.sh_brcod = @bc order by h.sh_dt, h.sh_vn, d.sd_sno, d.sd_id",
            "f", Dtf.Date, "t", Dtt.Date.AddDays(1), "bc", UCase(Trim(Brcod)))
    End Function
#End Region

#Region "Purchase and purchase return registers (GRN and return tables)"
    ' The purchase bills (GRN, rcthead of sql/accounts.Purchase.sql, cancelled ones left out) of branch
    ' @bc dated @f to @t; the register's type is 1 a purchase, 2 a transfer, 3 an international
    ' purchase (the entry's type, 0 to 2, plus one, in the order of the register's type list).
    Private Const PurBillHeads As String = "select h.rh_id, h.rh_dt, h.rh_grn, h.rh_rn, h.rh_bdt, h.rh_sup as su_cod, a.ac_nm as su_nm, " &
        "h.rh_tot, h.rh_taxamt as rh_tax, h.rh_disamt, h.rh_add, h.rh_less, 0::float8 as rh_adj, h.rh_coi, coalesce(h.rh_typ, 0) + 1 as rh_typ, " &
        "h.rh_curcod, h.rh_currate from rcthead h left join acmas a on a.ac_cod = h.rh_sup " &
        "where coalesce(h.rh_flg, '') <> 'C' and h.rh_dt >= @f and h.rh_dt < @t and h.rh_brcod = @bc "

    ''' <summary>The purchase register: the GRNs of the branch in the dates (PurchaseRegNew).</summary>
    Public Function fvGetPurgchagereg(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String) As DataSet
        Return GetDataSet(StockCon(Scon), PurBillHeads & "order by h.rh_dt, h.rh_id",
            "f", StmDate(Dtfr), "t", StmDate(Dtto).AddDays(1), "bc", UCase(Trim(Brcod)))
    End Function

    ''' <summary>The lines of GRN iD of branch brcod, with the product's name, barcode and selling tax and the head's totals (DcPending spreads them over the lines).</summary>
    Public Function fvGetPurgchageregdet(ByVal Scon As String, ByVal iD As Double, ByVal brcod As String, ByVal Usr As String, ByVal Pwd As String) As DataSet
        Return GetDataSet(StockCon(Scon), "select d.rd_pc, p.pm_nm, d.rd_prt, d.rd_srt, d.rd_mrp, d.rd_nrt, d.rd_qty, d.rd_tot as rd_amt, d.rd_disamt, d.rd_taxamt, " &
            "d.rd_frq, 0::float8 as rd_repl, 0::float8 as rd_sho, d.rd_batch as rd_bn, d.rd_ptax, d.rd_tps as rd_tpsp, d.rd_grn, d.rd_bun, p.pm_uom as rd_unp, p.pm_barcode, " &
            "h.rh_tot, h.rh_disamt, h.rh_add, h.rh_less, h.rh_exp, 0::float8 as rh_fri from rctdet d join rcthead h on h.rh_id = d.rd_rhid " &
            "left join promas p on p.pm_cod = d.rd_pc where h.rh_id = @id and h.rh_brcod = @bc order by d.rd_sno, d.rd_id",
            "id", CInt(iD), "bc", UCase(Trim(brcod)))
    End Function

    ''' <summary>
    ''' The purchase returns (prethead, cancelled ones left out) of branch Brcod dated Dtfr to Dtto,
    ''' in the purchase register's columns; the return's number stands in rh_grn, its type is its
    ''' entry's (tprethead), plus one.
    ''' </summary>
    Public Function fvGetPurchaseRetreg(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String) As DataSet
        Return GetDataSet(StockCon(Scon), "select h.rh_id, h.rh_dt, h.rh_no as rh_grn, h.rh_rn, h.rh_bdt, h.rh_sup as su_cod, a.ac_nm as su_nm, h.rh_tot, " &
            "h.rh_taxamt as rh_tax, h.rh_disamt, h.rh_add, h.rh_less, 0::float8 as rh_adj, 0::float8 as rh_coi, coalesce(t.trh_typ, 0) + 1 as rh_typ " &
            "from prethead h left join acmas a on a.ac_cod = h.rh_sup left join tprethead t on t.trh_vn = h.rh_vn " &
            "where coalesce(h.rh_flg, '') <> 'C' and h.rh_dt >= @f and h.rh_dt < @t and h.rh_brcod = @bc order by h.rh_dt, h.rh_id",
            "f", StmDate(Dtfr), "t", StmDate(Dtto).AddDays(1), "bc", UCase(Trim(Brcod)))
    End Function

    ''' <summary>The lines of purchase return iD of branch brcod; the selling rate, net rate and batch are its stock batch's.</summary>
    Public Function fvGetPurchaseretregdet(ByVal Scon As String, ByVal iD As Double, ByVal brcod As String, ByVal Usr As String, ByVal Pwd As String) As DataSet
        Return GetDataSet(StockCon(Scon), "select d.rd_pc, p.pm_nm, d.rd_prt, s.st_srt as rd_srt, d.rd_mrp, coalesce(s.st_nrt, d.rd_prt) as rd_nrt, d.rd_qty, " &
            "d.rd_tot as rd_amt, d.rd_disamt, d.rd_taxamt, d.rd_frq, 0::float8 as rd_repl, s.st_bn as rd_bn, d.rd_ptax, p.pm_tps as rd_tpsp " &
            "from pretdet d join prethead h on h.rh_id = d.rd_rhid left join promas p on p.pm_cod = d.rd_pc left join stomas s on s.st_id = d.rd_stid " &
            "where h.rh_id = @id and h.rh_brcod = @bc order by d.rd_sno, d.rd_id",
            "id", CInt(iD), "bc", UCase(Trim(brcod)))
    End Function

    ' The lines of the GRNs of branch @bc dated @f to @t, of supplier @sup ("" every one), with the
    ' head's number, dates and supplier and the product's company, group and sub group.
    Private Const PurBillLines As String = "select h.rh_id, h.rh_grn, h.rh_dt, h.rh_rn, h.rh_bdt, h.rh_sup as su_cod, a.ac_nm as su_nm, d.rd_sno, " &
        "d.rd_pc as pm_cod, p.pm_nm, coalesce(nullif(p.pm_un, 0), 1) as pm_un, d.rd_prt, d.rd_srt, d.rd_nrt, d.rd_mrp, d.rd_qty, d.rd_frq, d.rd_tot, d.rd_disamt as rd_dis, " &
        "d.rd_taxamt as rd_tax, d.rd_ptax, cm.cm_nm, ge.ge_nm, sg.sg_nm " &
        "from rcthead h join rctdet d on d.rd_rhid = h.rh_id left join acmas a on a.ac_cod = h.rh_sup left join promas p on p.pm_cod = d.rd_pc " &
        "left join commas cm on cm.cm_cod = p.pm_cc left join genmas ge on ge.ge_cod = p.pm_ig left join sgroup sg on sg.sg_cod = p.pm_sg " &
        "where coalesce(h.rh_flg, '') <> 'C' and h.rh_dt >= @f and h.rh_dt < @t and h.rh_brcod = @bc and (@sup = '' or h.rh_sup = @sup) "

    ''' <summary>
    ''' The bill-wise purchase (PurchaseBillWise): for each GRN of the dates, branch and supplier a
    ''' head row (FLG *: the GRN number, the supplier, bill number and date) and its lines with the
    ''' margin of the selling rate over the net rate and the product's stock in the branch now.
    ''' </summary>
    Public Function fvGetPurchaseBillwise(ByVal Scon As String, ByVal dtf As String, ByVal Dtt As String, ByVal Sup As String, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String) As DataSet
        Return GetDataSet(Scon, "select Slno, FLG, PM_COD, PM_NM, RD_PRT, RD_SRT, RD_NRT, RD_MRP, RD_MAR, RD_QTY, ST_QTY, RD_FRQ, RD_DIS, RD_TAX, CM_NM, GE_NM, SG_NM from (" &
            "select distinct rh_dt as o1, rh_id as o2, 0 as o3, null::int as Slno, '*'::citext as FLG, rh_grn as PM_COD, " &
            "(coalesce(su_nm, '') || ' / ' || coalesce(rh_rn, '') || ' / ' || coalesce(to_char(rh_bdt, 'DD/MM/YYYY'), ''))::citext as PM_NM, " &
            "null::float8 as RD_PRT, null::float8 as RD_SRT, null::float8 as RD_NRT, null::float8 as RD_MRP, null::float8 as RD_MAR, null::float8 as RD_QTY, " &
            "null::float8 as ST_QTY, null::float8 as RD_FRQ, null::float8 as RD_DIS, null::float8 as RD_TAX, null::citext as CM_NM, null::citext as GE_NM, null::citext as SG_NM " &
            "from (" & PurBillLines & ") l union all select rh_dt, rh_id, rd_sno, rd_sno, ''::citext, pm_cod, pm_nm, rd_prt, rd_srt, rd_nrt, rd_mrp, " &
            "case when coalesce(rd_nrt, 0) = 0 then 0 else round(((rd_srt - rd_nrt) * 100 / rd_nrt)::numeric, 2)::float8 end, rd_qty, " &
            "(select coalesce(sum(s.st_qty), 0) from stomas s where s.st_cod = l.pm_cod and s.st_brcod = @bc) / pm_un, rd_frq, rd_dis, rd_tax, cm_nm, ge_nm, sg_nm " &
            "from (" & PurBillLines & ") l) x order by o1, o2, o3",
            "f", StmDate(dtf), "t", StmDate(Dtt).AddDays(1), "bc", UCase(Trim(Brcod)), "sup", UCase(Trim(Sup)))
    End Function

    ''' <summary>The bill-wise purchase for its printed report: one row per GRN line with the head's columns (SU_COD, which the report selects on).</summary>
    Public Function fvGetPurchaseBillwiseCry(ByVal Scon As String, ByVal dtf As String, ByVal Dtt As String, ByVal Sup As String, ByVal Brcod As String, ByVal Wusr As String, ByVal Wpwd As String) As DataSet
        Return GetDataSet(Scon, "select rh_grn as ""RH_GRN"", rh_dt as ""RH_DT"", rh_rn as ""RH_RN"", rh_bdt as ""RH_BDT"", su_cod as ""SU_COD"", su_nm as ""SU_NM"", " &
            "pm_cod as ""PM_COD"", pm_nm as ""PM_NM"", rd_qty as ""RD_QTY"", rd_frq as ""RD_FRQ"", rd_prt as ""RD_PRT"", rd_nrt as ""RD_NRT"", rd_srt as ""RD_SRT"", " &
            "rd_mrp as ""RD_MRP"", rd_dis as ""RD_DIS"", rd_tax as ""RD_TAX"", rd_tot - coalesce(rd_dis, 0) + coalesce(rd_tax, 0) as ""RD_NET"" from (" & PurBillLines & ") l " &
            "order by rh_dt, rh_id, rd_sno",
            "f", StmDate(dtf), "t", StmDate(Dtt).AddDays(1), "bc", UCase(Trim(Brcod)), "sup", UCase(Trim(Sup)))
    End Function

    ' A GRN line (d of rctdet) in the detailed registers' columns.
    Private Const PurRegLine As String = "d.rd_pc as ""Code"", p.pm_nm as ""Product"", d.rd_qty as ""Qty"", d.rd_frq as ""Free"", d.rd_bun as ""Pack"", " &
        "d.rd_prt as ""Rate"", coalesce(d.rd_tot, 0) as ""Amount"", coalesce(d.rd_disamt, 0) as ""Discount"", coalesce(d.rd_taxamt, 0) as ""Tax"", " &
        "coalesce(d.rd_tot, 0) - coalesce(d.rd_disamt, 0) + coalesce(d.rd_taxamt, 0) as ""Net"" "

    ''' <summary>The bill-wise purchase register (PurchaseRegBillwise): every line of the branch's GRNs of the dates, with its GRN's number, date and supplier.</summary>
    Public Function fvGetPurgchageregBillwise(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String) As DataSet
        Return GetDataSet(StockCon(Scon), "select h.rh_grn as ""BillNo"", to_char(h.rh_dt, 'DD/MM/YYYY') as ""Date"", coalesce(a.ac_nm, h.rh_sup) as ""Party"", " & PurRegLine &
            "from rcthead h join rctdet d on d.rd_rhid = h.rh_id left join acmas a on a.ac_cod = h.rh_sup left join promas p on p.pm_cod = d.rd_pc " &
            "where coalesce(h.rh_flg, '') <> 'C' and h.rh_dt >= @f and h.rh_dt < @t and h.rh_brcod = @bc order by h.rh_dt, h.rh_id, d.rd_sno, d.rd_id",
            "f", StmDate(Dtfr), "t", StmDate(Dtto).AddDays(1), "bc", UCase(Trim(Brcod)))
    End Function

    ' The branch's international purchases (GRN type 2, as the entry's type list has it) of the dates.
    Private Const ImportBills As String = "from rcthead h left join acmas a on a.ac_cod = h.rh_sup left join currencymas c on c.c_cod = h.rh_curcod " &
        "where coalesce(h.rh_flg, '') <> 'C' and h.rh_typ = 2 and h.rh_dt >= @f and h.rh_dt < @t and h.rh_brcod = @bc "

    ''' <summary>The import purchase register (ImportPuReg): one row per international purchase, in local money and in its currency.</summary>
    Public Function fvGetImportPurreg(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String) As DataSet
        Return GetDataSet(Scon, "select h.rh_grn as ""GRN"", to_char(h.rh_dt, 'DD/MM/YYYY') as ""Date"", h.rh_rn as ""BillNo"", coalesce(a.ac_nm, h.rh_sup) as ""Supplier"", " &
            "c.c_nm as ""Currency"", h.rh_currate as ""CurRate"", coalesce(h.rh_tot, 0) as ""Amount"", coalesce(h.rh_disamt, 0) as ""Discount"", coalesce(h.rh_taxamt, 0) as ""Tax"", " &
            "coalesce(h.rh_add, 0) - coalesce(h.rh_less, 0) + coalesce(h.rh_exp, 0) as ""Charges"", " &
            "coalesce(h.rh_tot, 0) - coalesce(h.rh_disamt, 0) + coalesce(h.rh_taxamt, 0) + coalesce(h.rh_add, 0) - coalesce(h.rh_less, 0) + coalesce(h.rh_exp, 0) as ""Net"", " &
            "case when coalesce(h.rh_currate, 0) = 0 then null else (coalesce(h.rh_tot, 0) - coalesce(h.rh_disamt, 0)) / h.rh_currate end as ""ForeignValue"" " &
            ImportBills & "order by h.rh_dt, h.rh_id",
            "f", StmDate(Dtfr), "t", StmDate(Dtto).AddDays(1), "bc", UCase(Trim(Brcod)))
    End Function

    ''' <summary>The import purchase register, detailed: every line of the international purchases, with its GRN's number, date and supplier.</summary>
    Public Function fvGetimportPurchaseDetailed(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String) As DataSet
        Return GetDataSet(Scon, "select h.rh_grn as ""GRN"", to_char(h.rh_dt, 'DD/MM/YYYY') as ""Date"", coalesce(a.ac_nm, h.rh_sup) as ""Supplier"", c.c_nm as ""Currency"", " &
            PurRegLine & "from rctdet d join (select h.* " & ImportBills & ") h on h.rh_id = d.rd_rhid left join acmas a on a.ac_cod = h.rh_sup " &
            "left join currencymas c on c.c_cod = h.rh_curcod left join promas p on p.pm_cod = d.rd_pc order by h.rh_dt, h.rh_id, d.rd_sno, d.rd_id",
            "f", StmDate(Dtfr), "t", StmDate(Dtto).AddDays(1), "bc", UCase(Trim(Brcod)))
    End Function

    ''' <summary>
    ''' The transfers pending update (UnUpdReg): the branch's transfers (tfrhead) of the dates that the
    ''' branch they went to has not yet taken in: no GRN of that branch (rcthead) holds the transfer's
    ''' number as its bill number with the sending branch's account (BR_ACCOD) as supplier, as the
    ''' purchase entry's import fills them in.
    ''' </summary>
    Public Function fvGetUNUPDTFR(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String) As DataSet
        Return GetDataSet(StockCon(Scon), "select h.sh_no as ""BillNo"", to_char(h.sh_dt, 'DD/MM/YYYY') as ""Date"", h.sh_cucod as ""ToBranch"", b.br_nm as ""Branch"", " &
            "coalesce(h.sh_amt, 0) - coalesce(h.sh_disamt, 0) + coalesce(h.sh_tax, 0) + coalesce(h.sh_cess, 0) as ""Amount"", h.sh_usr as ""User"" " &
            "from tfrhead h left join brmas b on b.br_cod = h.sh_cucod where h.sh_dt >= @f and h.sh_dt < @t and h.sh_brcod = @bc and coalesce(h.sh_flg, '') <> 'C' " &
            "and not exists (select 1 from rcthead r where r.rh_brcod = h.sh_cucod and r.rh_rn = h.sh_no and coalesce(r.rh_flg, '') <> 'C' " &
            "and r.rh_sup = (select s.br_accod from brmas s where s.br_cod = h.sh_brcod)) order by h.sh_dt, h.sh_id",
            "f", StmDate(Dtfr), "t", StmDate(Dtto).AddDays(1), "bc", UCase(Trim(Brcod)))
    End Function

    ''' <summary>
    ''' GSTR1 B2B's purchase returns (GSTR1B2B, Purchase Return box): the returns (prethead, cancelled
    ''' ones left out) from FromDt to ToDt of branch Brcod ("" every branch) to suppliers with a
    ''' GSTIN, one row per return and tax rate, in the columns of fvGetRptGstR1B2B. Unit does not narrow
    ''' them: the returns carry no business unit.
    ''' </summary>
    Public Function fvGetRptGstPRETR1B2B(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String, ByVal Unit As Integer) As DataSet
        Return GetDataSet(sConnStr, "select ad.ad_stno as cu_tin, a.ac_nm as cu_nm, h.rh_no as sh_no, h.rh_dt as sh_dt, " &
            "coalesce(h.rh_tot, 0) - coalesce(h.rh_disamt, 0) + coalesce(h.rh_taxamt, 0) + coalesce(h.rh_add, 0) - coalesce(h.rh_less, 0) as sh_net, " &
            "coalesce(ad.ad_state, '') as sh_place, 'N'::citext as sh_revch, 'Regular'::citext as sh_typ, ''::citext as ecomgstn, " &
            "coalesce(d.rd_ptax, 0) as sd_stper, sum(coalesce(d.rd_tot, 0) - coalesce(d.rd_disamt, 0)) as sd_amt, 0::float8 as sd_cess " &
            "from prethead h join pretdet d on d.rd_rhid = h.rh_id join acmas a on a.ac_cod = h.rh_sup join acaddress ad on ad.ad_acid = a.ac_id " &
            "where coalesce(h.rh_flg, '') <> 'C' and h.rh_dt >= @f and h.rh_dt < @t and (@bc = '' or h.rh_brcod = @bc) and coalesce(trim(ad.ad_stno), '') <> '' " &
            "group by h.rh_id, a.ac_nm, ad.ad_stno, ad.ad_state, d.rd_ptax order by h.rh_dt, h.rh_no, h.rh_id, d.rd_ptax",
            "f", StmDate(FromDt), "t", StmDate(ToDt).AddDays(1), "bc", UCase(Trim(Brcod)))
    End Function
#End Region

    ''' <summary>
    ''' The stock ledger of product Code in branch Brcod ("" every branch) for the bill screens and
    ''' Product Info: its stock at the end of Dt, then each movement from dtf to dtt by date (within a day as entered)
    ''' (Type, Particulars, BillDate, GrnNo) with its Receipt, Issue and running Balance in packs and
    ''' its value (Rate, Amount), with the product's columns the screens' grids hide.
    ''' </summary>
    Public Function fvGetProdStockLEDGER(ByVal Scon As String, ByVal Dt As String, ByVal dtf As String, ByVal dtt As String, ByVal Code As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(StockCon(Scon), "with " & StockMoves & ", " &
            "p as (select pm_cod, pm_nm, pm_barcode, pm_uom, coalesce(pm_prt, 0) as prt, coalesce(nullif(pm_un, 0), 1) as un from promas where pm_cod = @code), " &
            "op as (select coalesce((select sum(coalesce(st_qty, 0)) from stomas where st_cod = @code and (@bc = '' or st_brcod = @bc)), 0) - " &
            "coalesce((select sum(rct + othrct - iss - othiss) from mv where cod = @code and dt >= @o), 0) as qty), " &
            "l as (select 0 as id, @o - interval '1 day' as dt, 'Opening Stock' as typ, '' as vno, case when op.qty > 0 then op.qty else 0 end as rct, " &
            "case when op.qty < 0 then -op.qty else 0 end as iss, 0::float8 as val from op " &
            "union all select row_number() over (order by dt, ord, iss), dt, typ, vno, rct + othrct, iss + othiss, issval from mv where cod = @code and dt >= @o and dt < @c) " &
            "select l.id as ""HId"", l.typ as ""Type"", l.typ as ""Particulars"", l.dt as ""BillDate"", l.vno as ""GrnNo"", l.rct / p.un as ""Receipt"", l.iss / p.un as ""Issue"", " &
            "sum(l.rct - l.iss) over (order by l.id) / p.un as ""Balance"", case when l.iss > 0 then l.val / l.iss * p.un else 0 end as ""Rate"", l.val as ""Amount"", " &
            "p.prt as ""Cost"", p.pm_cod as ""ProdCode"", p.pm_nm as ""Product"", p.pm_barcode as ""Barcode"", '' as ""BatchNo"", null::timestamp as ""ExpDate"", " &
            "p.un as ""Unit"", p.pm_uom as ""UOM"", '' as ""PreparedBy"", '' as ""DocUnit"", @bc as ""Branch"" from l cross join p order by l.id",
            "code", Trim(Code), "bc", UCase(Trim(Brcod)), "o", StmDate(Dt).AddDays(1), "c", StmDate(dtt).AddDays(1))
    End Function

    ''' <summary>
    ''' The sales of product Code from dtf to dtt in branch Brcod ("" every branch), to customer Cucod
    ''' ("" every customer), bill by bill (Billing's Movement): the bill (GrnNo, BillDate, Particulars the
    ''' customer), the quantity in packs, the rate and amount, the batch and its stock now.
    ''' </summary>
    Public Function fvGetProdSaleMovement(ByVal Scon As String, ByVal dtf As String, ByVal dtt As String, ByVal Code As String, ByVal Brcod As String, ByVal Cucod As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(StockCon(Scon), "select d.sd_id as ""HId"", 'Sales' as ""Type"", coalesce(nullif(h.sh_name, ''), h.sh_cucod) as ""Particulars"", h.sh_dt as ""BillDate"", " &
            "h.sh_no as ""GrnNo"", d.sd_qty / coalesce(nullif(d.sd_bun, 0), 1) as ""Qty"", d.sd_srt / coalesce(nullif(d.sd_un, 0), 1) * coalesce(nullif(d.sd_bun, 0), 1) as ""Rate"", " &
            "d.sd_amt as ""Amount"", d.sd_lcost as ""Cost"", b.br_nm as ""Branch"", h.sh_brcod as ""BranchCode"", d.sd_pc as ""ProdCode"", p.pm_nm as ""Product"", " &
            "p.pm_barcode as ""Barcode"", d.sd_bn as ""BatchNo"", d.sd_exp as ""ExpDate"", d.sd_bun as ""Unit"", d.sd_uom as ""UOM"", h.sh_usr as ""PreparedBy"", '' as ""DocUnit"", " &
            "s.st_qty / coalesce(nullif(p.pm_un, 0), 1) as ""Stock"" from saldet d join salhead h on h.sh_id = d.sd_shid left join promas p on p.pm_id = d.sd_pmid " &
            "left join brmas b on b.br_cod = h.sh_brcod left join stomas s on s.st_id = d.sd_stid " &
            "where d.sd_pc = @code and (@bc = '' or h.sh_brcod = @bc) and (@cu = '' or h.sh_cucod = @cu) and coalesce(h.sh_flg, '') <> 'C' " &
            "and h.sh_dt >= @f and h.sh_dt < @t order by h.sh_dt, h.sh_id",
            "code", Trim(Code), "bc", UCase(Trim(Brcod)), "cu", Trim(Cucod), "f", StmDate(dtf), "t", StmDate(dtt).AddDays(1))
    End Function

End Class
End Namespace
