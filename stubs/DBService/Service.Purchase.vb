' Stand-in for the DBService web service: the web methods of purchase and the stock tools. Stock
' adjustment (StkAdj through ClassSpAdjFn): tables adjhead and adjdet (sql/accounts.Purchase.sql),
' stock in stomas (ST_QTY in loose units, as StkAdj's stock check compares it).
Imports System.Globalization
Imports System.Xml
Imports Npgsql

Namespace allaNia.DBService
Partial Public Class DBService

    ''' <summary>The product's batches in the branch, in the columns of StkAdj's batch list.</summary>
    Public Function fvGetStockforADJ(ByVal ss As String, ByVal code As String, ByVal BRCOD As String) As DataSet
        Return GetDataSet(ss, "select st_bn, st_exp, st_rn, st_bdt, st_prt, st_srt, st_qty, st_bqty, st_nrt, st_id, st_barcode " &
            "from stomas where st_cod = @code and st_brcod = @br order by st_id", "code", Trim(code), "br", Trim(BRCOD))
    End Function

    ''' <summary>The stock of one batch (ST_ID) of the product in the branch; 0 when there is none.</summary>
    Public Function fdGetStockID(ByVal sC As String, ByVal Spcod As String, ByVal Brcod As String, ByVal Id As Double) As Double
        Using Cn As NpgsqlConnection = Connect(sC)
            Dim V As Object = Scalar(Cn, "select coalesce(sum(st_qty), 0) from stomas where st_id = @id and st_cod = @code and st_brcod = @br",
                                     "id", CInt(Id), "code", Trim(Spcod), "br", Trim(Brcod))
            If V Is Nothing Then Return 0
            Return CDbl(V)
        End Using
    End Function

    ''' <summary>The next stock adjustment voucher number.</summary>
    Public Function fdGetSpAdjVou(ByVal Pwds As String) As Double
        Using Cn As NpgsqlConnection = Connect(Pwds)
            Return CDbl(Scalar(Cn, "select coalesce(max(ah_vn), 0) + 1 from adjhead"))
        End Using
    End Function

    ''' <summary>
    ''' Saves a stock adjustment voucher (Ts: ClassSpAdj, adjxml: the grid's lines as
    ''' DocumentElement/Table). A voucher not yet posted has its head and lines replaced; a posted
    ''' one is kept as it is. Returns the voucher number.
    ''' </summary>
    Public Function fbAddSpAdjdet(ByVal Ts As String, ByVal adjxml As String, ByVal sC As String) As Double
        Dim X As New XmlData(Ts)
        Dim Vn As Integer = X.Int("Sbhvn")
        Dim Br As String = X.Text("Sbhbc")
        Dim Dt As Date = XmlConvert.ToDateTime(X.Text("Sbdt"), XmlDateTimeSerializationMode.Unspecified).Date
        Using Cn As NpgsqlConnection = Connect(sC)
            Using Tx As NpgsqlTransaction = Cn.BeginTransaction()
                If Vn <= 0 Then Vn = CInt(Scalar(Cn, "select coalesce(max(ah_vn), 0) + 1 from adjhead"))
                Dim Flg As Object = Scalar(Cn, "select ah_flg from adjhead where ah_vn = @vn", "vn", Vn)
                If Flg IsNot Nothing AndAlso CStr(Flg) = "Y" Then Return Vn
                Run(Cn, "delete from adjdet where ad_vn = @vn", "vn", Vn)
                If Flg Is Nothing Then
                    Run(Cn, "insert into adjhead (ah_vn, ah_brcod, ah_dt, ah_flg, ah_status) values (@vn, @br, @dt, 'N', 0)",
                        "vn", Vn, "br", Br, "dt", Dt)
                Else
                    Run(Cn, "update adjhead set ah_brcod = @br, ah_dt = @dt where ah_vn = @vn", "vn", Vn, "br", Br, "dt", Dt)
                End If
                Dim Slno As Integer = 0
                For Each R As XmlData In TableRows(adjxml)
                    If R.Text("ad_spcod") = "" Then Continue For
                    Slno += 1
                    Run(Cn, "insert into adjdet (ad_vn, ad_brcod, ad_dt, ad_slno, ad_cod, ad_rate, ad_aqty, ad_alqty, ad_mqty, ad_mlqty, ad_stid) " &
                        "values (@vn, @br, @dt, @sl, @cod, @rate, @aq, @alq, @mq, @mlq, @stid)",
                        "vn", Vn, "br", Br, "dt", Dt, "sl", Slno, "cod", R.Text("ad_spcod"), "rate", R.Num("ad_rate"),
                        "aq", R.Num("ad_aqty"), "alq", R.Num("ad_alqty"), "mq", R.Num("ad_mqty"), "mlq", R.Num("ad_mlqty"),
                        "stid", R.Int("ad_stid"))
                Next
                Tx.Commit()
            End Using
        End Using
        Return Vn
    End Function

    ''' <summary>
    ''' The stock adjustment voucher DVn: its head (SBH_ columns, as ClassSpAdjFn reads them) and, in
    ''' RsDet, its lines with the product's name.
    ''' </summary>
    Public Function fvGetSpAdjTemp(ByVal s As String, ByVal DVn As Double, ByRef RsDet As DataSet) As DataSet
        Using Cn As NpgsqlConnection = Connect(s)
            RsDet = Fill(Cn, "select ad_slno, ad_cod, pm_nm as ""PM_NM"", ad_rate, ad_aqty, ad_alqty, ad_mqty, ad_mlqty, ad_stid " &
                "from adjdet left join promas on pm_cod = ad_cod where ad_vn = @vn order by ad_slno", "", New Object() {"vn", CInt(DVn)})
            Return Fill(Cn, "select ah_vn as sbh_vn, ah_brcod as sbh_bc, ah_dt as sbh_dt, ah_flg as sbh_flg, ah_status as sbh_status " &
                "from adjhead where ah_vn = @vn", "", New Object() {"vn", CInt(DVn)})
        End Using
    End Function

    ''' <summary>
    ''' Posts the saved voucher Vn to stock: each line's batch (AD_STID) gains the added packs and
    ''' loose units and loses the removed ones, in loose units (packs times the product's PM_UN). The
    ''' voucher takes the branch's next adjustment number, which is returned; a voucher posted before
    ''' returns its number again, and one that is not saved returns "".
    ''' </summary>
    Public Function fDUpdSpAdj(ByVal Vn As Double, ByVal Brcod As String, ByVal ss As String, ByVal sUser As String, ByVal idecpos As Integer) As String
        Using Cn As NpgsqlConnection = Connect(ss)
            Using Tx As NpgsqlTransaction = Cn.BeginTransaction()
                Dim Head As DataSet = Fill(Cn, "select ah_flg, ah_billno from adjhead where ah_vn = @vn", "", New Object() {"vn", CInt(Vn)})
                If Head.Tables(0).Rows.Count = 0 Then Return ""
                If Convert.ToString(Head.Tables(0).Rows(0)("ah_flg")) = "Y" Then Return Convert.ToString(Head.Tables(0).Rows(0)("ah_billno"))
                Run(Cn, "update stomas set st_qty = coalesce(st_qty, 0) + x.q from (" &
                    "select ad_stid, sum((ad_aqty - ad_mqty) * coalesce(nullif(pm_un, 0), 1) + ad_alqty - ad_mlqty) as q " &
                    "from adjdet left join promas on pm_cod = ad_cod where ad_vn = @vn group by ad_stid) x where stomas.st_id = x.ad_stid",
                    "vn", CInt(Vn))
                Dim No As String = CStr(Scalar(Cn, "select (coalesce(max(ah_billno::text::numeric), 0) + 1)::text from adjhead " &
                    "where ah_brcod = @br and ah_billno ~ '^[0-9]{1,18}$'", "br", Trim(Brcod)))
                Run(Cn, "update adjhead set ah_flg = 'Y', ah_billno = @no, ah_usr = @usr where ah_vn = @vn",
                    "no", No, "usr", sUser, "vn", CInt(Vn))
                Tx.Commit()
                Return No
            End Using
        End Using
    End Function

    ''' <summary>The branch's posted stock adjustments (in_no, in_dt), the latest first.</summary>
    Public Function fvGETSpAdjCOPY(ByVal s As String, ByVal Brcod As String) As DataSet
        Return GetDataSet(s, "select ah_billno as in_no, ah_dt as in_dt from adjhead where ah_flg = 'Y' and ah_brcod = @br " &
            "order by ah_dt desc, ah_billno::text::numeric desc", "br", Trim(Brcod))
    End Function

    ''' <summary>The lines of the branch's posted stock adjustment Billno, for its report.</summary>
    Public Function fvRptSpAdj(ByVal sStr As String, ByVal Billno As String, ByVal Brcod As String) As DataSet
        Return GetDataSet(sStr, "select ah_billno, ah_dt, ah_brcod, ah_usr, ad_slno, ad_cod, pm_nm, pm_un, ad_aqty, ad_alqty, ad_mqty, ad_mlqty, " &
            "st_bn, st_qty from adjhead join adjdet on ad_vn = ah_vn left join promas on pm_cod = ad_cod left join stomas on st_id = ad_stid " &
            "where ah_flg = 'Y' and ah_billno = @no and ah_brcod = @br order by ad_slno", "no", Trim(Billno), "br", Trim(Brcod))
    End Function

    ''' <summary>
    ''' One product's stock in each branch (all branches when Brcod is empty): Branch, Pack
    ''' (PM_UN), Stock in whole packs and the Loose units over them.
    ''' </summary>
    Public Function fvGetBRSTOCKVIEW(ByVal sc As String, ByVal Brcod As String, ByVal sCode As String) As DataSet
        Return GetDataSet(sc, "select br_nm as ""Branch"", coalesce(nullif(pm_un, 0), 1) as ""Pack"", " &
            "floor(sum(coalesce(st_qty, 0)) / coalesce(nullif(pm_un, 0), 1)) as ""Stock"", " &
            "sum(coalesce(st_qty, 0)) - floor(sum(coalesce(st_qty, 0)) / coalesce(nullif(pm_un, 0), 1)) * coalesce(nullif(pm_un, 0), 1) as ""Loose"" " &
            "from stomas join brmas on br_cod = st_brcod left join promas on pm_cod = st_cod " &
            "where st_cod = @code and (@br = '' or st_brcod = @br) group by br_cod, br_nm, pm_un order by br_cod",
            "code", Trim(sCode), "br", Trim(Brcod))
    End Function
End Class
End Namespace
