' Stand-in for the DBService web service: the web methods of purchase and the stock tools. Stock
' adjustment (StkAdj through ClassSpAdjFn): tables adjhead and adjdet (sql/accounts.Purchase.sql),
' stock in stomas (ST_QTY in loose units, as StkAdj's stock check compares it). GRN Entry's Import takes
' in another branch's sales bill or transfer made out to this branch; Billing's Indent button recalls an
' indent's lines; Indent and Purchase Order read a product's goods in transit and past months' sales.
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

    ''' <summary>The branch's next indent voucher number.</summary>
    Public Function fvGetLastINDENTVou(ByVal sc As String, ByVal brcod As String) As String
        Using Cn As NpgsqlConnection = Connect(sc)
            Return CStr(Scalar(Cn, "select (coalesce(max(bi_vno), 0) + 1)::text from brindent where bi_brcod = @br", "br", Trim(brcod)))
        End Using
    End Function

    ''' <summary>
    ''' Writes an indent (Ts: ClassReord; Tdet: its lines as DocumentElement/Table with the RO_
    ''' columns) as pending or approved (Flg "A"). An approved indent is kept as it is. Returns the
    ''' voucher number, or 0 when nothing was written.
    ''' </summary>
    Private Function SaveIndent(ByVal Ts As String, ByVal Tdet As String, ByVal sc As String, ByVal Usr As String, ByVal Approve As Boolean) As Integer
        Dim X As New XmlData(Ts)
        Dim Br As String = X.Text("Trhbc")
        Dim Vn As Integer = X.Int("Trhvn")
        Dim Dt As Date = XmlConvert.ToDateTime(X.Text("Trhbilldt"), XmlDateTimeSerializationMode.Unspecified).Date
        Using Cn As NpgsqlConnection = Connect(sc)
            Using Tx As NpgsqlTransaction = Cn.BeginTransaction()
                If Vn <= 0 Then Vn = CInt(Scalar(Cn, "select coalesce(max(bi_vno), 0) + 1 from brindent where bi_brcod = @br", "br", Br))
                Dim Flg As Object = Scalar(Cn, "select bi_flg from brindent where bi_brcod = @br and bi_vno = @vn", "br", Br, "vn", Vn)
                If Flg IsNot Nothing AndAlso CStr(Flg) = "A" Then Return 0
                Run(Cn, "delete from brindentdet where bi_brcod = @br and bi_vno = @vn", "br", Br, "vn", Vn)
                Run(Cn, "delete from brindent where bi_brcod = @br and bi_vno = @vn", "br", Br, "vn", Vn)
                Run(Cn, "insert into brindent (bi_vno, bi_brcod, bi_dt, bi_sucod, bi_rem, bi_flg, bi_usr) values (@vn, @br, @dt, @su, @rem, @flg, @usr)",
                    "vn", Vn, "br", Br, "dt", Dt, "su", X.Text("Trhsucod"), "rem", X.Text("Remark"), "flg", If(Approve, "A", "N"), "usr", Usr)
                For Each R As XmlData In TableRows(Tdet)
                    If R.Text("RO_PC") = "" Then Continue For
                    Run(Cn, "insert into brindentdet (bi_vno, bi_brcod, bi_sno, bi_pmcod, bi_psales, bi_stk, bi_tra, bi_sqty, bi_qty, bi_rt, bi_rem, " &
                        "bi_cms, bi_lms1, bi_lms2, bi_lms3, bi_lms6, bi_lms12, bi_stostk, bi_cmnm, bi_cat, bi_generic, bi_sunm) values (@vn, @br, @sno, @pc, " &
                        "@psales, @stk, @git, @sqty, @qty, @rt, @rem, @cms, @l1, @l2, @l3, @l6, @l12, @sto, @cm, @cat, @gen, @sunm)",
                        "vn", Vn, "br", Br, "sno", R.Int("RO_SNO"), "pc", R.Text("RO_PC"), "psales", R.Num("RO_PSALES"), "stk", R.Num("RO_STK"),
                        "git", R.Num("RO_GIT"), "sqty", R.Num("RO_SQTY"), "qty", R.Num("RO_QTY"), "rt", R.Num("RO_RT"), "rem", R.Text("RO_REM"),
                        "cms", R.Num("RO_CMS"), "l1", R.Num("RO_LMS1"), "l2", R.Num("RO_LMS2"), "l3", R.Num("RO_LMS3"), "l6", R.Num("RO_LMS6"),
                        "l12", R.Num("RO_LMS12"), "sto", R.Num("RO_STOSTK"), "cm", R.Text("RO_CMNM"), "cat", R.Text("RO_CATNM"),
                        "gen", R.Text("RO_GENERIC"), "sunm", R.Text("RO_SUNM"))
                Next
                Tx.Commit()
            End Using
        End Using
        Return Vn
    End Function

    ''' <summary>Saves a pending indent; returns its voucher number (0 when it is approved already).</summary>
    Public Function fbAddINDENT(ByVal Ts As String, ByVal Tdet As String, ByVal sc As String, ByVal Usr As String) As Double
        Return SaveIndent(Ts, Tdet, sc, Usr, False)
    End Function

    ''' <summary>Saves and approves an indent; returns its number, by which its report is asked for.</summary>
    Public Function fbUPDINDENT(ByVal Ts As String, ByVal Tdet As String, ByVal sc As String, ByVal Usr As String) As String
        Dim Vn As Integer = SaveIndent(Ts, Tdet, sc, Usr, True)
        If Vn = 0 Then Return ""
        Return CStr(Vn)
    End Function

    ''' <summary>
    ''' The indent DVn of the branch: one row per line, each with the head (RH_ columns, as
    ''' ClassReordFn reads them), the line (BI_) and the product's name, pack and order level.
    ''' </summary>
    Public Function fvGetINDENT(ByVal sc As String, ByVal DVn As String, ByVal BRCOD As String) As DataSet
        Dim Vn As Integer
        If Not Integer.TryParse(Trim(DVn), Vn) Then Vn = 0
        Return GetDataSet(sc, "select h.bi_vno as rh_vn, h.bi_brcod as rh_bc, h.bi_dt as rh_dt, h.bi_sucod as rh_sucod, h.bi_vno::text as rh_no, " &
            "'' as rh_ref, '' as rh_cperson, h.bi_rem as rh_notes, h.bi_flg as rh_flg, ac_nm as su_nm, d.bi_sno, d.bi_pmcod, pm_nm, pm_un, pm_stl, " &
            "d.bi_psales, d.bi_stk, d.bi_tra, d.bi_sqty, d.bi_qty, d.bi_rt, d.bi_rem, d.bi_cms, d.bi_lms1, d.bi_lms2, d.bi_lms3, d.bi_lms6, d.bi_lms12, " &
            "d.bi_stostk, d.bi_cmnm, d.bi_cat, d.bi_generic, d.bi_sunm " &
            "from brindent h join brindentdet d on d.bi_brcod = h.bi_brcod and d.bi_vno = h.bi_vno left join promas on pm_cod = d.bi_pmcod " &
            "left join acmas on ac_cod = h.bi_sucod where h.bi_brcod = @br and h.bi_vno = @vn order by d.bi_sno",
            "br", Trim(BRCOD), "vn", Vn)
    End Function

    ''' <summary>The branch's pending indents (BI_DT, BI_VNO, SU_NM, BI_REM).</summary>
    Public Function fvGetIndentPending(ByVal sc As String, ByVal BRCOD As String) As DataSet
        Return GetDataSet(sc, "select bi_dt as ""BI_DT"", bi_vno as ""BI_VNO"", ac_nm as ""SU_NM"", bi_rem as ""BI_REM"" from brindent " &
            "left join acmas on ac_cod = bi_sucod where bi_brcod = @br and bi_flg <> 'A' order by bi_vno", "br", Trim(BRCOD))
    End Function

    ''' <summary>Deletes the branch's pending indent VOUNO; False when there is no such pending indent.</summary>
    Public Function fBDeleteIndent(ByVal sc As String, ByVal VOUNO As Double, ByVal BRCOD As String) As Boolean
        Using Cn As NpgsqlConnection = Connect(sc)
            Using Tx As NpgsqlTransaction = Cn.BeginTransaction()
                If Run(Cn, "delete from brindent where bi_brcod = @br and bi_vno = @vn and bi_flg <> 'A'", "br", Trim(BRCOD), "vn", CInt(VOUNO)) = 0 Then Return False
                Run(Cn, "delete from brindentdet where bi_brcod = @br and bi_vno = @vn", "br", Trim(BRCOD), "vn", CInt(VOUNO))
                Tx.Commit()
            End Using
        End Using
        Return True
    End Function

    ''' <summary>The indent Billno of the branch for its report: one row per line (ID_QTY is the order quantity).</summary>
    Public Function fvRptINDENT(ByVal sConnStr As String, ByVal Billno As String, ByVal BRCOD As String) As DataSet
        Dim Vn As Integer
        If Not Integer.TryParse(Trim(Billno), Vn) Then Vn = 0
        Return GetDataSet(sConnStr, "select h.bi_vno as ""ID_NO"", h.bi_dt as ""ID_DT"", br_nm as ""BRANCH"", ac_nm as ""SUPPLIER"", d.bi_sno as ""ID_SNO"", " &
            "d.bi_pmcod as ""ID_PMCOD"", pm_nm as ""PM_NM"", pm_un as ""PM_UN"", d.bi_stk as ""ID_STK"", d.bi_qty as ""ID_QTY"", d.bi_rt as ""ID_RT"", " &
            "d.bi_rem as ""ID_REM"" from brindent h join brindentdet d on d.bi_brcod = h.bi_brcod and d.bi_vno = h.bi_vno " &
            "left join promas on pm_cod = d.bi_pmcod left join acmas on ac_cod = h.bi_sucod left join brmas on br_cod = h.bi_brcod " &
            "where h.bi_brcod = @br and h.bi_vno = @vn order by d.bi_sno", "br", Trim(BRCOD), "vn", Vn)
    End Function

    ''' <summary>The lines' columns of a purchase order: lpodet's column, the client's RO_ column, numeric or not.</summary>
    Private Shared ReadOnly LpoCols()() As String = {
        New String() {"bi_sno", "RO_SNO", "n"}, New String() {"bi_pmcod", "RO_PC", ""}, New String() {"bi_psales", "RO_PSALES", "n"},
        New String() {"bi_stk", "RO_STK", "n"}, New String() {"bi_tra", "RO_GIT", "n"}, New String() {"bi_sqty", "RO_SQTY", "n"},
        New String() {"bi_qty", "RO_QTY", "n"}, New String() {"bi_frq", "RO_FRQ", "n"}, New String() {"bi_rt", "RO_RT", "n"},
        New String() {"bi_cms", "RO_CMS", "n"}, New String() {"bi_lms1", "RO_LMS1", "n"}, New String() {"bi_lms2", "RO_LMS2", "n"},
        New String() {"bi_lms3", "RO_LMS3", "n"}, New String() {"bi_lms6", "RO_LMS6", "n"}, New String() {"bi_lms12", "RO_LMS12", "n"},
        New String() {"bi_stostk", "RO_STOSTK", "n"}, New String() {"bi_cmnm", "RO_CMNM", ""}, New String() {"bi_cat", "RO_CATNM", ""},
        New String() {"bi_generic", "RO_GENERIC", ""}, New String() {"bi_sunm", "RO_SUNM", ""}, New String() {"bi_lpbillno", "RO_LPBILLNO", ""},
        New String() {"bi_lpbdt", "RO_LPBDT", ""}, New String() {"bi_lpqty", "RO_LPQTY", "n"}, New String() {"bi_lpfrq", "RO_LPFRQ", "n"},
        New String() {"bi_lprt", "RO_LPRT", "n"}, New String() {"bi_typ", "RO_TYP", "i"}, New String() {"bi_terms", "RO_TERMS", "i"},
        New String() {"bi_cur", "RO_CUR", ""}, New String() {"bi_currate", "RO_CURRATE", "n"}, New String() {"bi_expdt", "RO_EXPDT", ""},
        New String() {"bi_disper", "RO_DISPER", "n"}, New String() {"bi_disamt", "RO_DISAMT", "n"}, New String() {"bi_amt", "RO_AMT", "n"},
        New String() {"bi_rem", "RO_REM", ""}, New String() {"bi_spl", "RO_SPL", ""}, New String() {"bi_mrp", "MRP", "n"}}

    ''' <summary>
    ''' Writes a purchase order (Ts: ClassReord; Tdet: its lines, with the reference, contact and
    ''' notes on each line) as pending or approved. Voucher 0 takes the next number. An approved
    ''' order is kept as it is. Returns the voucher number, or 0 when nothing was written.
    ''' </summary>
    Private Function SaveLpo(ByVal Ts As String, ByVal Tdet As String, ByVal sc As String, ByVal Usr As String, ByVal Approve As Boolean) As Integer
        Dim X As New XmlData(Ts)
        Dim Vn As Integer = X.Int("Trhvn")
        Dim Dt As Date = XmlConvert.ToDateTime(X.Text("Trhbilldt"), XmlDateTimeSerializationMode.Unspecified).Date
        Dim Lines As List(Of XmlData) = TableRows(Tdet)
        Dim First As XmlData = If(Lines.Count > 0, Lines(0), Nothing)
        Using Cn As NpgsqlConnection = Connect(sc)
            Using Tx As NpgsqlTransaction = Cn.BeginTransaction()
                If Vn <= 0 Then Vn = CInt(Scalar(Cn, "select coalesce(max(bi_vno), 0) + 1 from lpohead"))
                Dim Flg As Object = Scalar(Cn, "select bi_flg from lpohead where bi_vno = @vn", "vn", Vn)
                If Flg IsNot Nothing AndAlso CStr(Flg) = "A" Then Return 0
                Run(Cn, "delete from lpodet where bi_vno = @vn", "vn", Vn)
                Run(Cn, "delete from lpohead where bi_vno = @vn", "vn", Vn)
                Run(Cn, "insert into lpohead (bi_vno, bi_brcod, bi_dt, bi_sucod, bi_rem, bi_flg, bi_no, bi_ref, bi_cperson, bi_notes, bi_usr) " &
                    "values (@vn, @br, @dt, @su, @rem, @flg, @no, @ref, @cp, @notes, @usr)",
                    "vn", Vn, "br", X.Text("Trhbc"), "dt", Dt, "su", X.Text("Trhsucod"), "rem", X.Text("Remark"), "flg", If(Approve, "A", "N"),
                    "no", If(Approve, CStr(Vn), Nothing), "ref", If(First Is Nothing, "", First.Text("RH_REF")),
                    "cp", If(First Is Nothing, "", First.Text("RH_CPERSON")), "notes", If(First Is Nothing, "", First.Text("RH_NOTES")), "usr", Usr)
                Dim Names As String = String.Join(", ", LpoCols.Select(Function(C) C(0)))
                Dim Vals As String = String.Join(", ", LpoCols.Select(Function(C) "@" & C(0)))
                For Each R As XmlData In Lines
                    If R.Text("RO_PC") = "" Then Continue For
                    Dim P As New List(Of Object) From {"vn", Vn}
                    For Each C As String() In LpoCols
                        P.Add(C(0))
                        If C(2) = "n" Then
                            P.Add(R.Num(C(1)))
                        ElseIf C(2) = "i" Then
                            P.Add(R.Int(C(1)))
                        Else
                            P.Add(R.Text(C(1)))
                        End If
                    Next
                    Run(Cn, "insert into lpodet (bi_vno, " & Names & ") values (@vn, " & Vals & ")", P.ToArray())
                Next
                Tx.Commit()
            End Using
        End Using
        Return Vn
    End Function

    ''' <summary>Saves a pending purchase order; returns its voucher number ("0" when it is approved already).</summary>
    Public Function fbAddTLPO(ByVal Ts As String, ByVal Tdet As String, ByVal sc As String, ByVal Usr As String) As String
        Return CStr(SaveLpo(Ts, Tdet, sc, Usr, False))
    End Function

    ''' <summary>Saves and approves a purchase order; returns its order number, by which its report is asked for.</summary>
    Public Function fbUPDLPO(ByVal Ts As String, ByVal Tdet As String, ByVal sc As String, ByVal Usr As String) As String
        Dim Vn As Integer = SaveLpo(Ts, Tdet, sc, Usr, True)
        If Vn = 0 Then Return ""
        Return CStr(Vn)
    End Function

    ''' <summary>
    ''' The purchase order DVn of the branch: one row per line with the head (RH_ columns, as
    ''' ClassReordFn reads them), the line (BI_, and as GRN Entry's GET_LPO reads it: RO_PMCOD, RO_QTY,
    ''' RO_FRQ, RO_RATE, RO_DISPER, RO_RQTY what GRNs received of it) and the product's name,
    ''' pack and order level.
    ''' </summary>
    Public Function fvGetTLPO(ByVal sc As String, ByVal DVn As String, ByVal BRCOD As String) As DataSet
        Dim Vn As Integer
        If Not Integer.TryParse(Trim(DVn), Vn) Then Vn = 0
        Return GetDataSet(sc, "select h.bi_vno as rh_vn, h.bi_brcod as rh_bc, h.bi_dt as rh_dt, h.bi_sucod as rh_sucod, h.bi_no as rh_no, " &
            "h.bi_ref as rh_ref, h.bi_cperson as rh_cperson, h.bi_notes as rh_notes, h.bi_flg as rh_flg, h.bi_rem as rh_rem, ac_nm as su_nm, " &
            "pm_nm, pm_un, pm_stl, d.bi_pmcod as ro_pmcod, d.bi_qty as ro_qty, d.bi_frq as ro_frq, d.bi_rt as ro_rate, coalesce(d.bi_rqty, 0) as ro_rqty, d.bi_disper as ro_disper, " &
            "d.* from lpohead h join lpodet d on d.bi_vno = h.bi_vno left join promas on pm_cod = d.bi_pmcod " &
            "left join acmas on ac_cod = h.bi_sucod where h.bi_vno = @vn and h.bi_brcod = @br order by d.bi_sno",
            "vn", Vn, "br", Trim(BRCOD))
    End Function

    ' A purchase order (lpohead h) not received in full: a line of it has more ordered than its GRNs received.
    Private Const LpoOpen As String = "exists (select 1 from lpodet o where o.bi_vno = h.bi_vno and coalesce(o.bi_qty, 0) + coalesce(o.bi_frq, 0) - coalesce(o.bi_rqty, 0) > 0)"

    ''' <summary>The branch's pending purchase orders, not received in full (BI_DT, BI_VNO, SU_NM, BI_REM).</summary>
    Public Function fvGetTLPOPending(ByVal sc As String, ByVal BRCOD As String) As DataSet
        Return GetDataSet(sc, "select bi_dt as ""BI_DT"", bi_vno as ""BI_VNO"", ac_nm as ""SU_NM"", bi_rem as ""BI_REM"" from lpohead h " &
            "left join acmas on ac_cod = bi_sucod where bi_brcod = @br and bi_flg <> 'A' and " & LpoOpen & " order by bi_vno", "br", Trim(BRCOD))
    End Function

    ''' <summary>Deletes the pending purchase order VOUNO; False when there is no such pending order.</summary>
    Public Function fBDeleteREORD(ByVal sCons As String, ByVal VOUNO As String) As Boolean
        Dim Vn As Integer
        If Not Integer.TryParse(Trim(VOUNO), Vn) Then Return False
        Using Cn As NpgsqlConnection = Connect(sCons)
            Using Tx As NpgsqlTransaction = Cn.BeginTransaction()
                If Run(Cn, "delete from lpohead where bi_vno = @vn and bi_flg <> 'A'", "vn", Vn) = 0 Then Return False
                Run(Cn, "delete from lpodet where bi_vno = @vn", "vn", Vn)
                Tx.Commit()
            End Using
        End Using
        Return True
    End Function

    ''' <summary>The purchase order Billno of the branch for its report: one row per line.</summary>
    Public Function fvRptLPONEW(ByVal sConnStr As String, ByVal Billno As String, ByVal BRCOD As String) As DataSet
        Dim Vn As Integer
        If Not Integer.TryParse(Trim(Billno), Vn) Then Vn = 0
        Return GetDataSet(sConnStr, "select coalesce(h.bi_no, h.bi_vno::text) as ""LPO_NO"", h.bi_dt as ""LPO_DT"", br_nm as ""BRANCH"", " &
            "ac_nm as ""SUPPLIER"", h.bi_ref as ""REF"", h.bi_cperson as ""CPERSON"", d.bi_sno as ""SNO"", d.bi_pmcod as ""CODE"", pm_nm as ""PM_NM"", " &
            "pm_un as ""PM_UN"", d.bi_qty as ""RO_QTY"", d.bi_frq as ""FRQ"", d.bi_rt as ""RATE"", d.bi_disamt as ""DISAMT"", d.bi_amt as ""AMOUNT"", " &
            "d.bi_rem as ""REMARK"", h.bi_notes as ""NOTES"" from lpohead h join lpodet d on d.bi_vno = h.bi_vno " &
            "left join promas on pm_cod = d.bi_pmcod left join acmas on ac_cod = h.bi_sucod left join brmas on br_cod = h.bi_brcod " &
            "where (h.bi_no = @no or (h.bi_no is null and h.bi_vno = @vn)) and h.bi_brcod = @br order by d.bi_sno",
            "no", Trim(Billno), "vn", Vn, "br", Trim(BRCOD))
    End Function

    ''' <summary>The next purchase return voucher number.</summary>
    Public Function fDGetTpretVou(ByVal sCons As String, ByVal Wusr As String, ByVal Wpwd As String) As Double
        Using Cn As NpgsqlConnection = Connect(sCons)
            Return CDbl(Scalar(Cn, "select coalesce(max(trh_vn), 0) + 1 from tprethead"))
        End Using
    End Function
#Region "Purchase bills (GRN)"
    ''' <summary>The next GRN entry voucher number.</summary>
    Public Function fDGetTRctVou(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As Double
        Using Cn As NpgsqlConnection = Connect(sCons)
            Return CDbl(Scalar(Cn, "select coalesce(max(trh_vn), 0) + 1 from trcthead"))
        End Using
    End Function

    ''' <summary>A date the client sent (XmlSerializer or DataTable.WriteXml text), or Nothing.</summary>
    Private Shared Function PurDate(ByVal S As String) As Object
        If Trim(S) = "" Then Return Nothing
        Return XmlConvert.ToDateTime(Trim(S), XmlDateTimeSerializationMode.Unspecified)
    End Function

    ''' <summary>The columns of a GRN line: trctdet's column (the client's TRD_ name), numeric, whole, date or text.</summary>
    Private Shared ReadOnly GrnCols()() As String = {
        New String() {"trd_sno", "i"}, New String() {"trd_pc", ""}, New String() {"trd_pmid", "n"}, New String() {"trd_mbarcode", ""},
        New String() {"trd_qty", "n"}, New String() {"trd_unp", ""}, New String() {"trd_bun", "n"}, New String() {"trd_batch", ""},
        New String() {"trd_exp", "d"}, New String() {"trd_ptax", "n"}, New String() {"trd_tps", "n"}, New String() {"trd_prt", "n"},
        New String() {"trd_tot", "n"}, New String() {"trd_mrpmar", "n"}, New String() {"trd_mrp", "n"}, New String() {"trd_srtmar", "n"},
        New String() {"trd_srt", "n"}, New String() {"trd_god", ""}, New String() {"trd_frq", "n"}, New String() {"trd_repl", "n"},
        New String() {"trd_dis", "n"}, New String() {"trd_dis2", "n"}, New String() {"trd_adddisamt", "n"}, New String() {"trd_sho", "n"},
        New String() {"trd_ocod", ""}, New String() {"trd_disamt", "n"}, New String() {"trd_taxamt", "n"}, New String() {"trd_net", "n"},
        New String() {"trd_cess", "n"}, New String() {"trd_cess2", "n"}, New String() {"trd_hsn", ""}, New String() {"trd_txble", "n"},
        New String() {"trd_sgstamt", "n"}, New String() {"trd_cgstamt", "n"}, New String() {"trd_igstamt", "n"},
        New String() {"trd_cessamt", "n"}, New String() {"trd_cessamt2", "n"}}

    ''' <summary>Inserts the lines of Det (DocumentElement/Table, rows with a TRD_PC) into Table for voucher Vn, the columns Cols.</summary>
    Private Sub PurLines(ByVal Cn As NpgsqlConnection, ByVal Table As String, ByVal Cols()() As String, ByVal Vn As Integer, ByVal Det As String)
        Dim Names As String = String.Join(", ", Cols.Select(Function(C) C(0)))
        Dim Vals As String = String.Join(", ", Cols.Select(Function(C) "@" & C(0)))
        For Each R As XmlData In TableRows(Det)
            If R.Text("TRD_PC") = "" Then Continue For
            Dim P As New List(Of Object) From {"vn", Vn}
            For Each C As String() In Cols
                P.Add(C(0))
                Select Case C(1)
                    Case "n" : P.Add(R.Num(C(0)))
                    Case "i" : P.Add(R.Int(C(0)))
                    Case "d" : P.Add(PurDate(R.Text(C(0))))
                    Case Else : P.Add(R.Text(C(0)))
                End Select
            Next
            Run(Cn, "insert into " & Table & " (trd_vn, " & Names & ") values (@vn, " & Vals & ")", P.ToArray())
        Next
    End Sub

    ''' <summary>
    ''' Saves a GRN entry (Ts: ClassGRct; Orddet: its lines; Adjdet: the account grid's and add/less
    ''' grid's rows, ac_typ 0 and 1) under its voucher number, replacing what that voucher held.
    ''' Returns the voucher number.
    ''' </summary>
    Public Function fbAddRctIMPORT(ByVal Ts As String, ByVal sCons As String, ByVal Orddet As String, ByVal Adjdet As String, ByVal wusr As String, ByVal wpwd As String) As Double
        Dim X As New XmlData(Ts)
        Dim Vn As Integer = X.Int("Trhvn")
        Using Cn As NpgsqlConnection = Connect(sCons)
            Using Tx As NpgsqlTransaction = Cn.BeginTransaction()
                If Vn <= 0 Then Vn = CInt(Scalar(Cn, "select coalesce(max(trh_vn), 0) + 1 from trcthead"))
                Run(Cn, "delete from trctdet where trd_vn = @vn", "vn", Vn)
                Run(Cn, "delete from trctadj where ra_vn = @vn", "vn", Vn)
                Run(Cn, "delete from trcthead where trh_vn = @vn", "vn", Vn)
                Run(Cn, "insert into trcthead (trh_vn, trh_brcod, trh_dt, trh_bdt, trh_rn, trh_sup, trh_typ, trh_fri, trh_odis, trh_exp, trh_ordno, trh_add, " &
                    "trh_less, trh_tot, trh_disamt, trh_taxamt, trh_coi, trh_crp, trh_craccode, trh_remark, trh_curcod, trh_currate, trh_importid, trh_importtype, " &
                    "trh_import, trh_usr) values (@vn, @br, now(), @bdt, @rn, @sup, @typ, @fri, @odis, @exp, @ord, @add, @less, @tot, @dis, @tax, @coi, @crp, @cr, " &
                    "@rem, @cur, @rate, @iid, @ityp, @imp, @usr)",
                    "vn", Vn, "br", X.Text("Trhbc"), "bdt", PurDate(X.Text("Trhbilldt")), "rn", X.Text("Trhbillno"), "sup", X.Text("Trhsucod"),
                    "typ", X.Int("Trhtyp"), "fri", X.Num("TrhFri"), "odis", X.Num("Odisper"), "exp", X.Num("TrhExp"), "ord", X.Text("TrhOrdNo"),
                    "add", X.Num("TrhAdd"), "less", X.Num("Trhless"), "tot", X.Num("TrhTot"), "dis", X.Num("TrhDisamt"), "tax", X.Num("TrhTaxamt"),
                    "coi", X.Num("Coi"), "crp", X.Int("TrhCrp"), "cr", X.Text("CrAcCode"), "rem", X.Text("TrhRemark"), "cur", X.Int("TrhCurcod"),
                    "rate", X.Num("TrhCurrate"), "iid", X.Num("ImportId"), "ityp", X.Int("ImportType"), "imp", X.Int("TrhImport"), "usr", wusr)
                PurLines(Cn, "trctdet", GrnCols, Vn, Orddet)
                For Each R As XmlData In TableRows(Adjdet)
                    If R.Text("ac_cod") = "" OrElse R.Num("ac_amt") = 0 Then Continue For
                    Run(Cn, "insert into trctadj (ra_vn, ra_accod, ra_acid, ra_amt, ra_opc, ra_opcid, ra_rem, ra_typ) values (@vn, @cod, @acid, @amt, @opc, @opcid, @rem, @typ)",
                        "vn", Vn, "cod", R.Text("ac_cod"), "acid", R.Num("ac_acid"), "amt", R.Num("ac_amt"), "opc", R.Text("ac_opc"), "opcid", R.Num("ac_opcid"),
                        "rem", R.Text("ac_rem"), "typ", R.Int("ac_typ"))
                Next
                Tx.Commit()
            End Using
        End Using
        Return Vn
    End Function

    ''' <summary>The GRN entry DVn: its head with the supplier's name (su_nm), and in RsDet its lines with the product's name.</summary>
    Public Function fvGetTRct(ByVal sCons As String, ByVal DVn As Double, ByRef RsDet As DataSet, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Using Cn As NpgsqlConnection = Connect(sCons)
            RsDet = Fill(Cn, "select d.*, pm_nm as ""PM_NM"" from trctdet d left join promas on pm_cod = d.trd_pc where d.trd_vn = @vn order by d.trd_sno, d.trd_id", "",
                New Object() {"vn", CInt(DVn)})
            Return Fill(Cn, "select h.*, ac_nm as su_nm from trcthead h left join acmas on ac_cod = h.trh_sup where h.trh_vn = @vn", "", New Object() {"vn", CInt(DVn)})
        End Using
    End Function

    ''' <summary>The account and add/less rows of the GRN entry DVn, with the names of their accounts (ac_nm, ac_opcnm).</summary>
    Public Function fvGetRctAdj(ByVal sCons As String, ByVal DVn As Double, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sCons, "select r.*, a.ac_nm, o.ac_nm as ac_opcnm from trctadj r left join acmas a on a.ac_cod = r.ra_accod " &
            "left join acmas o on o.ac_cod = r.ra_opc where r.ra_vn = @vn order by r.ra_id", "vn", CInt(DVn))
    End Function

    ''' <summary>The GRN (st_vn) that already holds the supplier's bill BILLNO of date BDT; none when it is new.</summary>
    Public Function fvCHECKDUPPURCHASE(ByVal sConnStr As String, ByVal SUPCOD As String, ByVal BDT As String, ByVal BILLNO As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sConnStr, "select rh_grn as st_vn from rcthead where rh_sup = @sup and rh_rn = @no and rh_bdt::date = @bdt and rh_flg <> 'C'",
            "sup", Trim(SUPCOD), "no", Trim(BILLNO), "bdt", StmDate(BDT).Date)
    End Function

    ''' <summary>The id of the account of code Cod, or Nothing.</summary>
    Private Function PurAcid(ByVal Cn As NpgsqlConnection, ByVal Cod As String) As Object
        If Trim(Cod) = "" Then Return Nothing
        Return Scalar(Cn, "select ac_id from acmas where ac_cod = @cod", "cod", Trim(Cod))
    End Function

    ''' <summary>Adds Amt to account Cod's amount in the list (kept in the order accounts first come).</summary>
    Private Shared Sub PurSum(ByVal Lst As List(Of KeyValuePair(Of String, Double)), ByVal Cod As String, ByVal Amt As Double)
        Dim I As Integer = Lst.FindIndex(Function(K) String.Equals(K.Key, Cod, StringComparison.OrdinalIgnoreCase))
        If I < 0 Then
            Lst.Add(New KeyValuePair(Of String, Double)(Cod, Amt))
        Else
            Lst(I) = New KeyValuePair(Of String, Double)(Lst(I).Key, Lst(I).Value + Amt)
        End If
    End Sub

    ''' <summary>
    ''' Posts the saved GRN entry (Ts: ClassGRct, its Trhvn) as the branch's next GRN on date Dt: each
    ''' line becomes a stock batch (stomas, in loose units: packs times TRD_BUN) and a GRN line; the
    ''' purchase voucher '04' of the ledger credits the supplier (or the entry's credit account) on
    ''' line 0 with the bill's net and debits each product's purchase account (PM_PUACCOD, else the
    ''' tax rate's TX_PUCOD) with its taxable value, the rate's GST input accounts (else the purchase
    ''' account) with the tax and the add/less accounts with their amounts; each account-grid row
    ''' debits its account and credits the account paid through. The entry is then removed. Returns
    ''' "Purchase Updated. GRN No: n" (the form shows what follows the 26th character), or "Error ...".
    ''' </summary>
    Public Function fsUpdatePurchase(ByVal Ts As String, ByVal sCons As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Dt As String, ByVal Acpupro As String, ByVal Acbasepro As String, ByVal Orddet As String, ByVal wusr As String, ByVal wpwd As String) As String
        Dim X As New XmlData(Ts)
        Dim Vn As Integer = X.Int("Trhvn")
        Dim Pdt As Date = StmDate(Dt)
        Dim Dp As Integer = Math.Max(Decpos, 0)
        Try
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tx As NpgsqlTransaction = Cn.BeginTransaction()
                    Dim Hd As DataTable = Fill(Cn, "select * from trcthead where trh_vn = @vn", "", New Object() {"vn", Vn}).Tables(0)
                    If Hd.Rows.Count = 0 Then Return "Error GRN entry " & Vn & " not saved"
                    Dim H As DataRow = Hd.Rows(0)
                    Dim Brcod As String = Convert.ToString(H("trh_brcod"))
                    Dim Brid As Object = Scalar(Cn, "select br_id from brmas where br_cod = @br", "br", Brcod)
                    Dim Sup As String = Convert.ToString(H("trh_sup"))
                    Dim Suid As Object = PurAcid(Cn, Sup)
                    Dim Rn As String = Convert.ToString(H("trh_rn"))
                    Dim Bdt As Object = If(IsDBNull(H("trh_bdt")), CObj(Pdt), H("trh_bdt"))
                    Dim Grn As String = CStr(Scalar(Cn, "select (coalesce(max(rh_grn::text::numeric), 0) + 1)::text from rcthead where rh_brcod = @br and rh_grn ~ '^[0-9]{1,18}$'", "br", Brcod))
                    Dim Rhid As Integer = CInt(Scalar(Cn, "insert into rcthead (rh_grn, rh_vn, rh_brcod, rh_dt, rh_bdt, rh_rn, rh_sup, rh_suid, rh_typ, rh_tot, rh_disamt, rh_taxamt, " &
                        "rh_add, rh_less, rh_exp, rh_coi, rh_ordno, rh_craccode, rh_remark, rh_curcod, rh_currate, rh_importid, rh_importtype, rh_usr) select @grn, trh_vn, trh_brcod, @dt, @bdt, trh_rn, trh_sup, @suid, " &
                        "trh_typ, trh_tot, trh_disamt, trh_taxamt, trh_add, trh_less, trh_exp, trh_coi, trh_ordno, trh_craccode, trh_remark, trh_curcod, trh_currate, trh_importid, trh_importtype, @usr " &
                        "from trcthead where trh_vn = @vn returning rh_id", "grn", Grn, "dt", Pdt, "bdt", Bdt, "suid", Suid, "usr", Usr, "vn", Vn))
                    Dim Debits As New List(Of KeyValuePair(Of String, Double))
                    Dim Lines As DataTable = Fill(Cn, "select d.*, p.pm_id, coalesce(nullif(p.pm_un, 0), 1) as pm_un, coalesce(p.pm_puaccod, '') as pm_puaccod, t.tx_pucod, " &
                        "t.tx_sgstpuac, t.tx_cgstpuac, t.tx_igstpuac from trctdet d join promas p on p.pm_cod = d.trd_pc left join ptxmas t on t.tx_per = d.trd_ptax " &
                        "where d.trd_vn = @vn order by d.trd_sno, d.trd_id", "", New Object() {"vn", Vn}).Tables(0)
                    If Lines.Rows.Count = 0 Then Return "Error GRN entry " & Vn & " has no lines"
                    For Each L As DataRow In Lines.Rows
                        Dim Bun As Double = If(CDbl(L("trd_bun")) = 0, 1, CDbl(L("trd_bun")))
                        Dim Loose As Double = (CDbl(L("trd_qty")) + CDbl(L("trd_frq")) + CDbl(L("trd_repl"))) * Bun
                        Dim Txble As Double = CDbl(L("trd_tot")) - CDbl(L("trd_disamt")) + CDbl(L("trd_adddisamt"))
                        Dim Nrt As Double = If(Loose = 0, 0, (Txble + CDbl(L("trd_taxamt"))) / Loose)
                        Dim Exp As Object = Nothing
                        If Not IsDBNull(L("trd_exp")) AndAlso CDate(L("trd_exp")).Year > 1900 Then Exp = CDate(L("trd_exp")).ToString("dd-MM-yyyy")
                        Dim Stid As Integer = CInt(Scalar(Cn, "insert into stomas (st_cod, st_pmid, st_brcod, st_brid, st_god, st_qty, st_un, st_prt, st_nrt, st_srt, st_mrp, st_tps, st_ptax, " &
                            "st_fq, st_repl, st_sho, st_rn, st_bdt, st_dt, st_vn, st_tc, st_sup, st_suid, st_barcode, st_mbarcode, st_exp, st_bn) values (@pc, @pmid, @br, @brid, @god, @q, @un, " &
                            "@prt, @nrt, @srt, @mrp, @tps, @ptax, @fq, @repl, @sho, @rn, @bdt, @dt, @grn, 'GR', @sup, @suid, @bar, @bar, @exp, @bn) returning st_id",
                            "pc", L("trd_pc"), "pmid", L("pm_id"), "br", Brcod, "brid", Brid, "god", L("trd_god"), "q", Loose, "un", L("pm_un"), "prt", L("trd_prt"),
                            "nrt", Nrt, "srt", L("trd_srt"), "mrp", L("trd_mrp"), "tps", L("trd_tps"), "ptax", L("trd_ptax"), "fq", L("trd_frq"), "repl", L("trd_repl"),
                            "sho", L("trd_sho"), "rn", Rn, "bdt", Bdt, "dt", Pdt, "grn", Grn, "sup", Sup, "suid", Suid, "bar", L("trd_mbarcode"), "exp", Exp, "bn", L("trd_batch")))
                        Run(Cn, "insert into rctdet (rd_rhid, rd_grn, rd_brcod, rd_dt, rd_sno, rd_pc, rd_pmid, rd_qty, rd_frq, rd_bun, rd_prt, rd_nrt, rd_mrp, rd_srt, rd_ptax, rd_tps, " &
                            "rd_dis, rd_tot, rd_disamt, rd_taxamt, rd_cess, rd_batch, rd_exp, rd_hsn, rd_stid) select @rhid, @grn, @br, @dt, trd_sno, trd_pc, @pmid, trd_qty, trd_frq, trd_bun, " &
                            "trd_prt, @nrt, trd_mrp, trd_srt, trd_ptax, trd_tps, trd_dis, trd_tot, trd_disamt, trd_taxamt, trd_cess, trd_batch, trd_exp, trd_hsn, @stid from trctdet where trd_id = @id",
                            "rhid", Rhid, "grn", Grn, "br", Brcod, "dt", Pdt, "pmid", L("pm_id"), "nrt", Nrt, "stid", Stid, "id", L("trd_id"))
                        Dim Pu As String = CStr(L("pm_puaccod"))
                        If Trim(Pu) = "" Then Pu = Convert.ToString(L("tx_pucod"))
                        If Trim(Pu) = "" Then Return "Error No purchase account for product " & CStr(L("trd_pc"))
                        PurSum(Debits, Pu, Txble)
                        Dim Gst As Double = 0
                        For Each G As String() In {New String() {"trd_sgstamt", "tx_sgstpuac"}, New String() {"trd_cgstamt", "tx_cgstpuac"}, New String() {"trd_igstamt", "tx_igstpuac"}}
                            If CDbl(L(G(0))) = 0 Then Continue For
                            Gst += CDbl(L(G(0)))
                            PurSum(Debits, If(Trim(Convert.ToString(L(G(1)))) = "", Pu, Convert.ToString(L(G(1)))), CDbl(L(G(0))))
                        Next
                        If CDbl(L("trd_taxamt")) - Gst <> 0 Then PurSum(Debits, Pu, CDbl(L("trd_taxamt")) - Gst)
                    Next
                    ' The purchase order the entry was made from (trh_ordno, its number) records what each of its products received.
                    Run(Cn, "update lpodet d set bi_rqty = coalesce(d.bi_rqty, 0) + r.q from (select rd_pc, sum(rd_qty + rd_frq) as q from rctdet where rd_rhid = @rhid group by rd_pc) r " &
                        "where d.bi_pmcod = r.rd_pc and d.bi_vno = (select bi_vno from lpohead where bi_vno::text = @ord and bi_brcod = @br)", "rhid", Rhid, "ord", Trim(Convert.ToString(H("trh_ordno"))), "br", Brcod)
                    Dim Adj As DataTable = Fill(Cn, "select * from trctadj where ra_vn = @vn order by ra_id", "", New Object() {"vn", Vn}).Tables(0)
                    For Each R As DataRow In Adj.Rows
                        If CInt(R("ra_typ")) = 1 Then PurSum(Debits, CStr(R("ra_accod")), CDbl(R("ra_amt")))
                    Next
                    If CDbl(H("trh_less")) <> 0 Then PurSum(Debits, Debits(0).Key, -CDbl(H("trh_less")))
                    If CDbl(H("trh_coi")) <> 0 Then PurSum(Debits, "COI", CDbl(H("trh_coi")))
                    Dim Net As Double = Math.Round(Debits.Sum(Function(K) Math.Round(K.Value, Dp)), Dp)
                    Dim Cr As String = If(Trim(Convert.ToString(H("trh_craccode"))) = "", Sup, Convert.ToString(H("trh_craccode")))
                    Dim Lvn As Double = CDbl(Scalar(Cn, "select coalesce(max(le_vn), 0) + 1 from ledger where le_vtyp = '04'"))
                    Dim Nar As String = "GRN " & Grn
                    AddLedger(Cn, "04", Lvn, 0, Pdt, Cr, PurAcid(Cn, Cr), "2", Net, Rn, Nar, Pdt, Nothing, "", Bdt, "", "", Nothing, Brcod, Brid, Usr, Debits(0).Key, PurAcid(Cn, Debits(0).Key))
                    Dim Sn As Integer = 0
                    For Each K As KeyValuePair(Of String, Double) In Debits
                        If Math.Round(K.Value, Dp) = 0 Then Continue For
                        Sn += 1
                        AddLedger(Cn, "04", Lvn, Sn, Pdt, K.Key, PurAcid(Cn, K.Key), "1", Math.Round(K.Value, Dp), Rn, Nar, Pdt, Nothing, "", Bdt, "", "", Nothing, Brcod, Brid, Usr, Cr, PurAcid(Cn, Cr))
                    Next
                    For Each R As DataRow In Adj.Rows
                        If CInt(R("ra_typ")) <> 0 OrElse Trim(Convert.ToString(R("ra_opc"))) = "" Then Continue For
                        Dim Ac As String = CStr(R("ra_accod")), Opc As String = CStr(R("ra_opc"))
                        Sn += 1
                        AddLedger(Cn, "04", Lvn, Sn, Pdt, Ac, PurAcid(Cn, Ac), "1", CDbl(R("ra_amt")), Rn, Convert.ToString(R("ra_rem")), Pdt, Nothing, "", Bdt, "", "", Nothing, Brcod, Brid, Usr, Opc, PurAcid(Cn, Opc))
                        Sn += 1
                        AddLedger(Cn, "04", Lvn, Sn, Pdt, Opc, PurAcid(Cn, Opc), "2", CDbl(R("ra_amt")), Rn, Convert.ToString(R("ra_rem")), Pdt, Nothing, "", Bdt, "", "", Nothing, Brcod, Brid, Usr, Ac, PurAcid(Cn, Ac))
                    Next
                    Run(Cn, "update rcthead set rh_amt = @net, rh_levn = @lvn where rh_id = @id", "net", Net, "lvn", Lvn, "id", Rhid)
                    Run(Cn, "delete from trctdet where trd_vn = @vn", "vn", Vn)
                    Run(Cn, "delete from trctadj where ra_vn = @vn", "vn", Vn)
                    Run(Cn, "delete from trcthead where trh_vn = @vn", "vn", Vn)
                    Tx.Commit()
                    Return "Purchase Updated. GRN No: " & Grn
                End Using
            End Using
        Catch ex As Exception
            Console.Error.WriteLine("fsUpdatePurchase: " & ex.Message)
            Return "Error " & ex.Message
        End Try
    End Function
#End Region
#Region "Purchase returns"
    ''' <summary>The columns of a purchase return line: tpretdet's column (the client's TRD_ name), numeric, whole or text.</summary>
    Private Shared ReadOnly PretCols()() As String = {
        New String() {"trd_sno", "i"}, New String() {"trd_pc", ""}, New String() {"trd_qty", "n"}, New String() {"trd_unp", ""},
        New String() {"trd_ptax", "n"}, New String() {"trd_tps", "n"}, New String() {"trd_prt", "n"}, New String() {"trd_mrp", "n"},
        New String() {"trd_srt", "n"}, New String() {"trd_god", ""}, New String() {"trd_frq", "n"}, New String() {"trd_repl", "n"},
        New String() {"trd_dis", "n"}, New String() {"trd_dis2", "n"}, New String() {"trd_sho", "n"}, New String() {"trd_tot", "n"},
        New String() {"trd_ocod", ""}, New String() {"trd_disamt", "n"}, New String() {"trd_taxamt", "n"}, New String() {"trd_stid", "n"},
        New String() {"trd_net", "n"}, New String() {"trd_pmid", "n"}, New String() {"trd_bun", "n"}, New String() {"trd_un", "n"},
        New String() {"trd_sgstamt", "n"}, New String() {"trd_cgstamt", "n"}, New String() {"trd_igstamt", "n"}}

    ''' <summary>
    ''' Saves a purchase return being entered (Ts: ClassPret; Tdet: its lines, each with its stock
    ''' batch TRD_STID) under its voucher number, replacing what that voucher held. Returns the
    ''' voucher number.
    ''' </summary>
    Public Function fbAddPret(ByVal Ts As String, ByVal sCons As String, ByVal Tdet As String, ByVal Adjdet As String, ByVal wusr As String, ByVal wpwd As String) As Double
        Dim X As New XmlData(Ts)
        Dim Vn As Integer = X.Int("Trhvn")
        Using Cn As NpgsqlConnection = Connect(sCons)
            Using Tx As NpgsqlTransaction = Cn.BeginTransaction()
                If Vn <= 0 Then Vn = CInt(Scalar(Cn, "select coalesce(max(trh_vn), 0) + 1 from tprethead"))
                Run(Cn, "delete from tpretdet where trd_vn = @vn", "vn", Vn)
                Run(Cn, "delete from tprethead where trh_vn = @vn", "vn", Vn)
                Run(Cn, "insert into tprethead (trh_vn, trh_brcod, trh_dt, trh_bdt, trh_rn, trh_sup, trh_typ, trh_fri, trh_odis, trh_exp, trh_ordno, trh_add, trh_less, " &
                    "trh_tot, trh_disamt, trh_taxamt, trh_coi, trh_crp, trh_rem, trh_acid, trh_usr) values (@vn, @br, now(), @bdt, @rn, @sup, @typ, @fri, @odis, @exp, @ord, " &
                    "@add, @less, @tot, @dis, @tax, @coi, @crp, @rem, @acid, @usr)",
                    "vn", Vn, "br", X.Text("Trhbc"), "bdt", PurDate(X.Text("Trhbilldt")), "rn", X.Text("Trhbillno"), "sup", X.Text("Trhsucod"), "typ", X.Int("Trhtyp"),
                    "fri", X.Num("TrhFri"), "odis", X.Num("Odisper"), "exp", X.Num("TrhExp"), "ord", X.Text("TrhOrdNo"), "add", X.Num("TrhAdd"), "less", X.Num("Trhless"),
                    "tot", X.Num("TrhTot"), "dis", X.Num("TrhDisamt"), "tax", X.Num("TrhTaxamt"), "coi", X.Num("Coi"), "crp", X.Int("TrhCrp"), "rem", X.Text("TrhRemark"),
                    "acid", X.Num("Acid"), "usr", wusr)
                PurLines(Cn, "tpretdet", PretCols, Vn, Tdet)
                Tx.Commit()
            End Using
        End Using
        Return Vn
    End Function

    ''' <summary>The purchase return being entered DVn: its head with the supplier's name (su_nm), and in RsDet its lines with the product's name.</summary>
    Public Function fvGetTpret(ByVal sCons As String, ByVal DVn As Double, ByRef RsDet As DataSet, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Using Cn As NpgsqlConnection = Connect(sCons)
            RsDet = Fill(Cn, "select d.*, pm_nm as ""PM_NM"" from tpretdet d left join promas on pm_cod = d.trd_pc where d.trd_vn = @vn order by d.trd_sno, d.trd_id", "",
                New Object() {"vn", CInt(DVn)})
            Return Fill(Cn, "select h.*, ac_nm as su_nm from tprethead h left join acmas on ac_cod = h.trh_sup where h.trh_vn = @vn", "", New Object() {"vn", CInt(DVn)})
        End Using
    End Function

    ''' <summary>
    ''' The batches of product code bought from supplier Sup, in every branch (ST_BRCOD): for a return
    ''' (Opt 0) those with stock left, for a rate difference (Opt 1) all of them.
    ''' </summary>
    Public Function fvGetStockforPret(ByVal sCons As String, ByVal code As String, ByVal Sup As String, ByVal Opt As Integer, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sCons, "select st_brcod as ""ST_BRCOD"", st_rn as ""ST_RN"", st_bdt as ""ST_BDT"", st_prt as ""ST_PRT"", st_mrp as ""ST_MRP"", st_qty as ""ST_QTY"", " &
            "st_nrt as ""ST_NRT"", st_id as ""ST_ID"", st_barcode as ""ST_BARCODE"" from stomas where st_cod = @code and st_sup = @sup and (@opt <> 0 or coalesce(st_qty, 0) > 0) " &
            "order by st_id", "code", Trim(code), "sup", Trim(Sup), "opt", Opt)
    End Function

    ''' <summary>
    ''' Posts the saved purchase return (Ts: ClassPret, its Trhvn) as the branch's next return on date
    ''' Dt: each line's batch gives back its packs (TRD_QTY plus free, times TRD_BUN, in loose
    ''' units); the purchase return voucher '06' of the ledger debits the supplier on line 0 with the
    ''' return's net and credits each product's purchase return account (PM_PRACCOD, else the tax
    ''' rate's TX_PRCOD, else its purchase account) with its value and the rate's GST accounts (else
    ''' that account) with the tax. The entry is then removed. Returns "Purchase Return No. : n" (the
    ''' form reads the number from the 23rd character), or "Error ...".
    ''' </summary>
    Public Function fsUpdatePurchaseReturn(ByVal Ts As String, ByVal sCons As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Dt As String, ByVal Acpupro As String, ByVal Acbasepro As String, ByVal Acdb As String, ByVal Wusr As String, ByVal Acpostdet As String, ByVal Wpwd As String) As String
        Dim X As New XmlData(Ts)
        Dim Vn As Integer = X.Int("Trhvn")
        Dim Pdt As Date = StmDate(Dt)
        Dim Dp As Integer = Math.Max(Decpos, 0)
        Try
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tx As NpgsqlTransaction = Cn.BeginTransaction()
                    Dim Hd As DataTable = Fill(Cn, "select * from tprethead where trh_vn = @vn", "", New Object() {"vn", Vn}).Tables(0)
                    If Hd.Rows.Count = 0 Then Return "Error Purchase return " & Vn & " not saved"
                    Dim H As DataRow = Hd.Rows(0)
                    Dim Brcod As String = Convert.ToString(H("trh_brcod"))
                    Dim Brid As Object = Scalar(Cn, "select br_id from brmas where br_cod = @br", "br", Brcod)
                    Dim Sup As String = Convert.ToString(H("trh_sup"))
                    Dim Rn As String = Convert.ToString(H("trh_rn"))
                    Dim No As String = CStr(Scalar(Cn, "select (coalesce(max(rh_no::text::numeric), 0) + 1)::text from prethead where rh_brcod = @br and rh_no ~ '^[0-9]{1,18}$'", "br", Brcod))
                    Dim Rhid As Integer = CInt(Scalar(Cn, "insert into prethead (rh_no, rh_vn, rh_brcod, rh_dt, rh_bdt, rh_rn, rh_sup, rh_suid, rh_tot, rh_disamt, rh_taxamt, rh_add, rh_less, " &
                        "rh_rem, rh_usr) select @no, trh_vn, trh_brcod, @dt, coalesce(trh_bdt, @dt), trh_rn, trh_sup, @suid, trh_tot, trh_disamt, trh_taxamt, trh_add, trh_less, trh_rem, @usr " &
                        "from tprethead where trh_vn = @vn returning rh_id", "no", No, "dt", Pdt, "suid", PurAcid(Cn, Sup), "usr", Usr, "vn", Vn))
                    Dim Credits As New List(Of KeyValuePair(Of String, Double))
                    Dim Lines As DataTable = Fill(Cn, "select d.*, p.pm_id, coalesce(p.pm_praccod, '') as pm_praccod, coalesce(p.pm_puaccod, '') as pm_puaccod, t.tx_prcod, " &
                        "t.tx_sgstprac, t.tx_cgstprac, t.tx_igstprac from tpretdet d join promas p on p.pm_cod = d.trd_pc left join ptxmas t on t.tx_per = d.trd_ptax " &
                        "where d.trd_vn = @vn order by d.trd_sno, d.trd_id", "", New Object() {"vn", Vn}).Tables(0)
                    If Lines.Rows.Count = 0 Then Return "Error Purchase return " & Vn & " has no lines"
                    For Each L As DataRow In Lines.Rows
                        Dim Bun As Double = If(CDbl(L("trd_bun")) = 0, 1, CDbl(L("trd_bun")))
                        Dim Loose As Double = (CDbl(L("trd_qty")) + CDbl(L("trd_frq"))) * Bun
                        Run(Cn, "update stomas set st_qty = coalesce(st_qty, 0) - @q where st_id = @id", "q", Loose, "id", CInt(CDbl(L("trd_stid"))))
                        Run(Cn, "insert into pretdet (rd_rhid, rd_no, rd_brcod, rd_dt, rd_sno, rd_pc, rd_pmid, rd_qty, rd_frq, rd_bun, rd_prt, rd_mrp, rd_ptax, rd_dis, rd_tot, " &
                            "rd_disamt, rd_taxamt, rd_stid) select @rhid, @no, @br, @dt, trd_sno, trd_pc, @pmid, trd_qty, trd_frq, trd_bun, trd_prt, trd_mrp, trd_ptax, trd_dis, trd_tot, " &
                            "trd_disamt, trd_taxamt, trd_stid from tpretdet where trd_id = @id", "rhid", Rhid, "no", No, "br", Brcod, "dt", Pdt, "pmid", L("pm_id"), "id", L("trd_id"))
                        Dim Pr As String = CStr(L("pm_praccod"))
                        If Trim(Pr) = "" Then Pr = Convert.ToString(L("tx_prcod"))
                        If Trim(Pr) = "" Then Pr = CStr(L("pm_puaccod"))
                        If Trim(Pr) = "" Then Return "Error No purchase return account for product " & CStr(L("trd_pc"))
                        PurSum(Credits, Pr, CDbl(L("trd_tot")) - CDbl(L("trd_disamt")))
                        Dim Gst As Double = 0
                        For Each G As String() In {New String() {"trd_sgstamt", "tx_sgstprac"}, New String() {"trd_cgstamt", "tx_cgstprac"}, New String() {"trd_igstamt", "tx_igstprac"}}
                            If CDbl(L(G(0))) = 0 Then Continue For
                            Gst += CDbl(L(G(0)))
                            PurSum(Credits, If(Trim(Convert.ToString(L(G(1)))) = "", Pr, Convert.ToString(L(G(1)))), CDbl(L(G(0))))
                        Next
                        If CDbl(L("trd_taxamt")) - Gst <> 0 Then PurSum(Credits, Pr, CDbl(L("trd_taxamt")) - Gst)
                    Next
                    If CDbl(H("trh_add")) - CDbl(H("trh_less")) <> 0 Then PurSum(Credits, Credits(0).Key, CDbl(H("trh_add")) - CDbl(H("trh_less")))
                    Dim Net As Double = Math.Round(Credits.Sum(Function(K) Math.Round(K.Value, Dp)), Dp)
                    Dim Lvn As Double = CDbl(Scalar(Cn, "select coalesce(max(le_vn), 0) + 1 from ledger where le_vtyp = '06'"))
                    Dim Nar As String = "PURCHASE RETURN " & No
                    AddLedger(Cn, "06", Lvn, 0, Pdt, Sup, PurAcid(Cn, Sup), "1", Net, No, Nar, Pdt, Nothing, "", Pdt, "", "", Nothing, Brcod, Brid, Usr, Credits(0).Key, PurAcid(Cn, Credits(0).Key))
                    Dim Sn As Integer = 0
                    For Each K As KeyValuePair(Of String, Double) In Credits
                        If Math.Round(K.Value, Dp) = 0 Then Continue For
                        Sn += 1
                        AddLedger(Cn, "06", Lvn, Sn, Pdt, K.Key, PurAcid(Cn, K.Key), "2", Math.Round(K.Value, Dp), No, Nar, Pdt, Nothing, "", Pdt, "", "", Nothing, Brcod, Brid, Usr, Sup, PurAcid(Cn, Sup))
                    Next
                    Run(Cn, "update prethead set rh_amt = @net, rh_levn = @lvn where rh_id = @id", "net", Net, "lvn", Lvn, "id", Rhid)
                    Run(Cn, "delete from tpretdet where trd_vn = @vn", "vn", Vn)
                    Run(Cn, "delete from tprethead where trh_vn = @vn", "vn", Vn)
                    Tx.Commit()
                    Return "Purchase Return No. : " & No
                End Using
            End Using
        Catch ex As Exception
            Console.Error.WriteLine("fsUpdatePurchaseReturn: " & ex.Message)
            Return "Error " & ex.Message
        End Try
    End Function

    ''' <summary>The branch's purchase return Billno (not cancelled) for its debit note: one row per line, with the head (rh_id, rh_dt, rh_tot, rh_tax) and supplier.</summary>
    Public Function fvRptPurchaseReturnDebitnote(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal Wusr As String, ByVal Wpwd As String) As DataSet
        Return GetDataSet(StockCon(sConnStr), "select h.rh_id, h.rh_no, h.rh_dt, h.rh_rn, h.rh_sup, a.ac_nm as su_nm, h.rh_tot - h.rh_disamt as rh_tot, h.rh_taxamt as rh_tax, " &
            "h.rh_amt, d.rd_sno, d.rd_pc, p.pm_nm, d.rd_qty, d.rd_prt, d.rd_tot, d.rd_disamt, d.rd_taxamt from prethead h join pretdet d on d.rd_rhid = h.rh_id " &
            "left join promas p on p.pm_cod = d.rd_pc left join acmas a on a.ac_cod = h.rh_sup where h.rh_no = @no and h.rh_brcod = @br and h.rh_flg <> 'C' order by d.rd_sno",
            "no", Trim(Billno), "br", Trim(Brcod))
    End Function

    ''' <summary>
    ''' Cancels the branch's purchase return sBillno (id DSalid): its batches take their packs back,
    ''' its ledger voucher is removed and it is marked cancelled (rh_flg 'C'). Returns the message shown.
    ''' </summary>
    Public Function fsCancelPRET(ByVal sCons As String, ByVal sBillno As String, ByVal sBrcod As String, ByVal SUser As String, ByVal DSalid As Double, ByVal sBdt As String, ByVal acbase As String, ByVal wusr As String, ByVal wpwd As String) As String
        Using Cn As NpgsqlConnection = Connect(StockCon(sCons))
            Using Tx As NpgsqlTransaction = Cn.BeginTransaction()
                Dim Lvn As Object = Scalar(Cn, "select rh_levn from prethead where rh_id = @id and rh_no = @no and rh_brcod = @br and rh_flg <> 'C'",
                    "id", CInt(DSalid), "no", Trim(sBillno), "br", Trim(sBrcod))
                If Lvn Is Nothing Then Return "Purchase Return " & Trim(sBillno) & " not found"
                Run(Cn, "update stomas set st_qty = coalesce(st_qty, 0) + d.q from (select rd_stid, sum((rd_qty + rd_frq) * coalesce(nullif(rd_bun, 0), 1)) as q " &
                    "from pretdet where rd_rhid = @id group by rd_stid) d where stomas.st_id = d.rd_stid", "id", CInt(DSalid))
                Run(Cn, "delete from ledger where le_vtyp = '06' and le_vn = @vn", "vn", CDbl(Lvn))
                Run(Cn, "update prethead set rh_flg = 'C', rh_usr = @usr where rh_id = @id", "usr", SUser, "id", CInt(DSalid))
                Tx.Commit()
            End Using
        End Using
        Return "Purchase Return " & Trim(sBillno) & " Cancelled"
    End Function
#End Region
#Region "Requests for proposal (RFP)"
    ''' <summary>Writes the lines of Orddet (rows with a TRD_PC) as the RFP head Rhid's lines.</summary>
    Private Sub RfpLines(ByVal Cn As NpgsqlConnection, ByVal Rhid As Integer, ByVal Orddet As String)
        Run(Cn, "delete from rfpdet where rd_rhid = @id", "id", Rhid)
        For Each R As XmlData In TableRows(Orddet)
            If R.Text("TRD_PC") = "" Then Continue For
            Dim Bun As Double = If(R.Num("TRD_BUN") = 0, 1, R.Num("TRD_BUN"))
            Run(Cn, "insert into rfpdet (rd_rhid, rd_sno, rd_pmcod, rd_pmid, rd_qty, rd_bun, rd_rt, rd_rem) values (@id, @sno, @pc, @pmid, @qty, @bun, @rt, @rem)",
                "id", Rhid, "sno", R.Int("TRD_SNO"), "pc", R.Text("TRD_PC"), "pmid", R.Num("TRD_PMID"), "qty", R.Num("TRD_QTY") * Bun, "bun", Bun,
                "rt", R.Num("TRD_SRT"), "rem", R.Text("TRD_DES"))
        Next
    End Sub

    ''' <summary>
    ''' Saves a request for proposal (Ts: ClassBilling; Orddet: its lines): a new one (Billno "") is
    ''' made once for each supplier ticked in SupDet (Sel, CODE, NAME), numbered on in the branch; an
    ''' edited one (Billno) has its lines and head replaced, its supplier in DiagDet's CODE. Returns
    ''' one row per request made (id, no, errmsg), id 0 with the message when nothing was made.
    ''' </summary>
    Public Function fsUpdateRFP(ByRef Ts As String, ByVal sCons As String, ByVal DT As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Orddet As String, ByVal SupDet As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Dim X As New XmlData(Ts)
        Dim Res As New DataTable("Table")
        Res.Columns.Add("id", GetType(Integer))
        Res.Columns.Add("no", GetType(String))
        Res.Columns.Add("errmsg", GetType(String))
        Dim Ds As New DataSet
        Ds.Tables.Add(Res)
        Dim Br As String = X.Text("Brcod")
        Dim Vdt As Object = PurDate(X.Text("Orderdate"))
        Using Cn As NpgsqlConnection = Connect(sCons)
            Using Tx As NpgsqlTransaction = Cn.BeginTransaction()
                If X.Text("Billno") <> "" Then
                    Dim Sup As String = ""
                    Dim Diag As List(Of XmlData) = TableRows(X.Text("DiagDet"))
                    If Diag.Count > 0 Then Sup = Diag(0).Text("CODE")
                    Dim Id As Object = Scalar(Cn, "update rfphead set rh_vdt = @vdt, rh_sucod = @sup, rh_rc = @rc, rh_rem = @rem, rh_nar = @nar, rh_usr = @usr " &
                        "where rh_no = @no and rh_brcod = @br and rh_flg <> '*' returning rh_id", "vdt", Vdt, "sup", Sup, "rc", X.Text("Rc"), "rem", X.Text("Remark"),
                        "nar", X.Text("Nar"), "usr", Usr, "no", X.Text("Billno"), "br", Br)
                    If Id Is Nothing Then
                        Res.Rows.Add(0, "", "RFP " & X.Text("Billno") & " not found")
                        Return Ds
                    End If
                    RfpLines(Cn, CInt(Id), Orddet)
                    Res.Rows.Add(CInt(Id), X.Text("Billno"), "")
                Else
                    For Each S As XmlData In TableRows(SupDet)
                        If S.Text("CODE") = "" OrElse LCase(S.Text("Sel")) <> "true" Then Continue For
                        Dim No As String = CStr(Scalar(Cn, "select (coalesce(max(rh_no::text::numeric), 0) + 1)::text from rfphead where rh_brcod = @br and rh_no ~ '^[0-9]{1,18}$'", "br", Br))
                        Dim Id As Integer = CInt(Scalar(Cn, "insert into rfphead (rh_no, rh_brcod, rh_dt, rh_vdt, rh_sucod, rh_rc, rh_rem, rh_nar, rh_usr) values " &
                            "(@no, @br, now()::date, @vdt, @sup, @rc, @rem, @nar, @usr) returning rh_id", "no", No, "br", Br, "vdt", Vdt, "sup", S.Text("CODE"),
                            "rc", X.Text("Rc"), "rem", X.Text("Remark"), "nar", X.Text("Nar"), "usr", Usr))
                        RfpLines(Cn, Id, Orddet)
                        Res.Rows.Add(Id, No, "")
                    Next
                    If Res.Rows.Count = 0 Then
                        Res.Rows.Add(0, "", "No supplier selected")
                        Return Ds
                    End If
                End If
                Tx.Commit()
            End Using
        End Using
        Return Ds
    End Function

    ''' <summary>The branch's request for proposal Billno: one row per line (RD_), each with its head (RH_), supplier and product names.</summary>
    Public Function fvRptRFP(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(StockCon(sConnStr), "select h.rh_id as ""RH_ID"", h.rh_no as ""RH_NO"", h.rh_dt as ""RH_DT"", h.rh_vdt as ""RH_VDT"", h.rh_sucod as ""RH_SUCOD"", " &
            "a.ac_nm as ""SU_NM"", h.rh_rc as ""RH_RC"", h.rh_rem as ""RH_REM"", h.rh_flg as ""RH_FLG"", d.rd_sno as ""RD_SNO"", d.rd_pmcod as ""RD_PMCOD"", p.pm_nm as ""PM_NM"", " &
            "d.rd_qty as ""RD_QTY"", d.rd_bun as ""RD_BUN"", d.rd_rt as ""RD_RT"", d.rd_rem as ""RD_REM"", d.rd_pmid as ""RD_PMID"" from rfphead h join rfpdet d on d.rd_rhid = h.rh_id " &
            "left join acmas a on a.ac_cod = h.rh_sucod left join promas p on p.pm_cod = d.rd_pmcod where h.rh_no = @no and h.rh_brcod = @br order by d.rd_sno",
            "no", Trim(Billno), "br", Trim(Brcod))
    End Function

    ''' <summary>Marks the branch's request for proposal sBillno (id DSalid) cancelled; returns the message shown.</summary>
    Public Function fsCancelRFP(ByVal sCons As String, ByVal sBillno As String, ByVal sBrcod As String, ByVal SUser As String, ByVal DSalid As Double, ByVal sBdt As String, ByVal wusr As String, ByVal wpwd As String) As String
        Using Cn As NpgsqlConnection = Connect(sCons)
            If Run(Cn, "update rfphead set rh_flg = '*', rh_usr = @usr where rh_id = @id and rh_no = @no and rh_brcod = @br and rh_flg <> '*'",
                    "usr", SUser, "id", CInt(DSalid), "no", Trim(sBillno), "br", Trim(sBrcod)) = 0 Then Return "RFP " & Trim(sBillno) & " not found"
        End Using
        Return "RFP " & Trim(sBillno) & " Cancelled"
    End Function
#End Region
#Region "Stock difference"
    ''' <summary>
    ''' The stock difference of the physical stock entries of branch Brcod posted on DT (yyyy/MM/dd):
    ''' per product, the book stock the posting found and the stock counted, their values at cost,
    ''' and the shortage or excess; Flg 1 marks a product whose count differs from the book.
    ''' </summary>
    Public Function GetDiffListPOST(ByVal C As String, ByVal DT As String, ByVal Brcod As String) As DataSet
        Return GetDataSet(StockCon(C), "select x.""Code"", x.""Product"", x.b as ""BookStockQty"", x.b * x.r as ""BookStockValue"", x.p as ""PhyStockQty"", " &
            "x.p * x.r as ""PhyStockValue"", greatest(x.b - x.p, 0) as ""ShortQty"", greatest(x.b - x.p, 0) * x.r as ""ShortValue"", greatest(x.p - x.b, 0) as ""ExcessQty"", " &
            "greatest(x.p - x.b, 0) * x.r as ""ExcessValue"", case when x.b <> x.p then 1 else 0 end as ""Flg"" from (select d.sd_pc as ""Code"", min(p.pm_nm) as ""Product"", " &
            "sum(coalesce(d.sd_bqty, 0)) as b, sum(d.sd_qty) as p, max(coalesce(d.sd_rate, 0)) as r from stkentry h join stkentrydet d on d.sd_vn = h.sh_vn and d.sd_brcod = h.sh_brcod " &
            "left join promas p on p.pm_cod = d.sd_pc where h.sh_uflg = 'Y' and h.sh_dt::date = @dt and h.sh_brcod = @br group by d.sd_pc) x order by x.""Product""",
            "dt", StmDate(DT).Date, "br", Trim(Brcod))
    End Function
#End Region
#Region "Branch customer orders"
    ''' <summary>The customer orders pending on branch Brcod ("" every branch), with the names of the branch that raised each (FROMBRANCH) and of the branch it is raised on (TOBRANCH).</summary>
    Public Function fvGetBRCusOrdPending(ByVal sCons As String, ByVal Brcod As String) As DataSet
        Return GetDataSet(sCons, "select o.oh_brcod as ""OH_BRCOD"", f.br_nm as ""FROMBRANCH"", o.oh_orderno as ""OH_ORDERNO"", o.oh_ordt as ""OH_ORDT"", " &
            "t.br_nm as ""TOBRANCH"", o.oh_id as ""OH_ID"", o.oh_orno as ""OH_ORNO"" from cusordhead o left join brmas f on f.br_cod = o.oh_brcod " &
            "left join brmas t on t.br_cod = o.oh_tobrcod where o.oh_flg <> 'A' and (@br = '' or o.oh_tobrcod = @br) order by o.oh_ordt, o.oh_id", "br", Trim(Brcod))
    End Function

    ''' <summary>
    ''' The customer order Vn (oh_orno) raised by branch Brcod: one row per line, each with the head
    ''' (RH_ columns, as ClassReordFn reads them; rh_sucod is Party), the order's id, the line (CO_;
    ''' co_iqty the quantity to issue) and the product's name, pack and prices.
    ''' </summary>
    Private Function CusOrder(ByVal sCons As String, ByVal Vn As Double, ByVal Brcod As String, ByVal Party As String) As DataSet
        Return GetDataSet(sCons, "select o.oh_orno as rh_vn, o.oh_brcod as rh_bc, o.oh_ordt as rh_dt, " & Party & " as rh_sucod, o.oh_orderno as rh_no, " &
            "'' as rh_ref, '' as rh_cperson, '' as rh_notes, o.oh_id, d.co_id, d.co_pmcod, p.pm_nm, d.co_un, d.co_qty, d.co_fqty, " &
            "coalesce(d.co_iqty, d.co_qty) as co_iqty, p.pm_srt, p.pm_mrp, p.pm_tps, p.pm_un, p.pm_inv, p.pm_nrt from cusordhead o " &
            "join cusorddet d on d.co_ohid = o.oh_id left join promas p on p.pm_cod = d.co_pmcod where o.oh_orno = @vn and o.oh_brcod = @br " &
            "order by d.co_sno, d.co_id", "vn", CInt(Vn), "br", Trim(Brcod))
    End Function

    ''' <summary>The customer order DVn of branch BRCOD as Branch Request opens it: rh_sucod the branch it is raised on.</summary>
    Public Function fvGetreord(ByVal sCons As String, ByVal BRCOD As String, ByVal DVn As String, ByVal Wusr As String, ByVal Wpwd As String) As DataSet
        Return CusOrder(sCons, Val(DVn), BRCOD, "o.oh_tobrcod")
    End Function

    ''' <summary>The customer order Orderno of branch sBrcod as Billing takes it into a bill: rh_sucod the party billed, who raised it.</summary>
    Public Function fvGetCUSORDERHeadforbilling(ByVal sCons As String, ByVal Orderno As Double, ByVal sBrcod As String, ByVal Wusr As String, ByVal Wpwd As String) As DataSet
        Return CusOrder(sCons, Orderno, sBrcod, "o.oh_brcod")
    End Function

    ''' <summary>
    ''' Approves the pending customer order of Ts (a ClassReord: Trhbc the branch that raised it,
    ''' Trhvn its voucher): each line of Orddet (CO_IDD) gets the quantity approved (CO_AQTY) to
    ''' issue, and the order is marked approved. Returns "1", or "" when no such order is pending.
    ''' </summary>
    Public Function fbAPPROVECUSORDER(ByVal Ts As String, ByVal sCons As String, ByVal Orddet As String, ByVal Usr As String, ByVal wusr As String, ByVal wpwd As String) As String
        Dim X As New XmlData(Ts)
        Using Cn As NpgsqlConnection = Connect(sCons)
            Using Tx As NpgsqlTransaction = Cn.BeginTransaction()
                Dim Id As Object = Scalar(Cn, "select oh_id from cusordhead where oh_brcod = @br and oh_orno = @vn and oh_flg <> 'A'", "br", Trim(X.Text("Trhbc")), "vn", X.Int("Trhvn"))
                If Id Is Nothing Then Return ""
                For Each R As XmlData In TableRows(Orddet)
                    Run(Cn, "update cusorddet set co_iqty = @q where co_id = @id and co_ohid = @oh", "q", R.Num("CO_AQTY"), "id", R.Int("CO_IDD"), "oh", Id)
                Next
                Run(Cn, "update cusordhead set oh_flg = 'A' where oh_id = @oh", "oh", Id)
                Tx.Commit()
            End Using
        End Using
        Return "1"
    End Function

    ''' <summary>Deletes branch CODE's pending customer order ORDERNO with its lines; False when there is none.</summary>
    Public Function fBDeleteCUSORDER(ByVal sCons As String, ByVal ORDERNO As String, ByVal CODE As String, ByVal WSNAME As String, ByVal WSPWD As String) As Boolean
        Using Cn As NpgsqlConnection = Connect(sCons)
            Using Tx As NpgsqlTransaction = Cn.BeginTransaction()
                Run(Cn, "delete from cusorddet where co_ohid in (select oh_id from cusordhead where oh_orderno = @no and oh_brcod = @br and oh_flg <> 'A')", "no", Trim(ORDERNO), "br", Trim(CODE))
                If Run(Cn, "delete from cusordhead where oh_orderno = @no and oh_brcod = @br and oh_flg <> 'A'", "no", Trim(ORDERNO), "br", Trim(CODE)) = 0 Then Return False
                Tx.Commit()
            End Using
        End Using
        Return True
    End Function
#End Region
#Region "GRN cancel"
    ''' <summary>The branch's posted GRN DVn (not cancelled): its head with the supplier's name (su_nm).</summary>
    Public Function fvGetGRNHEAD(ByVal sc As String, ByVal DVn As String, ByVal Brcod As String) As DataSet
        Return GetDataSet(sc, "select h.rh_id, h.rh_grn, h.rh_brcod, h.rh_dt, h.rh_bdt, h.rh_rn, h.rh_sup, h.rh_amt, a.ac_nm as su_nm from rcthead h " &
            "left join acmas a on a.ac_cod = h.rh_sup where h.rh_grn = @grn and h.rh_brcod = @br and h.rh_flg <> 'C'", "grn", Trim(DVn), "br", Trim(Brcod))
    End Function

    ''' <summary>
    ''' Cancels the branch's GRN Grn (id Id): its stock batches give back what it brought in, its
    ''' purchase voucher is removed from the ledger and it is marked cancelled (rh_flg 'C') with the day
    ''' and entry order of the cancel (rh_cdt, rh_centry), where the stock reports put it.
    ''' Returns the message shown.
    ''' </summary>
    Public Function fiCancelGrn(ByVal sc As String, ByVal Grn As String, ByVal BrCode As String, ByVal Dt As String, ByVal Id As Double) As String
        Using Cn As NpgsqlConnection = Connect(sc)
            Using Tx As NpgsqlTransaction = Cn.BeginTransaction()
                Dim Lvn As Object = Scalar(Cn, "select coalesce(rh_levn, 0) from rcthead where rh_id = @id and rh_grn = @grn and rh_brcod = @br and rh_flg <> 'C'",
                    "id", CInt(Id), "grn", Trim(Grn), "br", Trim(BrCode))
                If Lvn Is Nothing Then Return "Grn No. " & Trim(Grn) & " not found"
                Run(Cn, "update stomas set st_qty = coalesce(st_qty, 0) - (d.rd_qty + d.rd_frq) * coalesce(nullif(d.rd_bun, 0), 1) from rctdet d " &
                    "where d.rd_rhid = @id and stomas.st_id = d.rd_stid", "id", CInt(Id))
                Run(Cn, "delete from ledger where le_vtyp = '04' and le_vn = @vn", "vn", CDbl(Lvn))
                Run(Cn, "update rcthead set rh_flg = 'C', rh_cdt = current_date, rh_centry = nextval('stock_entry') where rh_id = @id", "id", CInt(Id))
                Tx.Commit()
            End Using
        End Using
        Return "Grn No. " & Trim(Grn) & " Cancelled"
    End Function
#End Region
#Region "Physical stock entry (PDT conversion)"
    ''' <summary>The branch's next stock entry number.</summary>
    Public Function fDGetStockEntryVou(ByVal sc As String, ByVal Brcod As String, ByVal Wsname As String, ByVal WsPwd As String) As Double
        Using Cn As NpgsqlConnection = Connect(sc)
            Return CDbl(Scalar(Cn, "select coalesce(max(sh_vn), 0) + 1 from stkentry where sh_brcod = @br", "br", Trim(Brcod)))
        End Using
    End Function

    ''' <summary>
    ''' Saves a stock entry (Ts: ClassStockEntry; Tdet: the products counted, SD_PC and SD_QTY;
    ''' Unxml: the codes that matched no product, SU_CODE and SU_QTY) under its number, replacing what
    ''' it held; a posted entry is kept as it is. Returns the number, 0 when nothing was written.
    ''' </summary>
    Public Function fbAddStockEntry(ByVal Ts As String, ByVal sc As String, ByVal Usr As String, ByVal Tdet As String, ByVal Unxml As String) As Double
        Dim X As New XmlData(Ts)
        Dim Vn As Integer = X.Int("Trhvn")
        Dim Br As String = X.Text("Trhbc")
        Using Cn As NpgsqlConnection = Connect(sc)
            Using Tx As NpgsqlTransaction = Cn.BeginTransaction()
                If Vn <= 0 Then Vn = CInt(Scalar(Cn, "select coalesce(max(sh_vn), 0) + 1 from stkentry where sh_brcod = @br", "br", Br))
                Dim Flg As Object = Scalar(Cn, "select sh_uflg from stkentry where sh_vn = @vn and sh_brcod = @br", "vn", Vn, "br", Br)
                If Flg IsNot Nothing AndAlso CStr(Flg) = "Y" Then Return 0
                Run(Cn, "delete from stkentrydet where sd_vn = @vn and sd_brcod = @br", "vn", Vn, "br", Br)
                Run(Cn, "delete from stkentryun where su_vn = @vn and su_brcod = @br", "vn", Vn, "br", Br)
                Run(Cn, "delete from stkentry where sh_vn = @vn and sh_brcod = @br", "vn", Vn, "br", Br)
                Run(Cn, "insert into stkentry (sh_vn, sh_brcod, sh_dt, sh_uflg, sh_usr) values (@vn, @br, @dt, '', @usr)",
                    "vn", Vn, "br", Br, "dt", PurDate(X.Text("Trhbilldt")), "usr", Usr)
                Dim Sno As Integer = 0
                For Each R As XmlData In TableRows(Tdet)
                    If R.Text("SD_PC") = "" Then Continue For
                    Sno += 1
                    Run(Cn, "insert into stkentrydet (sd_vn, sd_brcod, sd_sno, sd_pc, sd_pmid, sd_qty) select @vn, @br, @sno, pm_cod, pm_id, @qty from promas where pm_cod = @pc",
                        "vn", Vn, "br", Br, "sno", Sno, "qty", R.Num("SD_QTY"), "pc", R.Text("SD_PC"))
                Next
                For Each R As XmlData In TableRows(Unxml)
                    If R.Text("SU_CODE") = "" Then Continue For
                    Run(Cn, "insert into stkentryun (su_vn, su_brcod, su_code, su_qty) values (@vn, @br, @code, @qty)", "vn", Vn, "br", Br, "code", R.Text("SU_CODE"), "qty", R.Num("SU_QTY"))
                Next
                Tx.Commit()
            End Using
        End Using
        Return Vn
    End Function

    ''' <summary>The branch's stock entry DVn: its head (sh_), in RsDet the products counted and in Udet the codes that matched none.</summary>
    Public Function fvGetStockentry(ByVal sc As String, ByVal DVn As Double, ByVal BRCOD As String, ByRef RsDet As DataSet, ByRef Udet As DataSet, ByVal Wsname As String, ByVal WsPwd As String) As DataSet
        Using Cn As NpgsqlConnection = Connect(sc)
            Dim P() As Object = {"vn", CInt(DVn), "br", Trim(BRCOD)}
            RsDet = Fill(Cn, "select d.sd_sno::text as ""SD_SNO"", d.sd_pc as ""SD_PC"", p.pm_nm as ""PM_NM"", d.sd_qty::text as ""SD_QTY"" from stkentrydet d " &
                "left join promas p on p.pm_cod = d.sd_pc where d.sd_vn = @vn and d.sd_brcod = @br order by d.sd_sno", "", P)
            Udet = Fill(Cn, "select su_code as ""SU_CODE"", su_qty::text as ""SU_QTY"" from stkentryun where su_vn = @vn and su_brcod = @br order by su_id", "", P)
            Return Fill(Cn, "select sh_vn, sh_brcod, sh_dt, sh_uflg from stkentry where sh_vn = @vn and sh_brcod = @br", "", P)
        End Using
    End Function

    ''' <summary>The branch's book stock of each product of stock entry Vn (loose units) and the cost it is valued at (its latest batch's net rate, else PM_PRT).</summary>
    Private Const StockBook As String = "select d.sd_id, d.sd_pc, d.sd_qty, coalesce((select sum(s.st_qty) from stomas s where s.st_cod = d.sd_pc and s.st_brcod = d.sd_brcod), 0) as b, " &
        "coalesce((select s.st_nrt from stomas s where s.st_cod = d.sd_pc and s.st_brcod = d.sd_brcod order by s.st_id desc limit 1), p.pm_prt, 0) as r " &
        "from stkentrydet d left join promas p on p.pm_cod = d.sd_pc where d.sd_vn = @vn and d.sd_brcod = @br"

    ''' <summary>The stock entry Vn's count against the book stock before it is posted, in Difflist's columns.</summary>
    Public Function GetDiffListPre(ByVal C As String, ByVal Vn As Double, ByVal Brcod As String) As DataSet
        Return GetDataSet(C, "select x.sd_pc as ""Code"", p.pm_nm as ""Product"", x.b as ""BookStockQty"", x.b * x.r as ""BookStockValue"", x.sd_qty as ""PhyStockQty"", " &
            "x.sd_qty * x.r as ""PhyStockValue"", greatest(x.b - x.sd_qty, 0) as ""ShortQty"", greatest(x.b - x.sd_qty, 0) * x.r as ""ShortValue"", " &
            "greatest(x.sd_qty - x.b, 0) as ""ExcessQty"", greatest(x.sd_qty - x.b, 0) * x.r as ""ExcessValue"" from (" & StockBook & ") x " &
            "left join promas p on p.pm_cod = x.sd_pc order by p.pm_nm", "vn", CInt(Vn), "br", Trim(Brcod))
    End Function

    ''' <summary>
    ''' Posts the saved stock entry (Ts: ClassStockEntry, Trhvn and Trhbc): each product's stock in the
    ''' branch is set to its count, the difference going to its latest batch (a new batch when it has
    ''' none); the book stock and cost found are kept on the line for the difference list. Returns
    ''' the message shown.
    ''' </summary>
    Public Function fsUpdateStockentry(ByVal Ts As String, ByVal sc As String, ByVal Usr As String, ByVal Decpos As Integer, ByVal Dt As String) As String
        Dim X As New XmlData(Ts)
        Dim Vn As Integer = X.Int("Trhvn")
        Dim Br As String = X.Text("Trhbc")
        Using Cn As NpgsqlConnection = Connect(sc)
            Using Tx As NpgsqlTransaction = Cn.BeginTransaction()
                Dim Flg As Object = Scalar(Cn, "select sh_uflg from stkentry where sh_vn = @vn and sh_brcod = @br", "vn", Vn, "br", Br)
                If Flg Is Nothing Then Return "Stock entry " & Vn & " not saved"
                If CStr(Flg) = "Y" Then Return "Stock entry " & Vn & " already updated"
                For Each L As DataRow In Fill(Cn, StockBook, "", New Object() {"vn", Vn, "br", Br}).Tables(0).Rows
                    Dim Diff As Double = CDbl(L("sd_qty")) - CDbl(L("b"))
                    Run(Cn, "update stkentrydet set sd_bqty = @b, sd_rate = @r where sd_id = @id", "b", CDbl(L("b")), "r", CDbl(L("r")), "id", L("sd_id"))
                    If Diff = 0 Then Continue For
                    If Run(Cn, "update stomas set st_qty = coalesce(st_qty, 0) + @q where st_id = (select st_id from stomas where st_cod = @pc and st_brcod = @br order by st_id desc limit 1)",
                            "q", Diff, "pc", L("sd_pc"), "br", Br) = 0 Then
                        Run(Cn, "insert into stomas (st_cod, st_pmid, st_brcod, st_brid, st_qty, st_un, st_prt, st_nrt, st_srt, st_mrp, st_dt, st_vn, st_tc) " &
                            "select pm_cod, pm_id, @br, (select br_id from brmas where br_cod = @br), @q, pm_un, pm_prt, pm_prt, pm_srt, pm_mrp, @dt, @vn, 'SE' from promas where pm_cod = @pc",
                            "br", Br, "q", Diff, "dt", StmDate(Dt), "vn", CStr(Vn), "pc", L("sd_pc"))
                    End If
                Next
                Run(Cn, "update stkentry set sh_uflg = 'Y', sh_usr = @usr where sh_vn = @vn and sh_brcod = @br", "usr", Usr, "vn", Vn, "br", Br)
                Tx.Commit()
            End Using
        End Using
        Return "Stock Updated"
    End Function
#End Region
#Region "Pack change"
    ''' <summary>
    ''' Gives product pmcod the pack newpack (PM_UN). With chkstock its stock in branch Brcod (ST_QTY,
    ''' loose units) keeps the number of packs it held; with chkrate its rates a pack (the product's
    ''' and its batches' in the branch) keep their rate a unit. Returns the new pack, 0 when the
    ''' product is not found.
    ''' </summary>
    Public Function fDUpdpackchange(ByVal Brcod As String, ByVal s As String, ByVal sUser As String, ByVal pmcod As String, ByVal newpack As Double, ByVal chkstock As Integer, ByVal chkrate As Integer) As Double
        If newpack <= 0 Then Return 0
        Using Cn As NpgsqlConnection = Connect(s)
            Using Tx As NpgsqlTransaction = Cn.BeginTransaction()
                Dim Old As Object = Scalar(Cn, "select coalesce(nullif(pm_un, 0), 1) from promas where pm_cod = @pc", "pc", Trim(pmcod))
                If Old Is Nothing Then Return 0
                Dim Ratio As Double = newpack / CDbl(Old)
                Run(Cn, "update promas set pm_un = @un where pm_cod = @pc", "un", newpack, "pc", Trim(pmcod))
                If chkstock <> 0 Then Run(Cn, "update stomas set st_qty = coalesce(st_qty, 0) * @k where st_cod = @pc and st_brcod = @br", "k", Ratio, "pc", Trim(pmcod), "br", Trim(Brcod))
                If chkrate <> 0 Then
                    Run(Cn, "update promas set pm_prt = pm_prt * @k, pm_nrt = pm_nrt * @k, pm_srt = pm_srt * @k, pm_mrp = pm_mrp * @k where pm_cod = @pc", "k", Ratio, "pc", Trim(pmcod))
                    Run(Cn, "update stomas set st_prt = st_prt * @k, st_srt = st_srt * @k, st_mrp = st_mrp * @k where st_cod = @pc and st_brcod = @br", "k", Ratio, "pc", Trim(pmcod), "br", Trim(Brcod))
                End If
                Run(Cn, "update stomas set st_un = @un where st_cod = @pc and st_brcod = @br", "un", newpack, "pc", Trim(pmcod), "br", Trim(Brcod))
                Tx.Commit()
            End Using
        End Using
        Return newpack
    End Function
#End Region
#Region "Minus adjustment"
    ''' <summary>The branch's stock batches below zero: Code, Product, Stid, Qty (the batch's) and Stock (the product's in the branch).</summary>
    Public Function fvGetMINUS(ByVal sCons As String, ByVal BRCOD As String) As DataSet
        Return GetDataSet(sCons, "select s.st_cod as ""Code"", p.pm_nm as ""Product"", s.st_id as ""Stid"", s.st_qty as ""Qty"", " &
            "(select sum(t.st_qty) from stomas t where t.st_cod = s.st_cod and t.st_brcod = s.st_brcod) as ""Stock"" from stomas s " &
            "left join promas p on p.pm_cod = s.st_cod where s.st_brcod = @br and s.st_qty < 0 order by p.pm_nm, s.st_id", "br", Trim(BRCOD))
    End Function

    ''' <summary>
    ''' Takes each batch of XS (rows with Stid) that is below zero back towards zero out of the
    ''' product's other batches in branch Brcod that have stock, the oldest first; the product's stock
    ''' in the branch stays as it was. Returns the message shown, counting the batches that took stock.
    ''' </summary>
    Public Function Updminus(ByVal Brcod As String, ByVal ss As String, ByVal sUser As String, ByVal XS As String, ByVal DT As Date) As String
        Dim N As Integer = 0
        Using Cn As NpgsqlConnection = Connect(ss)
            Using Tx As NpgsqlTransaction = Cn.BeginTransaction()
                For Each R As XmlData In TableRows(XS)
                    Dim Neg As DataTable = Fill(Cn, "select st_id, st_cod, st_qty from stomas where st_id = @id and st_brcod = @br and st_qty < 0", "",
                        New Object() {"id", R.Int("Stid"), "br", Trim(Brcod)}).Tables(0)
                    If Neg.Rows.Count = 0 Then Continue For
                    Dim Need As Double = -CDbl(Neg.Rows(0)("st_qty"))
                    For Each P As DataRow In Fill(Cn, "select st_id, st_qty from stomas where st_cod = @pc and st_brcod = @br and st_qty > 0 order by st_id", "",
                            New Object() {"pc", Neg.Rows(0)("st_cod"), "br", Trim(Brcod)}).Tables(0).Rows
                        If Need <= 0 Then Exit For
                        Dim Take As Double = Math.Min(Need, CDbl(P("st_qty")))
                        Run(Cn, "update stomas set st_qty = st_qty - @q where st_id = @id", "q", Take, "id", P("st_id"))
                        Run(Cn, "update stomas set st_qty = st_qty + @q where st_id = @id", "q", Take, "id", Neg.Rows(0)("st_id"))
                        Need -= Take
                    Next
                    If Need < -CDbl(Neg.Rows(0)("st_qty")) Then N += 1
                Next
                Tx.Commit()
            End Using
        End Using
        Return N & " Batches Adjusted"
    End Function
#End Region
#Region "Invoice verification"
    ''' <summary>
    ''' The branch's GRNs (not cancelled) dated Dtf to Dtt (yyyy/MM/dd): Opt 0 those whose bill is not
    ''' verified, 1 those verified, else all; with the supplier's bill and amount.
    ''' </summary>
    Public Function fvGetTracking(ByVal Scon As String, ByVal Dtf As String, ByVal Dtt As String, ByVal Opt As Integer, ByVal BRCOD As String, ByVal wusr As String, ByVal Wpwd As String) As DataSet
        Return GetDataSet(StockCon(Scon), "select h.rh_grn as ""GrnNo"", h.rh_dt as ""Date"", a.ac_nm as ""Supplier"", h.rh_rn as ""BillNo"", h.rh_bdt as ""BillDate"", " &
            "h.rh_amt as ""Amount"", case when h.rh_verify = 1 then 'Y' else '' end as ""Verified"", h.rh_id as ""Id"" from rcthead h left join acmas a on a.ac_cod = h.rh_sup " &
            "where h.rh_brcod = @br and h.rh_flg <> 'C' and h.rh_dt::date between @f and @t and (@opt not in (0, 1) or coalesce(h.rh_verify, 0) = @opt) order by h.rh_dt, h.rh_id",
            "br", Trim(BRCOD), "f", StmDate(Dtf).Date, "t", StmDate(Dtt).Date, "opt", Opt)
    End Function

    ''' <summary>Marks the GRNs of XS (rows with their Id) verified by Usr; returns the message shown.</summary>
    Public Function fsUpdateVERIFY(ByVal sCons As String, ByVal XS As String, ByVal Usr As String, ByVal wusr As String, ByVal wpwd As String) As String
        Dim N As Integer = 0
        Using Cn As NpgsqlConnection = Connect(sCons)
            Using Tx As NpgsqlTransaction = Cn.BeginTransaction()
                For Each R As XmlData In TableRows(XS)
                    N += Run(Cn, "update rcthead set rh_verify = 1, rh_vusr = @usr, rh_vdt = now() where rh_id = @id and rh_flg <> 'C'", "usr", Usr, "id", R.Int("Id"))
                Next
                Tx.Commit()
            End Using
        End Using
        Return N & " Bills Verified"
    End Function
#End Region
#Region "Branch and firm stock"
    ''' <summary>One product's stock in each branch of the catalog's year (sC: the inventory catalog): BranchCode, Branch, Product, UOM and Stock in packs.</summary>
    Public Function fvGetVIEWBRSTOCK(ByVal sC As String, ByVal Code As String, ByVal Usr As String, ByVal Pwd As String) As DataSet
        Return GetDataSet(StockCon(sC), "select s.st_brcod as ""BranchCode"", min(b.br_nm) as ""Branch"", min(p.pm_nm) as ""Product"", min(p.pm_uom) as ""UOM"", " &
            "sum(coalesce(s.st_qty, 0)) / min(coalesce(nullif(p.pm_un, 0), 1)) as ""Stock"" from stomas s join promas p on p.pm_cod = s.st_cod " &
            "left join brmas b on b.br_cod = s.st_brcod where s.st_cod = @code group by s.st_brcod order by s.st_brcod", "code", Trim(Code))
    End Function
#End Region
#Region "Indent and purchase order suggestions"
    ''' <summary>
    ''' The suggestion rows of an indent or purchase order: the products of the company (Opt 0,
    ''' PM_CC), supplier (1, PM_SUP), sub group (2, PM_SG) or group (3, PM_IG) Code, or every product
    ''' (All 1), each with, in packs, its sales (cancelled bills left out) of Dtf to Dtt (SQ) and of the current (CMS) and past
    ''' months (LMS1, 2, 3, 6, 12), its stock (stk), the quantity that covers Into days of those sales
    ''' over the stock (QTY), its stock level (qty2), the stock of branch Sup (VST_QTY), its last
    ''' purchase (LPQTY, LPFRQ, LPRT, lpbillno, lpbdt) and the names of its company, sub group, group
    ''' and supplier. Sales and stock are branch Brcod's, or every branch's when AllBr is set.
    ''' </summary>
    Private Function Suggestions(ByVal sCons As String, ByVal Dtf As String, ByVal Brcod As String, ByVal Dtt As String, ByVal Range As Integer, ByVal Into As Double,
            ByVal Sup As String, ByVal All As Integer, ByVal Dtf1 As String, ByVal Dtt1 As String, ByVal Dtf2 As String, ByVal Dtt2 As String, ByVal CDTF As String, ByVal CDTT As String,
            ByVal Dtf3 As String, ByVal Dtt3 As String, ByVal Dtf6 As String, ByVal Dtt6 As String, ByVal Dtf12 As String, ByVal Dtt12 As String, ByVal Opt As Integer, ByVal Code As String,
            ByVal AllBr As Boolean) As DataSet
        Dim Sold As Func(Of String, String) = Function(P) "coalesce((select sum(d.sd_qty) from saldet d where d.sd_pc = p.pm_cod and (@allbr or d.sd_brcod = @br) " &
            "and d.sd_dt::date between @" & P & "f and @" & P & "t and not exists (select 1 from salhead h where h.sh_id = d.sd_shid and h.sh_flg = 'C')), 0) / coalesce(nullif(p.pm_un, 0), 1)"
        Dim Sql As String = "select x.*, greatest(ceil(x.""SQ"" / @range * @into) - x.stk, 0) as ""QTY"" from (select p.pm_cod as tpm_cod, p.pm_nm as tpm_nm, " &
            "coalesce(nullif(p.pm_un, 0), 1) as tpm_un, " & Sold("s") & " as ""SQ"", " &
            "coalesce((select sum(s.st_qty) from stomas s where s.st_cod = p.pm_cod and (@allbr or s.st_brcod = @br)), 0) / coalesce(nullif(p.pm_un, 0), 1) as stk, 0 as ""TRA"", " &
            "coalesce(p.pm_prt, 0) as rt, " & Sold("c") & " as ""CMS"", " & Sold("l1") & " as ""LMS1"", " & Sold("l2") & " as ""LMS2"", " & Sold("l3") & " as ""LMS3"", " &
            Sold("l6") & " as ""LMS6"", " & Sold("l12") & " as ""LMS12"", coalesce(p.pm_stl, 0) as qty2, " &
            "coalesce((select sum(s.st_qty) from stomas s where s.st_cod = p.pm_cod and s.st_brcod = @sup), 0) / coalesce(nullif(p.pm_un, 0), 1) as ""VST_QTY"", " &
            "c.cm_nm as ""CM_NM"", g.sg_nm as ""CT_NM"", e.ge_nm as ""GE_NM"", a.ac_nm as ""SU_NM"", 0 as ""PM_SPL"", 0 as ""SPL"", " &
            "l.rd_qty as ""LPQTY"", l.rd_frq as ""LPFRQ"", l.rd_prt as ""LPRT"", l.rh_rn as lpbillno, l.rh_bdt as lpbdt " &
            "from promas p left join commas c on c.cm_cod = p.pm_cc left join sgroup g on g.sg_cod = p.pm_sg left join genmas e on e.ge_cod = p.pm_ig " &
            "left join acmas a on a.ac_cod = p.pm_sup left join lateral (select d.rd_qty, d.rd_frq, d.rd_prt, h.rh_rn, h.rh_bdt from rctdet d join rcthead h on h.rh_id = d.rd_rhid " &
            "where d.rd_pc = p.pm_cod and h.rh_flg <> 'C' order by h.rh_dt desc, h.rh_id desc limit 1) l on true " &
            "where coalesce(p.pm_inactive, 0) = 0 and (@all = 1 or (case @opt when 1 then p.pm_sup when 2 then p.pm_sg when 3 then p.pm_ig else p.pm_cc end) = @code)) x order by x.tpm_nm"
        Return GetDataSet(sCons, Sql, "br", Trim(Brcod), "allbr", AllBr, "sup", Trim(Sup), "all", All, "opt", Opt, "code", Trim(Code), "range", CDbl(Math.Max(Range, 1)), "into", Into,
            "sf", StmDate(Dtf).Date, "st", StmDate(Dtt).Date, "cf", StmDate(CDTF).Date, "ct", StmDate(CDTT).Date, "l1f", StmDate(Dtf1).Date, "l1t", StmDate(Dtt1).Date,
            "l2f", StmDate(Dtf2).Date, "l2t", StmDate(Dtt2).Date, "l3f", StmDate(Dtf3).Date, "l3t", StmDate(Dtt3).Date, "l6f", StmDate(Dtf6).Date, "l6t", StmDate(Dtt6).Date,
            "l12f", StmDate(Dtf12).Date, "l12t", StmDate(Dtt12).Date)
    End Function

    ''' <summary>The indent suggestions of branch Brcod (stock of the branch Sup it is raised on in VST_QTY).</summary>
    Public Function fvcreateINDENT(ByVal sc As String, ByVal Dtf As String, ByVal Brcod As String, ByVal Dtt As String, ByVal range As Integer, ByVal into As Double, ByVal Lev As Integer, ByVal Sup As String, ByVal All As Integer, ByVal DTF1 As String, ByVal DTT1 As String, ByVal DTF2 As String, ByVal DTT2 As String, ByVal CDTF As String, ByVal CDTT As String, ByVal DTF3 As String, ByVal DTT3 As String, ByVal DTF6 As String, ByVal DTT6 As String, ByVal DTF12 As String, ByVal DTT12 As String, ByVal Opt As Integer, ByVal Code As String) As DataSet
        Return Suggestions(sc, Dtf, Brcod, Dtt, range, into, Sup, All, DTF1, DTT1, DTF2, DTT2, CDTF, CDTT, DTF3, DTT3, DTF6, DTT6, DTF12, DTT12, Opt, Code, False)
    End Function

    ''' <summary>The purchase order suggestions: sales and stock of every branch (Sopt 0) or of branch Brcod.</summary>
    Public Function fvcreateLPO(ByVal sc As String, ByVal Dtf As String, ByVal Brcod As String, ByVal Dtt As String, ByVal range As Integer, ByVal into As Double, ByVal Lev As Integer, ByVal Sup As String, ByVal All As Integer, ByVal DTF1 As String, ByVal DTT1 As String, ByVal DTF2 As String, ByVal DTT2 As String, ByVal CDTF As String, ByVal CDTT As String, ByVal DTF3 As String, ByVal DTT3 As String, ByVal DTF6 As String, ByVal DTT6 As String, ByVal DTF12 As String, ByVal DTT12 As String, ByVal Opt As Integer, ByVal Code As String, ByVal Sopt As Integer) As DataSet
        Return Suggestions(sc, Dtf, Brcod, Dtt, range, into, Sup, All, DTF1, DTT1, DTF2, DTT2, CDTF, CDTT, DTF3, DTT3, DTF6, DTT6, DTF12, DTT12, Opt, Code, Sopt = 0)
    End Function
#End Region
#Region "GRN entry print"
    ''' <summary>The GRN entry DVn of branch brcod for its print: its lines with the head, then its account grid's rows and its add/less rows.</summary>
    Public Function RPT_TRct(ByVal sCons As String, ByVal DVn As Double, ByVal brcod As String, ByVal Wsname As String, ByVal Wpwd As String) As DataSet
        Using Cn As NpgsqlConnection = Connect(sCons)
            Dim P() As Object = {"vn", CInt(DVn), "br", Trim(brcod)}
            Dim Ds As DataSet = Fill(Cn, "select h.trh_vn, h.trh_brcod, h.trh_rn, h.trh_bdt, h.trh_sup, a.ac_nm as su_nm, h.trh_tot, h.trh_disamt, h.trh_taxamt, h.trh_add, h.trh_less, " &
                "d.trd_sno, d.trd_pc, p.pm_nm, d.trd_batch, d.trd_exp, d.trd_qty, d.trd_frq, d.trd_prt, d.trd_mrp, d.trd_srt, d.trd_tot, d.trd_disamt, d.trd_taxamt, d.trd_net " &
                "from trcthead h join trctdet d on d.trd_vn = h.trh_vn left join promas p on p.pm_cod = d.trd_pc left join acmas a on a.ac_cod = h.trh_sup " &
                "where h.trh_vn = @vn and h.trh_brcod = @br order by d.trd_sno", "", P)
            For Each Typ As Integer In {0, 1}
                Dim T As DataTable = Fill(Cn, "select r.ra_accod, a.ac_nm, r.ra_amt, r.ra_rem from trctadj r join trcthead h on h.trh_vn = r.ra_vn left join acmas a on a.ac_cod = r.ra_accod " &
                    "where r.ra_vn = @vn and h.trh_brcod = @br and r.ra_typ = @typ order by r.ra_id", "", New Object() {"vn", CInt(DVn), "br", Trim(brcod), "typ", Typ}).Tables(0)
                T.TableName = "Table" & Ds.Tables.Count
                Ds.Tables.Add(T.Copy())
            Next
            Return Ds
        End Using
    End Function
#End Region
#Region "Purchase return entry print and GRN lines"
    ''' <summary>The purchase return being entered DVn of branch brcod for its print: its lines with the head and supplier.</summary>
    Public Function RPT_TPRETDET(ByVal sCons As String, ByVal DVn As Double, ByVal brcod As String, ByVal Wsname As String, ByVal Wpwd As String) As DataSet
        Return GetDataSet(sCons, "select h.trh_vn, h.trh_brcod, h.trh_rn, h.trh_bdt, h.trh_sup, a.ac_nm as su_nm, h.trh_tot, h.trh_disamt, h.trh_taxamt, h.trh_rem, " &
            "d.trd_sno, d.trd_pc, p.pm_nm, d.trd_qty, d.trd_unp, d.trd_prt, d.trd_mrp, d.trd_tot, d.trd_disamt, d.trd_taxamt, d.trd_net from tprethead h " &
            "join tpretdet d on d.trd_vn = h.trh_vn left join promas p on p.pm_cod = d.trd_pc left join acmas a on a.ac_cod = h.trh_sup " &
            "where h.trh_vn = @vn and h.trh_brcod = @br order by d.trd_sno", "vn", CInt(DVn), "br", Trim(brcod))
    End Function

    ''' <summary>The lines of the branch's GRN DVn (not cancelled) that a purchase return loads: quantity in loose units (RD_QTY) and each line's batch (RD_STID).</summary>
    Public Function fvGetGRNForPret(ByVal sCons As String, ByVal DVn As String, ByVal Brcod As String, ByVal WsName As String, ByVal WsPwd As String) As DataSet
        Return GetDataSet(sCons, "select d.rd_pc as ""RD_PC"", (d.rd_qty + d.rd_frq) * coalesce(nullif(d.rd_bun, 0), 1) as ""RD_QTY"", d.rd_ptax as ""RD_PTAX"", " &
            "d.rd_tps as ""RD_TPSP"", d.rd_prt as ""RD_PRT"", d.rd_mrp as ""RD_MRP"", d.rd_srt as ""RD_SRT"", d.rd_dis as ""RD_DIS"", 0 as ""RD_DIS2"", " &
            "d.rd_disamt as ""RD_DISAMT"", d.rd_taxamt as ""RD_TAXAMT"", d.rd_stid as ""RD_STID"" from rcthead h join rctdet d on d.rd_rhid = h.rh_id " &
            "where h.rh_grn = @grn and h.rh_brcod = @br and h.rh_flg <> 'C' order by d.rd_sno", "grn", Trim(DVn), "br", Trim(Brcod))
    End Function
#End Region

    ' The bills another branch made out to this branch, by the account code of this branch (@ac): its
    ' sales bills to that account (Type 1, salhead) and its branch transfers to this branch (Type 2,
    ' tfrhead), not cancelled.
    Private Const BranchBills As String = "select 1 as typ, h.sh_id, h.sh_no, h.sh_dt, h.sh_brcod, h.sh_amt from salhead h where h.sh_cucod = @ac and coalesce(h.sh_flg, '') <> 'C' " &
        "union all select 2, h.sh_id, h.sh_no, h.sh_dt, h.sh_brcod, h.sh_amt from tfrhead h join brmas t on t.br_cod = h.sh_cucod " &
        "where t.br_accod = @ac and coalesce(h.sh_flg, '') <> 'C'"

    ''' <summary>
    ''' The bills made out to this branch (BrAcCode, its account code) by another branch that no GRN has
    ''' taken in yet (a GRN entry's trh_importid, trh_importtype or a posted GRN's rh_importid, rh_importtype), for GRN Entry's Import list.
    ''' </summary>
    Public Function fvImportBillHEAD(ByVal sConnStr As String, ByVal BrAcCode As String) As DataSet
        Using Cn As NpgsqlConnection = Connect(sConnStr)
            Return Fill(Cn, "select b.br_nm as ""Branch"", i.sh_id as ""SH_ID"", i.sh_no as ""BillNo"", i.sh_dt as ""Date"", i.sh_amt as ""Amount"", i.sh_brcod as ""Br_Cod"", i.typ as ""Type"" " &
            "from (" & BranchBills & ") i left join brmas b on b.br_cod = i.sh_brcod " &
            "where " & NotImported("i.sh_id", "i.typ") & " order by i.sh_dt, i.sh_id",
            "SH_ID Br_Cod", New Object() {"ac", Trim(BrAcCode)})
        End Using
    End Function

    ' SQL: the bill or transfer Id of type Typ (1 a sales bill, 2 a branch transfer) has been imported by no GRN entry
    ' (trcthead) nor by a posted GRN that is not cancelled (rcthead).
    Private Shared Function NotImported(ByVal Id As String, ByVal Typ As String) As String
        Return "not exists (select 1 from trcthead r where r.trh_importid = " & Id & " and r.trh_importtype = " & Typ & ") " &
            "and not exists (select 1 from rcthead r where r.rh_importid = " & Id & " and r.rh_importtype = " & Typ & " and r.rh_flg <> 'C')"
    End Function

    Private Const BranchBillLine As String = "sd_shid, sd_slno, sd_pmid, sd_pc, sd_qty, sd_frq, sd_bun, sd_un, sd_uom, sd_bn, sd_exp, sd_srt, sd_mrp, sd_amt, sd_disper, sd_disamt, sd_stper, sd_taxamt, sd_cess, sd_cess2"

    ''' <summary>
    ''' The lines of bill Billno of branch Brcod, of type Typ (1 a sales bill, 2 a branch transfer) made out
    ''' to this branch (BrAcCode), with their products and the sending branch's account (BR_ACCOD, the
    ''' GRN's supplier), for GRN Entry's Import.
    ''' </summary>
    Public Function fvImportBill(ByVal sConnStr As String, ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal BrAcCode As String) As DataSet
        Return GetDataSet(sConnStr, "select i.sh_id, i.sh_no, i.sh_dt, b.br_accod, d.sd_pc, d.sd_qty, d.sd_frq, d.sd_bun, d.sd_un, d.sd_uom, d.sd_bn, d.sd_exp, d.sd_srt, d.sd_mrp, " &
            "d.sd_amt, d.sd_disper, d.sd_disamt, d.sd_stper, d.sd_taxamt, d.sd_cess, d.sd_cess2, p.pm_id, p.pm_nm, p.pm_barcode, p.pm_hsn " &
            "from (" & BranchBills & ") i join (select 1 as typ, " & BranchBillLine & " from saldet union all select 2, " & BranchBillLine & " from tfrdet) d on d.sd_shid = i.sh_id and d.typ = i.typ " &
            "left join brmas b on b.br_cod = i.sh_brcod left join promas p on p.pm_id = d.sd_pmid " &
            "where i.sh_no = @no and i.sh_brcod = @br and i.typ = @typ order by d.sd_slno",
            "ac", Trim(BrAcCode), "no", Trim(Billno), "br", Trim(Brcod), "typ", Typ)
    End Function

    ''' <summary>
    ''' The lines of indent Ino (Billing's Indent button): of the branch whose account the bill's
    ''' customer sCucode is, else of the bill's branch sBrcod (id_pmcod, id_qty, id_stock, id_indent).
    ''' </summary>
    Public Function fvGetrecallIndent(ByVal sc As String, ByVal Ino As String, ByVal sCucode As String, ByVal sBrcod As String) As DataSet
        Return GetDataSet(StockCon(sc), "select d.bi_pmcod as id_pmcod, d.bi_qty as id_qty, d.bi_stk as id_stock, d.bi_vno as id_indent from brindentdet d " &
            "where d.bi_vno = @ino and d.bi_brcod = coalesce((select br_cod from brmas where br_accod = @cu limit 1), @br) order by d.bi_sno, d.bi_id",
            "ino", CInt(Val(Ino)), "cu", Trim(sCucode), "br", Trim(sBrcod))
    End Function

    ' The packs of product @pc sent to branch @br on branch transfers (tfrhead, not cancelled) that no
    ' GRN entry or posted GRN there has taken in yet (goods in transit).
    Private Shared ReadOnly InTransit As String = "coalesce((select sum(coalesce(d.sd_qty, 0) + coalesce(d.sd_frq, 0)) from tfrdet d join tfrhead h on h.sh_id = d.sd_shid " &
        "where d.sd_pc = @pc and h.sh_cucod = @br and coalesce(h.sh_flg, '') <> 'C' and " & NotImported("h.sh_id", "2") & "), 0) " &
        "/ coalesce((select nullif(pm_un, 0) from promas where pm_cod = @pc), 1)"

    ''' <summary>Indent's goods in transit of product pmcod to branch BRCOD (git), one row.</summary>
    Public Function fvGetGit(ByVal Scon As String, ByVal pmcod As String, ByVal BRCOD As String, ByVal wusr As String, ByVal Wpwd As String) As DataSet
        Return GetDataSet(StockCon(Scon), "select " & InTransit & " as git", "pc", Trim(pmcod), "br", Trim(BRCOD))
    End Function

    ''' <summary>
    ''' What Indent and Purchase Order show of product pmcod for branch Brcod, in packs: its sales (with
    ''' the branch transfers when sopt is 1) of the current (CMS) and past months (lms1, 2, 3, 6, 12);
    ''' its goods in transit (GIT); its company, sub group, group and supplier names with the stock of
    ''' every branch (VST_QTY); its sales of dtf to dtt and the branch's stock; its last purchase (BK_).
    ''' </summary>
    Public Function fvGetLASTMONTHSALES(ByVal Sc As String, ByVal dtf As String, ByVal dtt As String, ByVal sopt As Integer, ByVal Dtfr As String, ByVal Dtto As String, ByVal Dtfr2 As String, ByVal Dtto2 As String, ByVal Cdtf As String, ByVal Cdtt As String, ByVal DTFR3 As String, ByVal dtto3 As String, ByVal dtfr6 As String, ByVal dtto6 As String, ByVal dtfr12 As String, ByVal dtto12 As String, ByVal pmcod As String, ByVal Brcod As String) As DataSet
        Dim Un As String = "coalesce((select nullif(pm_un, 0) from promas where pm_cod = @pc), 1)"
        Dim Sold As Func(Of String, String) = Function(P) "coalesce((select sum(q) from (select d.sd_qty as q, d.sd_dt, d.sd_brcod, d.sd_shid from saldet d where d.sd_pc = @pc " &
            "and not exists (select 1 from salhead h where h.sh_id = d.sd_shid and h.sh_flg = 'C') union all select d.sd_qty, d.sd_dt, d.sd_brcod, d.sd_shid from tfrdet d " &
            "where @sopt = 1 and d.sd_pc = @pc) s where (@br = '' or s.sd_brcod = @br) and s.sd_dt::date between @" & P & "f and @" & P & "t), 0) / " & Un
        Return GetDataSet(Sc, "select " & Sold("c") & " as ""CMS"", " & Sold("l1") & " as lms1, " & Sold("l2") & " as lms2, " & Sold("l3") & " as lms3, " &
            Sold("l6") & " as lms6, " & Sold("l12") & " as lms12; " &
            "select " & InTransit & " as ""GIT""; " &
            "select c.cm_nm as ""CM_NM"", g.sg_nm as ""CT_NM"", e.ge_nm as ""GE_NM"", a.ac_nm as ""SU_NM"", " &
            "coalesce((select sum(st_qty) from stomas where st_cod = p.pm_cod), 0) / coalesce(nullif(p.pm_un, 0), 1) as ""VST_QTY"" from promas p " &
            "left join commas c on c.cm_cod = p.pm_cc left join sgroup g on g.sg_cod = p.pm_sg left join genmas e on e.ge_cod = p.pm_ig left join acmas a on a.ac_cod = p.pm_sup where p.pm_cod = @pc; " &
            "select " & Sold("s") & " as sales, coalesce((select sum(st_qty) from stomas where st_cod = @pc and (@br = '' or st_brcod = @br)), 0) / " & Un & " as stock; " &
            "select h.rh_rn as ""BK_PBILLNO"", h.rh_bdt as ""BK_PBDT"", d.rd_qty as ""BK_PQTY"", d.rd_frq as ""BK_PFRQ"", d.rd_prt as ""BK_PRT"" from rctdet d join rcthead h on h.rh_id = d.rd_rhid " &
            "where d.rd_pc = @pc and coalesce(h.rh_flg, '') <> 'C' order by h.rh_dt desc, h.rh_id desc limit 1",
            "pc", Trim(pmcod), "br", Trim(Brcod), "sopt", sopt, "sf", StmDate(dtf).Date, "st", StmDate(dtt).Date, "cf", StmDate(Cdtf).Date, "ct", StmDate(Cdtt).Date,
            "l1f", StmDate(Dtfr).Date, "l1t", StmDate(Dtto).Date, "l2f", StmDate(Dtfr2).Date, "l2t", StmDate(Dtto2).Date, "l3f", StmDate(DTFR3).Date, "l3t", StmDate(dtto3).Date,
            "l6f", StmDate(dtfr6).Date, "l6t", StmDate(dtto6).Date, "l12f", StmDate(dtfr12).Date, "l12t", StmDate(dtto12).Date)
    End Function

End Class
End Namespace
