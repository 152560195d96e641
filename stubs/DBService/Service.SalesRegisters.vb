' Stand-in for the DBService web service: the web methods of the sales registers (Inventory >
' Reports > Sales Reports): Billwise Sales, the DC, transfer, sales return and quotation registers
' (summary, a document's lines, and detailed), Quotation Status and the Cancelled Bills report
' (bills and transfers). They are given the inventory catalog; the documents (salhead/saldet,
' dcsalhead/dcsaldet, tfrhead/tfrdet, srethead/sretdet, quothead/quotdet of sql/accounts.Sales.sql)
' are in the accounts catalog of the same year (SalesCon, Service.SalesReports.vb).
Namespace allaNia.DBService
Partial Public Class DBService

    ''' <summary>One row per document of head table Hd in the period and branch, of party Code ("" every
    ''' one) (Id opens its lines).</summary>
    Private Function RegBills(ByVal Scon As String, ByVal Hd As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, Optional ByVal Code As String = "") As DataSet
        Return GetDataSet(SalesCon(Scon), "select h.sh_id as ""Id"", h.sh_no as ""BillNo"", to_char(h.sh_dt, 'DD/MM/YYYY') as ""Date"", " &
            "coalesce(nullif(h.sh_name, ''), h.sh_cucod) as ""Party"", coalesce(h.sh_amt, 0) as ""Amount"", coalesce(h.sh_disamt, 0) as ""Discount"", " &
            "coalesce(h.sh_tax, 0) + coalesce(h.sh_cess, 0) as ""Tax"", " & SalesNet & " as ""Net"" " &
            "from " & Hd & " h where h.sh_dt >= @f and h.sh_dt < @t and (@bc = '' or h.sh_brcod = @bc) and (@cu = '' or h.sh_cucod = @cu) order by h.sh_dt, h.sh_id",
            "f", StmDate(Dtfr), "t", StmDate(Dtto).AddDays(1), "bc", Trim(Brcod), "cu", Trim(Code))
    End Function

    ' The columns of a document line (d), as fvGetSalregdet gives them.
    Private Const RegLine As String = "d.sd_pc as ""Code"", d.sd_pn as ""Product"", d.sd_qty / coalesce(nullif(d.sd_bun, 0), 1) as ""Qty"", " &
        "d.sd_frq / coalesce(nullif(d.sd_bun, 0), 1) as ""Free"", d.sd_bun as ""Pack"", d.sd_srt as ""Rate"", coalesce(d.sd_amt, 0) as ""Amount"", " &
        "coalesce(d.sd_disamt, 0) as ""Discount"", coalesce(d.sd_taxamt, 0) + coalesce(d.sd_cessamt, 0) as ""Tax"", " &
        LineValue & " + coalesce(d.sd_taxamt, 0) + coalesce(d.sd_cessamt, 0) as ""Net"" "

    ''' <summary>The lines of document iD of line table Det.</summary>
    Private Function RegBillLines(ByVal Scon As String, ByVal Det As String, ByVal iD As Double) As DataSet
        Return GetDataSet(SalesCon(Scon), "select " & RegLine & "from " & Det & " d where d.sd_shid = @id order by d.sd_slno", "id", CLng(iD))
    End Function

    ''' <summary>The lines of every document of the period and branch, each with its document's number, date and party.</summary>
    Private Function RegDetLines(ByVal Scon As String, ByVal Hd As String, ByVal Det As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String) As DataSet
        Return GetDataSet(SalesCon(Scon), "select h.sh_no as ""BillNo"", to_char(h.sh_dt, 'DD/MM/YYYY') as ""Date"", " &
            "coalesce(nullif(h.sh_name, ''), h.sh_cucod) as ""Party"", " & RegLine &
            "from " & Hd & " h join " & Det & " d on d.sd_shid = h.sh_id where h.sh_dt >= @f and h.sh_dt < @t and (@bc = '' or h.sh_brcod = @bc) " &
            "order by h.sh_dt, h.sh_id, d.sd_slno",
            "f", StmDate(Dtfr), "t", StmDate(Dtto).AddDays(1), "bc", Trim(Brcod))
    End Function

    ''' <summary>Billwise Sales (SalRegDet).</summary>
    Public Function fvGetDetSalReg(ByVal Sc As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String) As DataSet
        Return RegDetLines(Sc, "salhead", "saldet", Dtfr, Dtto, Brcod)
    End Function

    ''' <summary>DC Register (DcRegister).</summary>
    Public Function fvGetDCreg(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String) As DataSet
        Return RegBills(Scon, "dcsalhead", Dtfr, Dtto, Brcod)
    End Function

    Public Function fvGetDCregdet(ByVal Scon As String, ByVal iD As Double, ByVal brcod As String, ByVal Usr As String, ByVal Pwd As String) As DataSet
        Return RegBillLines(Scon, "dcsaldet", iD)
    End Function

    ''' <summary>DC Register Detailed (DCRegDet).</summary>
    Public Function fvGetDetDCReg(ByVal Sc As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String) As DataSet
        Return RegDetLines(Sc, "dcsalhead", "dcsaldet", Dtfr, Dtto, Brcod)
    End Function

    ''' <summary>Transfer Register (TfrRegisterNew): Party is the branch the stock went to.</summary>
    Public Function fvGetTfrreg(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String) As DataSet
        Return RegBills(Scon, "tfrhead", Dtfr, Dtto, Brcod)
    End Function

    Public Function fvGetTFRregdet(ByVal Scon As String, ByVal iD As Double, ByVal brcod As String, ByVal Usr As String, ByVal Pwd As String) As DataSet
        Return RegBillLines(Scon, "tfrdet", iD)
    End Function

    ''' <summary>Transfer Register Detailed (TfrRegDet).</summary>
    Public Function fvGetDetTFRReg(ByVal Sc As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String) As DataSet
        Return RegDetLines(Sc, "tfrhead", "tfrdet", Dtfr, Dtto, Brcod)
    End Function

    ''' <summary>Sales Return Register (SalesRetRegisterNew).</summary>
    Public Function GetSretReg(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal BRCOD As String, ByVal WsName As String, ByVal WsPwd As String) As DataSet
        Return RegBills(sConnStr, "srethead", FromDt, ToDt, BRCOD)
    End Function

    Public Function fvGetSretregdet(ByVal Scon As String, ByVal iD As Double, ByVal brcod As String, ByVal Usr As String, ByVal Pwd As String) As DataSet
        Return RegBillLines(Scon, "sretdet", iD)
    End Function

    ''' <summary>Sales Return Detailed Register (SRetRegDet).</summary>
    Public Function fvGetDetSretReg(ByVal Sc As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String) As DataSet
        Return RegDetLines(Sc, "srethead", "sretdet", Dtfr, Dtto, Brcod)
    End Function

    ''' <summary>Quotation Register (QTNRegNew): the quotations to customer Code ("" every one).</summary>
    Public Function fvGetQuotreg(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Code As String, ByVal Wsname As String, ByVal WsPwd As String) As DataSet
        Return RegBills(Scon, "quothead", Dtfr, Dtto, Brcod, Code)
    End Function

    Public Function fvGetQUOTEregdet(ByVal Scon As String, ByVal iD As Double, ByVal brcod As String, ByVal Usr As String, ByVal Pwd As String) As DataSet
        Return RegBillLines(Scon, "quotdet", iD)
    End Function

    ''' <summary>Quotation Detailed Register (QuotDetReg).</summary>
    Public Function fvGetDetQuoteReg(ByVal Sc As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String) As DataSet
        Return RegDetLines(Sc, "quothead", "quotdet", Dtfr, Dtto, Brcod)
    End Function

    ''' <summary>
    ''' Quotation Status (QuoteStatus): the quotations of the period, Opt 0 those still open
    ''' (sh_approvalflg 0), 1 those closed (a bill made from it: its number), 2 all.
    ''' </summary>
    Public Function fvGetQUOTSTATUS(ByVal Scon As String, ByVal Dtf As String, ByVal Dtt As String, ByVal Opt As Integer, ByVal BRCOD As String, ByVal wusr As String, ByVal Wpwd As String) As DataSet
        Return GetDataSet(SalesCon(Scon), "select h.sh_no as ""QuotNo"", to_char(h.sh_dt, 'DD/MM/YYYY') as ""Date"", " &
            "coalesce(nullif(h.sh_name, ''), h.sh_cucod) as ""Party"", " & SalesNet & " as ""Net"", " &
            "case when coalesce(h.sh_approvalflg, 0) = 0 then 'Pending' else 'Closed' end as ""Status"", coalesce(h.sh_billno, '') as ""BillNo"" " &
            "from quothead h where h.sh_dt >= @f and h.sh_dt < @t and (@bc = '' or h.sh_brcod = @bc) " &
            "and (@opt = 2 or (@opt = 0) = (coalesce(h.sh_approvalflg, 0) = 0)) order by h.sh_dt, h.sh_id",
            "f", StmDate(Dtf), "t", StmDate(Dtt).AddDays(1), "bc", Trim(BRCOD), "opt", Opt)
    End Function

    ''' <summary>
    ''' Cancelled Bills (CancelledReport): the sales bills (fsCancelBill) and branch transfers
    ''' (fsCancelTFRBill) of the period flagged 'C', by date.
    ''' </summary>
    Public Function GetCancelledBill(ByVal sConnStr As String, ByVal FromDt As String, ByVal ToDt As String, ByVal BRCOD As String, ByVal WsName As String, ByVal WsPwd As String) As DataSet
        Dim Cols As String = "h.sh_id as ""Id"", h.sh_no as ""BillNo"", h.sh_dt, coalesce(nullif(h.sh_name, ''), h.sh_cucod) as ""Party"", " &
            "coalesce(h.sh_place, '') as ""Place"", coalesce(h.sh_amt, 0) as ""Amount"", coalesce(h.sh_tax, 0) + coalesce(h.sh_cess, 0) as ""Tax"", " &
            SalesNet & " as ""Net"", h.sh_usr as ""User"", h.sh_rem as ""Remark"" "
        Dim Cancelled As String = "h where h.sh_dt >= @f and h.sh_dt < @t and (@bc = '' or h.sh_brcod = @bc) and h.sh_flg = 'C'"
        Return GetDataSet(SalesCon(sConnStr), "select c.""Type"", c.""Id"", c.""BillNo"", to_char(c.sh_dt, 'DD/MM/YYYY') as ""Date"", c.""Party"", c.""Place"", " &
            "c.""Amount"", c.""Tax"", c.""Net"", c.""User"", c.""Remark"" from (select 'Sales' as ""Type"", " & Cols & "from salhead " & Cancelled &
            " union all select 'Branch Transfer', " & Cols & "from tfrhead " & Cancelled & ") c order by c.sh_dt, c.""Type"", c.""Id""",
            "f", StmDate(FromDt), "t", StmDate(ToDt).AddDays(1), "bc", Trim(BRCOD))
    End Function
End Class
End Namespace
