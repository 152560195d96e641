' Stand-in for the DBService web service: the web methods of the sales reports. The accounts' sales
' and sales return registers (AcSalesRegNew, AcSalesRetRegNew) read the sales ('02') and sales
' return ('07') vouchers in the ledger table of sql/accounts.vouchers.sql, with the accounts
' (acmas, acaddress) of sql/accounts.sql. The inventory sales reports are given the inventory
' catalog (m_InvConstring); the sales bills (salhead/saldet), delivery notes (dcsalhead/dcsaldet),
' products (promas) and reps (repmas) are in the accounts catalog of the same year, which the
' master's yearmas names. A line's sales value is sd_amt - sd_disamt; its cost is sd_lcost (the
' rate per pm_un) on its quantity with the free quantity; a bill's net is that of its print.
Imports Npgsql

Namespace allaNia.DBService
Partial Public Class DBService

    ''' <summary>
    ''' The ledgers of the voucher lines of type Vtyp on side Tc ('1' debit, '2' credit) from Dtfr to
    ''' Dtto in branch Brcod ("" every branch): one row per ledger (LE_COD, AC_NM), the register's
    ''' columns.
    ''' </summary>
    Private Function RegHead(ByVal Scon As String, ByVal Vtyp As String, ByVal Tc As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String) As DataSet
        Return GetDataSet(Scon, "select l.le_cod as LE_COD, max(a.ac_nm) as AC_NM from ledger l left join acmas a on a.ac_cod = l.le_cod " &
            "where l.le_vtyp = @vtyp and l.le_tc = @tc and l.le_dt >= @f and l.le_dt < @t and (@bc = '' or l.le_bc = @bc) " &
            "group by l.le_cod order by l.le_cod",
            "vtyp", Vtyp, "tc", Tc, "f", StmDate(Dtfr), "t", StmDate(Dtto).AddDays(1), "bc", Trim(Brcod))
    End Function

    ''' <summary>
    ''' The voucher lines of type Vtyp on side Tc from FromDt to ToDt in branch Brcod, ordered by date
    ''' and voucher, so that the lines of one bill, day or month come together.
    ''' </summary>
    Private Function RegLines(ByVal SC As String, ByVal Vtyp As String, ByVal Tc As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String) As DataSet
        Return GetDataSet(SC, "select l.le_vtyp as LE_VTYP, l.le_vn as LE_VN, l.le_dt as LE_DT, l.le_cod, l.le_amt, l.le_rn from ledger l " &
            "where l.le_vtyp = @vtyp and l.le_tc = @tc and l.le_dt >= @f and l.le_dt < @t and (@bc = '' or l.le_bc = @bc) " &
            "order by l.le_dt, l.le_vn, l.le_sn",
            "vtyp", Vtyp, "tc", Tc, "f", StmDate(FromDt), "t", StmDate(ToDt).AddDays(1), "bc", Trim(Brcod))
    End Function

    ''' <summary>The party of voucher VTYP/VN: the account on side Tc (ac_nm) and its registration number (ad_stno).</summary>
    Private Function RegParty(ByVal SC As String, ByVal VN As Double, ByVal VTYP As String, ByVal Tc As String) As DataSet
        Return GetDataSet(SC, "select a.ac_cod, a.ac_nm, d.ad_stno from ledger l join acmas a on a.ac_cod = l.le_cod " &
            "left join acaddress d on d.ad_acid = a.ac_id where l.le_vtyp = @vtyp and l.le_vn = @vn and l.le_tc = @tc order by l.le_sn",
            "vtyp", VTYP, "vn", VN, "tc", Tc)
    End Function

    Public Function fvGetACSalereghead(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String) As DataSet
        Return RegHead(Scon, "02", "2", Dtfr, Dtto, Brcod)
    End Function

    Public Function fvGetRptACSalesREG(ByVal SC As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String) As DataSet
        Return RegLines(SC, "02", "2", FromDt, ToDt, Brcod)
    End Function

    Public Function fvGetRptACSalesREGDR(ByVal SC As String, ByVal VN As Double, ByVal VTYP As String) As DataSet
        Return RegParty(SC, VN, VTYP, "1")
    End Function

    Public Function fvGetACSRETereghead(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String) As DataSet
        Return RegHead(Scon, "07", "1", Dtfr, Dtto, Brcod)
    End Function

    Public Function fvGetRptACSRETREG(ByVal SC As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Brcod As String) As DataSet
        Return RegLines(SC, "07", "1", FromDt, ToDt, Brcod)
    End Function

    Public Function fvGetRptACSalesRETREGCR(ByVal SC As String, ByVal VN As Double, ByVal VTYP As String) As DataSet
        Return RegParty(SC, VN, VTYP, "2")
    End Function

    ''' <summary>The accounts catalog of the year whose inventory catalog Scon names (yearmas.i_data).</summary>
    Private Function SalesCon(ByVal Scon As String) As String
        Dim Inv As String = CatalogOf(Scon)
        Using Cn As NpgsqlConnection = Connect("Initial Catalog=ALLANIAMAS")
            Dim Ac As Object = Scalar(Cn, "select yr_database from yearmas where i_data = @inv and coalesce(yr_database, '') <> '' limit 1", "inv", Inv)
            If Ac Is Nothing OrElse IsDBNull(Ac) Then Return Scon
            Return "Initial Catalog=" & Trim(CStr(Ac))
        End Using
    End Function

    ' A bill (h) of the period and branch (@f, @t, @bc '' every branch) that is not cancelled.
    Private Const KeptBill As String = "h.sh_dt >= @f and h.sh_dt < @t and (@bc = '' or h.sh_brcod = @bc) and coalesce(h.sh_flg, '') <> 'C' "
    ' The bills of the period and branch, cancelled ones left out, with their lines.
    Private Const SalesBills As String = "from salhead h where " & KeptBill
    Private Const SalesNet As String = "(coalesce(h.sh_amt, 0) - coalesce(h.sh_disamt, 0) + coalesce(h.sh_tax, 0) + coalesce(h.sh_cess, 0) + coalesce(h.sh_coi, 0))"
    Private Const LineValue As String = "(coalesce(d.sd_amt, 0) - coalesce(d.sd_disamt, 0))"
    Private Const LineCost As String = "(coalesce(d.sd_lcost, 0) * (coalesce(d.sd_qty, 0) + coalesce(d.sd_frq, 0)) / coalesce(nullif(d.sd_un, 0), 1))"

    ''' <summary>The sales lines of the period for the GP reports, by bill (SH_ID) in date and bill order.</summary>
    Private Function GpLines(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String) As DataSet
        Return GetDataSet(SalesCon(Scon), "select h.sh_id as ""SH_ID"", h.sh_no as ""SH_NO"", h.sh_dt as ""SH_DT"", h.sh_name as ""SH_NAME"", h.sh_rc as ""SH_RC"", " &
            "coalesce(r.rm_nm, '') as ""RM_NM"", d.sd_dt as ""SD_DT"", coalesce(p.pm_nm, d.sd_pn) as pm_nm, d.sd_qty, d.sd_bun, d.sd_uom, " &
            LineValue & " as sd_amt, " & LineCost & " as sd_lcost " &
            "from salhead h join saldet d on d.sd_shid = h.sh_id left join promas p on p.pm_id = d.sd_pmid left join repmas r on r.rm_cod = h.sh_rc " &
            "where " & KeptBill & "order by h.sh_dt, h.sh_id, d.sd_slno",
            "f", StmDate(Dtfr), "t", StmDate(Dtto).AddDays(1), "bc", Trim(Brcod))
    End Function

    Public Function fvGetBillGp(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wusr As String, ByVal wpwd As String) As DataSet
        Return GpLines(Scon, Dtfr, Dtto, Brcod)
    End Function

    Public Function fvGetBILLIWSEGP(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GpLines(Scon, Dtfr, Dtto, Brcod)
    End Function

    ''' <summary>One row per bill of the period, in the order OrderBy (Id opens the bill's lines).</summary>
    Private Function SalesBillRows(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal OrderBy As String) As DataSet
        Return GetDataSet(SalesCon(Scon), "select h.sh_id as ""Id"", h.sh_no as ""BillNo"", to_char(h.sh_dt, 'DD/MM/YYYY') as ""Date"", " &
            "coalesce(nullif(h.sh_name, ''), h.sh_cucod) as ""Party"", coalesce(h.sh_amt, 0) as ""Amount"", coalesce(h.sh_disamt, 0) as ""Discount"", " &
            "coalesce(h.sh_tax, 0) + coalesce(h.sh_cess, 0) as ""Tax"", coalesce(h.sh_coi, 0) as ""OtherAmount"", coalesce(h.sh_offerdis, 0) as ""CashDiscount"", " &
            SalesNet & " as ""Net"", h.sh_ordno as ""LPO"", to_char(h.sh_orddt, 'DD/MM/YYYY') as ""LpoDate"" " & SalesBills & "order by " & OrderBy,
            "f", StmDate(Dtfr), "t", StmDate(Dtto).AddDays(1), "bc", Trim(Brcod))
    End Function

    ''' <summary>Customer Wise Sales: the bills by party and date.</summary>
    Public Function fvGetCussales(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wusr As String, ByVal wpwd As String) As DataSet
        Return SalesBillRows(Scon, Dtfr, Dtto, Brcod, "4, h.sh_dt, h.sh_id")
    End Function

    ''' <summary>Sales Register (SalesRegisterNew): the bills by date and bill.</summary>
    Public Function fvGetSalesreg(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String) As DataSet
        Return SalesBillRows(Scon, Dtfr, Dtto, Brcod, "h.sh_dt, h.sh_id")
    End Function

    ''' <summary>The lines of sales bill iD (Billwise Sales, Customer Wise Sales, Cancelled Bills).</summary>
    Public Function fvGetSalregdet(ByVal Scon As String, ByVal iD As Double, ByVal brcod As String, ByVal Usr As String, ByVal Pwd As String) As DataSet
        Return GetDataSet(SalesCon(Scon), "select d.sd_pc as ""Code"", d.sd_pn as ""Product"", d.sd_qty / coalesce(nullif(d.sd_bun, 0), 1) as ""Qty"", " &
            "d.sd_frq / coalesce(nullif(d.sd_bun, 0), 1) as ""Free"", d.sd_bun as ""Pack"", d.sd_srt as ""Rate"", coalesce(d.sd_amt, 0) as ""Amount"", " &
            "coalesce(d.sd_disamt, 0) as ""Discount"", coalesce(d.sd_taxamt, 0) + coalesce(d.sd_cessamt, 0) as ""Tax"", " &
            LineValue & " + coalesce(d.sd_taxamt, 0) + coalesce(d.sd_cessamt, 0) as ""Net"" from saldet d where d.sd_shid = @id order by d.sd_slno",
            "id", CLng(iD))
    End Function

    ''' <summary>Sales Man wise Sales (its printed layout, selected on Sh_RC): the bills by rep and date.</summary>
    Public Function fvGetRepsales(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(SalesCon(Scon), "select h.sh_rc as ""Sh_RC"", coalesce(r.rm_nm, '') as ""RM_NM"", h.sh_no as ""SH_NO"", to_char(h.sh_dt, 'DD/MM/YYYY') as ""SH_DT"", " &
            "h.sh_name as ""SH_NAME"", coalesce(h.sh_amt, 0) as ""Amount"", coalesce(h.sh_disamt, 0) as ""Discount"", coalesce(h.sh_tax, 0) + coalesce(h.sh_cess, 0) as ""Tax"", " &
            SalesNet & " as ""Net"" from salhead h left join repmas r on r.rm_cod = h.sh_rc " &
            "where " & KeptBill & "order by h.sh_rc, h.sh_dt, h.sh_id",
            "f", StmDate(Dtfr), "t", StmDate(Dtto).AddDays(1), "bc", Trim(Brcod))
    End Function

    ''' <summary>Monthwise Sales: per month of the period, the bills of rep Repcod and customer Cucod ("" every one).</summary>
    Public Function fvGetMonthsales(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Repcod As String, ByVal Cucod As String, ByVal Wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(SalesCon(Scon), "select to_char(date_trunc('month', h.sh_dt), 'Mon-YYYY') as ""Month"", count(*) as ""Bills"", " &
            "sum(coalesce(h.sh_amt, 0)) as ""Amount"", sum(coalesce(h.sh_disamt, 0)) as ""Discount"", sum(coalesce(h.sh_tax, 0) + coalesce(h.sh_cess, 0)) as ""Tax"", " &
            "sum(" & SalesNet & ") as ""Net"" " & SalesBills & "and (@rc = '' or h.sh_rc = @rc) and (@cu = '' or h.sh_cucod = @cu) " &
            "group by date_trunc('month', h.sh_dt) order by date_trunc('month', h.sh_dt)",
            "f", StmDate(Dtfr), "t", StmDate(Dtto).AddDays(1), "bc", Trim(Brcod), "rc", Trim(Repcod), "cu", Trim(Cucod))
    End Function

    ''' <summary>Rep Wise Customer Wise Product Wise Sales: per rep, customer (a bill without a customer code under its own name, its key) and product, ordered so.</summary>
    Public Function fvGetREPCusPROsales(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Rep As String, ByVal Wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(SalesCon(Scon), "select coalesce(h.sh_rc, '') as rm_cod, coalesce(max(r.rm_nm), '') as rm_nm, coalesce(h.sh_cucod, '') || coalesce(" & NoCustomer & ", '') as ac_cod, " &
            "coalesce(max(a.ac_nm), max(h.sh_name)) as ac_nm, d.sd_pn, sum(d.sd_qty) as sd_qty, max(coalesce(nullif(p.pm_un, 0), 1)) as pm_un, max(p.pm_uom) as pm_uom, " &
            "sum(coalesce(d.sd_amt, 0)) as sd_amt, sum(coalesce(d.sd_disamt, 0)) as sd_disamt " &
            "from salhead h join saldet d on d.sd_shid = h.sh_id left join promas p on p.pm_id = d.sd_pmid left join repmas r on r.rm_cod = h.sh_rc " &
            "left join acmas a on a.ac_cod = h.sh_cucod where " & KeptBill & "and (@rc = '' or h.sh_rc = @rc) " &
            "group by coalesce(h.sh_rc, ''), coalesce(h.sh_cucod, ''), " & NoCustomer & ", d.sd_pn order by 1, 3, 5",
            "f", StmDate(Dtfr), "t", StmDate(Dtto).AddDays(1), "bc", Trim(Brcod), "rc", Trim(Rep))
    End Function

    ''' <summary>Pending DC: the delivery notes of the period not yet invoiced (sh_conflg 0).</summary>
    Public Function fvGetDCPENDING(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String) As DataSet
        Return GetDataSet(SalesCon(Scon), "select h.sh_id as ""Id"", h.sh_no as ""DcNo"", to_char(h.sh_dt, 'DD/MM/YYYY') as ""Date"", " &
            "coalesce(nullif(h.sh_name, ''), h.sh_cucod) as ""Party"", coalesce(h.sh_amt, 0) as ""Amount"", coalesce(h.sh_disamt, 0) as ""Discount"", " &
            "coalesce(h.sh_tax, 0) + coalesce(h.sh_cess, 0) as ""Tax"", " & SalesNet & " as ""Net"" " &
            "from dcsalhead h where h.sh_dt >= @f and h.sh_dt < @t and (@bc = '' or h.sh_brcod = @bc) and coalesce(h.sh_conflg, 0) = 0 order by h.sh_dt, h.sh_id",
            "f", StmDate(Dtfr), "t", StmDate(Dtto).AddDays(1), "bc", Trim(Brcod))
    End Function

    ' The sales lines of the period and branch (cancelled bills left out) with their bill, product and customer (h, d, p, a), for the analysis reports below.
    Private Const SalesLines As String = "from salhead h join saldet d on d.sd_shid = h.sh_id left join promas p on p.pm_id = d.sd_pmid left join acmas a on a.ac_cod = h.sh_cucod " &
        "where " & KeptBill
    ' A bill without a customer code stands under its own name (the bills with one, under their code).
    Private Const NoCustomer As String = "case when coalesce(h.sh_cucod, '') = '' then coalesce(h.sh_name, '') end"
    Private Const LineSums As String = "sum(d.sd_qty / coalesce(nullif(d.sd_un, 0), 1)) as ""Qty"", sum(" & LineValue & ") as ""Sales"", sum(" & LineCost & ") as ""Cost"", " &
        "sum(" & LineValue & " - " & LineCost & ") as ""Profit"""

    ''' <summary>Type Wise Sales Register: the bills by rate type (Retail, Wholesale, Contract) and date.</summary>
    Public Function fvGetTypewiseSales(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String) As DataSet
        Return GetDataSet(SalesCon(Scon), "select case coalesce(h.sh_ratetyp, 0) when 1 then 'Wholesale' when 2 then 'Contract' else 'Retail' end as ""Type"", " &
            "h.sh_no as ""BillNo"", to_char(h.sh_dt, 'DD/MM/YYYY') as ""Date"", coalesce(nullif(h.sh_name, ''), h.sh_cucod) as ""Party"", coalesce(h.sh_amt, 0) as ""Amount"", " &
            "coalesce(h.sh_disamt, 0) as ""Discount"", coalesce(h.sh_tax, 0) + coalesce(h.sh_cess, 0) as ""Tax"", " & SalesNet & " as ""Net"" " & SalesBills &
            "order by coalesce(h.sh_ratetyp, 0), h.sh_dt, h.sh_id",
            "f", StmDate(Dtfr), "t", StmDate(Dtto).AddDays(1), "bc", Trim(Brcod))
    End Function

    ''' <summary>Product Wise Customer Wise Month Wise Sales: quantity and value per product, customer and month.</summary>
    Public Function fvGetProCusMthsales(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(SalesCon(Scon), "select d.sd_pn as ""Product"", coalesce(max(a.ac_nm), max(nullif(h.sh_name, '')), h.sh_cucod) as ""Customer"", " &
            "to_char(date_trunc('month', h.sh_dt), 'Mon-YYYY') as ""Month"", sum(d.sd_qty / coalesce(nullif(d.sd_un, 0), 1)) as ""Qty"", sum(" & LineValue & ") as ""Amount"" " &
            SalesLines & "group by d.sd_pn, h.sh_cucod, " & NoCustomer & ", date_trunc('month', h.sh_dt) order by d.sd_pn, 2, date_trunc('month', h.sh_dt)",
            "f", StmDate(Dtfr), "t", StmDate(Dtto).AddDays(1), "bc", Trim(Brcod))
    End Function

    ''' <summary>Sales Summary: per rep of branch BRCOD, the bills of the period and their totals.</summary>
    Public Function fvGetSalesSummary(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal BRCOD As String) As DataSet
        Return GetDataSet(sConnStr, "select coalesce(h.sh_rc, '') as ""Code"", coalesce(max(r.rm_nm), '') as ""SalesMan"", count(*) as ""Bills"", sum(coalesce(h.sh_amt, 0)) as ""Amount"", " &
            "sum(coalesce(h.sh_disamt, 0)) as ""Discount"", sum(coalesce(h.sh_tax, 0) + coalesce(h.sh_cess, 0)) as ""Tax"", sum(" & SalesNet & ") as ""Net"" " &
            "from salhead h left join repmas r on r.rm_cod = h.sh_rc where " & KeptBill &
            "group by coalesce(h.sh_rc, '') order by 1",
            "f", StmDate(FromDt), "t", StmDate(ToDt).AddDays(1), "bc", Trim(BRCOD))
    End Function

    ''' <summary>Sales Man Wise Sales: per rep (RepList, "" every rep) and ticked company, group or sub group (Opt, List), the sales.</summary>
    Public Function fvGetSalesManwiseDetail(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Opt As String, ByVal RepList As String, ByVal List As String, ByVal Brcod As String) As DataSet
        Dim L() As String = StockListOf(Opt)
        Return GetDataSet(SalesCon(Scon), "select coalesce(max(r.rm_nm), h.sh_rc) as ""SalesMan"", coalesce(max(g." & L(2) & "), p." & L(3) & ") as ""Name"", " & LineSums & " " &
            "from salhead h join saldet d on d.sd_shid = h.sh_id join promas p on p.pm_id = d.sd_pmid left join " & L(0) & " g on g." & L(1) & " = p." & L(3) & " " &
            "left join repmas r on r.rm_cod = h.sh_rc where " & KeptBill & "and (@rc = '' or h.sh_rc = @rc) " &
            "and upper(p." & L(3) & "::text) = any(@codes) group by h.sh_rc, p." & L(3) & " order by 1, 2",
            "f", StmDate(Dtfr), "t", StmDate(Dtto).AddDays(1), "bc", Trim(Brcod), "rc", Trim(RepList), "codes", StockListCodes(List))
    End Function

    ''' <summary>Dept. Wise Sales: the products sold per department (pm_dept; dept "" every one).</summary>
    Public Function fvGetDeptSalesdet(ByVal Scon As String, ByVal brcod As String, ByVal dtf As String, ByVal dtt As String, ByVal dept As String, ByVal Wsname As String, ByVal Wspwd As String) As DataSet
        Return GetDataSet(SalesCon(Scon), "select coalesce(p.pm_dept, '') as ""Dept"", d.sd_pn as ""Product"", " & LineSums & " " & SalesLines &
            "and (@dept = '' or p.pm_dept = @dept) group by coalesce(p.pm_dept, ''), d.sd_pn order by 1, 2",
            "f", StmDate(dtf), "t", StmDate(dtt).AddDays(1), "bc", Trim(brcod), "dept", Trim(dept))
    End Function

    ''' <summary>Customer Wise GP: sales, cost and profit per customer.</summary>
    Public Function fvGetCUSWISEGP(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(SalesCon(Scon), "select coalesce(h.sh_cucod, '') as ""Code"", coalesce(max(a.ac_nm), max(nullif(h.sh_name, '')), h.sh_cucod) as ""Customer"", " & LineSums & " " & SalesLines &
            "group by h.sh_cucod, " & NoCustomer & " order by 2",
            "f", StmDate(Dtfr), "t", StmDate(Dtto).AddDays(1), "bc", Trim(Brcod))
    End Function

    ''' <summary>Customer Wise GP of one customer (cucod): sales, cost and profit per product.</summary>
    Public Function fvGetCUSPROWISEGP(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal cucod As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(SalesCon(Scon), "select d.sd_pn as ""Product"", " & LineSums & " " & SalesLines &
            "and coalesce(h.sh_cucod, '') = @cu group by d.sd_pn order by 1",
            "f", StmDate(Dtfr), "t", StmDate(Dtto).AddDays(1), "bc", Trim(Brcod), "cu", Trim(cucod))
    End Function

    ''' <summary>Product Wise GP: sales, cost and profit per product.</summary>
    Public Function fvGetProGp(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(SalesCon(Scon), "select coalesce(d.sd_pc, '') as ""Code"", d.sd_pn as ""Product"", " & LineSums & " " & SalesLines &
            "group by coalesce(d.sd_pc, ''), d.sd_pn order by 2",
            "f", StmDate(Dtfr), "t", StmDate(Dtto).AddDays(1), "bc", Trim(Brcod))
    End Function

    ''' <summary>
    ''' Sales Flash: the sales of the period of customer cucod and rep ("" every one), summed by Key
    ''' (the day, month, product or bill) under the column Name.
    ''' </summary>
    Private Function Flash(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal cucod As String, ByVal rep As String, ByVal Name As String, ByVal Key As String, ByVal Sort As String) As DataSet
        Return GetDataSet(SalesCon(Scon), "select " & Key & " as """ & Name & """, count(distinct h.sh_id) as ""Bills"", " & LineSums & " " & SalesLines &
            "and (@cu = '' or h.sh_cucod = @cu) and (@rc = '' or h.sh_rc = @rc) group by " & Key & " order by min(" & Sort & ")",
            "f", StmDate(Dtfr), "t", StmDate(Dtto).AddDays(1), "bc", Trim(Brcod), "cu", Trim(cucod), "rc", Trim(rep))
    End Function

    Public Function fvGetFLASHDATE(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Code As String, ByVal cucod As String, ByVal sup As String, ByVal rep As String, ByVal Wusr As String, ByVal wpwd As String) As DataSet
        Return Flash(Scon, Dtfr, Dtto, Brcod, cucod, rep, "Date", "to_char(h.sh_dt, 'DD/MM/YYYY')", "h.sh_dt")
    End Function

    Public Function fvGetFLASHMONTH(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Code As String, ByVal Cucod As String, ByVal Sup As String, ByVal Rep As String, ByVal Wusr As String, ByVal wpwd As String) As DataSet
        Return Flash(Scon, Dtfr, Dtto, Brcod, Cucod, Rep, "Month", "to_char(h.sh_dt, 'Mon-YYYY')", "h.sh_dt")
    End Function

    Public Function fvGetFLASHPROD(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Code As String, ByVal Cucod As String, ByVal Sup As String, ByVal Rep As String, ByVal Wusr As String, ByVal wpwd As String) As DataSet
        Return Flash(Scon, Dtfr, Dtto, Brcod, Cucod, Rep, "Product", "d.sd_pn", "d.sd_pn")
    End Function

    Public Function fvGetFLASHINV(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Code As String, ByVal sup As String, ByVal cucod As String, ByVal rep As String, ByVal Wusr As String, ByVal wpwd As String) As DataSet
        Return Flash(Scon, Dtfr, Dtto, Brcod, cucod, rep, "BillNo", "h.sh_no", "h.sh_id")
    End Function
End Class
End Namespace
