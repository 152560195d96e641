' Stand-in for the DBService web service: the web methods of the sales reports. The accounts' sales
' and sales return registers (AcSalesRegNew, AcSalesRetRegNew) read the sales ('02') and sales
' return ('07') vouchers in the ledger table of sql/accounts.vouchers.sql, with the accounts
' (acmas, acaddress) of sql/accounts.sql.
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
End Class
End Namespace
