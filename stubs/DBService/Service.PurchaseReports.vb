' Stand-in for the DBService web service: the web methods of the purchase and stock reports. The
' account-side purchase register (AcPurRegNew) and purchase return register (AcPretRegNew) read the
' purchase vouchers ('04': supplier credited on line 0, purchase and tax heads debited) and purchase
' return vouchers ('06': supplier debited, heads credited) of the ledger table
' (sql/accounts.vouchers.sql) with the accounts (acmas, acaddress).
Imports System.Globalization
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

End Class
End Namespace
