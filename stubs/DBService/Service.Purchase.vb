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
    ''' ClassReordFn reads them), the line (BI_) and the product's name, pack and order level.
    ''' </summary>
    Public Function fvGetTLPO(ByVal sc As String, ByVal DVn As String, ByVal BRCOD As String) As DataSet
        Dim Vn As Integer
        If Not Integer.TryParse(Trim(DVn), Vn) Then Vn = 0
        Return GetDataSet(sc, "select h.bi_vno as rh_vn, h.bi_brcod as rh_bc, h.bi_dt as rh_dt, h.bi_sucod as rh_sucod, h.bi_no as rh_no, " &
            "h.bi_ref as rh_ref, h.bi_cperson as rh_cperson, h.bi_notes as rh_notes, h.bi_flg as rh_flg, h.bi_rem as rh_rem, ac_nm as su_nm, " &
            "pm_nm, pm_un, pm_stl, d.* from lpohead h join lpodet d on d.bi_vno = h.bi_vno left join promas on pm_cod = d.bi_pmcod " &
            "left join acmas on ac_cod = h.bi_sucod where h.bi_vno = @vn and h.bi_brcod = @br order by d.bi_sno",
            "vn", Vn, "br", Trim(BRCOD))
    End Function

    ''' <summary>The branch's pending purchase orders (BI_DT, BI_VNO, SU_NM, BI_REM).</summary>
    Public Function fvGetTLPOPending(ByVal sc As String, ByVal BRCOD As String) As DataSet
        Return GetDataSet(sc, "select bi_dt as ""BI_DT"", bi_vno as ""BI_VNO"", ac_nm as ""SU_NM"", bi_rem as ""BI_REM"" from lpohead " &
            "left join acmas on ac_cod = bi_sucod where bi_brcod = @br and bi_flg <> 'A' order by bi_vno", "br", Trim(BRCOD))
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
End Class
End Namespace
