' Stand-in for the DBService web service: the web method of the Sales Order Report
' (SalesOrderRegister). It is given the inventory catalog; the branches' customer orders
' (cusordhead of sql/accounts.Purchase.sql, which DownloadOrder reads) are in the accounts catalog
' of the same year (SalesCon, Service.SalesReports.vb).
Namespace allaNia.DBService
Partial Public Class DBService

    ''' <summary>
    ''' The customer orders of the period to branch Brcod ("" every branch), with the ordering and
    ''' the supplying branch's names; Opt picks those pending (0, oh_flg not 'A'), those approved
    ''' (1, 'A') or all (2).
    ''' </summary>
    Public Function fvGetSalesordreg(ByVal Scon As String, ByVal Dtfr As String, ByVal Dtto As String, ByVal Brcod As String, ByVal Opt As Integer, ByVal Wsname As String, ByVal WsPwd As String) As DataSet
        Return GetDataSet(SalesCon(Scon), "select o.oh_orderno as ""OrderNo"", to_char(o.oh_ordt, 'DD/MM/YYYY') as ""Date"", " &
            "coalesce(f.br_nm, o.oh_brcod) as ""From"", coalesce(t.br_nm, o.oh_tobrcod) as ""To"", " &
            "case when o.oh_flg = 'A' then 'Approved' else 'Pending' end as ""Status"" " &
            "from cusordhead o left join brmas f on f.br_cod = o.oh_brcod left join brmas t on t.br_cod = o.oh_tobrcod " &
            "where o.oh_ordt >= @f and o.oh_ordt < @t and (@bc = '' or o.oh_tobrcod = @bc) " &
            "and (@opt = 2 or (@opt = 0) = (coalesce(o.oh_flg, 'N') <> 'A')) order by o.oh_ordt, o.oh_id",
            "f", StmDate(Dtfr), "t", StmDate(Dtto).AddDays(1), "bc", Trim(Brcod), "opt", Opt)
    End Function
End Class
End Namespace
