' Stand-in for the DBService web service: the web methods of the program's start path (company and
' year choice, master user and user checks, settings, branch). Each method runs its SQL on the
' catalog that the connection string it is given names.
Imports Npgsql

Namespace allaNia.DBService
Partial Public Class DBService

    ''' <summary>Companies of master user code (UnitSel's list; the column order is read by position).</summary>
    Public Function fvGetUnitDet(ByVal sCons As String, ByVal code As Integer, ByVal Wusr As String, ByVal Wpwd As String) As DataSet
        Return GetDataSet(sCons, "select FM_CODE, FM_NM, FM_ADD, FM_CURNAME, FM_CURSYM, FM_DECPOS, FM_URL, FM_USER, INV, FM_DOCUFOLDER, FM_INCL " &
            "from firmmas where fm_mucod = @code order by fm_code", "code", code)
    End Function

    ''' <summary>Years of one company; UnitSel builds the accounts and inventory connection strings from them.</summary>
    Public Function fvGetYear(ByVal sCons As String, ByVal Unit As Integer) As DataSet
        Return GetDataSet(sCons, "select yr_code, yr_slno, yr_year, yr_server, yr_database, yr_pwd, yr_reportfolder, i_data, " &
            "yr_localserver, yr_localacbase, yr_localidbase, yr_localpwd from yearmas where yr_code = @unit order by yr_slno", "unit", Unit)
    End Function

    ''' <summary>The master user of that name, with OK = 'Y' when the password matches.</summary>
    Public Function fvGetMasUser(ByVal sConnStr As String, ByVal sName As String, ByVal sPwd As String) As DataSet
        Return GetDataSet(sConnStr, "select mu_cod, mu_name, case when mu_pwd::text = @pwd then 'Y' else 'N' end as ""OK"" " &
            "from masuser where mu_name = @name", "name", Trim(sName), "pwd", sPwd)
    End Function

    ''' <summary>The user row (password as stored by CryptEn) and the server's date as dt.</summary>
    Public Function fvGetUsernew(ByVal sConnStr As String, ByVal sName As String) As DataSet
        Return GetDataSet(sConnStr, "select usr_sCode, usr_sUsername, usr_sPassword, usr_typ, usr_sBrCode, usr_backdays, usr_EditRATE, " &
            "usr_Editvoucher, usr_showcost, localtimestamp as dt from tbluser where usr_susername = @name", "name", Trim(sName))
    End Function

    ''' <summary>The settings row.</summary>
    Public Function fvGET_SETTINGS(ByVal sConnStr As String) As DataSet
        Return GetDataSet(sConnStr, "select SY_rmk, SY_refmand, SY_minimumredeem, SY_samedayredeem, sy_cusloy, sy_cuspoint, sy_pointamt, " &
            "SY_REPINBILL, SY_MARGPER, SY_JPMCOD, SY_SUPMUST, SY_POVALIDITY, SY_MULTICOST, SY_SPOS, SY_CAPGC, SY_CURASSGC, SY_CURLIAGC, " &
            "SY_maxcashdisper, SY_mAXCashDisamt, SY_CashDiscountinBill, SY_ll, SY_ADHOC, SY_CLSTKCAL, SY_CASHGRP, SY_BCCODE, SY_DISCODE, " &
            "SY_OPCODE, SY_CLCODE, SY_PNLCODE, sy_backdays, SY_mrpamt, SY_PS, SY_NL, SY_topmar, SY_Tmpdir, SY_MUL, SY_PL, SY_SKP, SY_SKA, " &
            "SY_LOCK, SY_Ls, SY_VNN, SY_SS, SY_CS, SY_ACSD, SY_ACED, SY_ACLSD, SY_ACLED, SY_pro, SY_BRACCT, SY_BRANCH, SY_BOUT, SY_POUT, " &
            "SY_god, SY_partno, SY_qrcode, SY_QTYPOS, SY_rouoff, SY_tax, SY_BA, SY_CA, SY_CD, SY_PR, SY_SA, SY_SD, SY_PRINTER from sysc")
    End Function

    ''' <summary>The branch of that code; an empty table when there is none.</summary>
    Public Function fvGetBrmas(ByVal sConnStr As String, ByVal sCode As String) As DataSet
        Return GetDataSet(sConnStr, "select br_id, br_cod, br_nm, br_ad1, br_ad2, br_pl, br_cashier, br_accod, br_stockcheck, br_gstn, " &
            "br_skipfields, br_deftyp, br_bunit, br_prefix, br_jobno, " & BranchFormColumns & " from brmas where br_cod = @code", "code", Trim(sCode))
    End Function
End Class
End Namespace
