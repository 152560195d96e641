' Stand-in for the DBService web service: the web methods of the settings screens (Settings,
' ENTRYPERIOD), of the year-end tools (LedgerClosing, BalanceTransfer, Closingentrycreation, AcPost,
' VoucherInit, Backup) and of the loyalty menu.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports System.Xml
Imports Npgsql

Namespace allaNia.DBService
Partial Public Class DBService

    ''' <summary>
    ''' Saves the settings row from Settings' table (DataTable.WriteXml of one Table row whose
    ''' CSY_x column is sysc's SY_x); "1" when saved, else the message the screen shows.
    ''' </summary>
    Public Function fbupdSettingsXML(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As String
        Try
            Dim Doc As New XmlDocument
            Doc.LoadXml(Ts)
            Dim Row As XmlElement = Nothing
            For Each N As XmlNode In Doc.DocumentElement.ChildNodes
                If TypeOf N Is XmlElement Then Row = CType(N, XmlElement) : Exit For
            Next
            If Row Is Nothing Then Return "No settings"
            Dim Sets As New List(Of String)
            Dim Pars As New List(Of Object)
            For Each C As XmlNode In Row.ChildNodes
                If Not TypeOf C Is XmlElement OrElse Not C.LocalName.StartsWith("CSY_", StringComparison.OrdinalIgnoreCase) Then Continue For
                Dim Col As String = "sy_" & C.LocalName.Substring(4).ToLowerInvariant()
                Dim P As String = "p" & Sets.Count.ToString()
                Sets.Add(Col & " = @" & P)
                Pars.Add(P)
                Pars.Add(If(Trim(C.InnerText) = "", Nothing, CObj(Trim(C.InnerText))))
            Next
            Using Cn As NpgsqlConnection = Connect(sCons)
                Dim Known As New HashSet(Of String)
                Using Ds As DataSet = Fill(Cn, "select column_name from information_schema.columns where table_name = 'sysc'", "", New Object() {})
                    For Each R As DataRow In Ds.Tables(0).Rows
                        Known.Add(R(0).ToString())
                    Next
                End Using
                ' Only sysc's own columns go into the SQL.
                For Each S As String In Sets
                    If Not Known.Contains(S.Substring(0, S.IndexOf(" "c))) Then Return "Unknown setting " & S.Substring(0, S.IndexOf(" "c))
                Next
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    If Run(Cn, "update sysc set " & String.Join(", ", Sets), Pars.ToArray()) = 0 Then
                        Run(Cn, "insert into sysc default values")
                        Run(Cn, "update sysc set " & String.Join(", ", Sets), Pars.ToArray())
                    End If
                    Tr.Commit()
                End Using
            End Using
            Return "1"
        Catch ex As Exception
            Console.Error.WriteLine("fbupdSettingsXML: " & ex.Message)
            Return ex.Message
        End Try
    End Function

    ''' <summary>The entry period (AcEntryStartDate, AcEntryEndDate of a serialised Classsetmas) into SY_ACLSD and SY_ACLED.</summary>
    Public Function fbUPD_EntrySet(ByVal Ts As String, ByVal sCons As String, ByVal Wusr As String, ByVal Wpwd As String) As Boolean
        Try
            Dim X As New XmlData(Ts)
            Return Execute(sCons, "update sysc set sy_aclsd = @sd, sy_acled = @ed",
                "sd", XmlDate(X.Text("AcEntryStartDate")), "ed", XmlDate(X.Text("AcEntryEndDate"))) > 0
        Catch ex As Exception
            Console.Error.WriteLine("fbUPD_EntrySet: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>Every branch (the branch lists of BalanceTransfer and Closingentrycreation read BR_NM and BR_COD).</summary>
    Public Function fvGetBranchall(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sCons, "select BR_ID, BR_COD, BR_NM, BR_PL, BR_BUNIT from brmas order by br_nm")
    End Function

    ''' <summary>A date as XmlSerializer writes it (2026-04-01T00:00:00), without its time of day.</summary>
    Private Shared Function XmlDate(ByVal S As String) As Date
        Return XmlConvert.ToDateTime(S, XmlDateTimeSerializationMode.Unspecified).Date
    End Function

    ''' <summary>
    ''' Ledger Closing (the work of the LEDGERCLOSING procedure LedgerClosing sends): the balance
    ''' of each account (AC_TYP 1) and branch up to Dt (yyyy/MM/dd) becomes an opening entry ('Op',
    ''' dated Dt, OP-year), the ledger up to Dt is deleted and those entries take its place, SY_OP
    ''' takes the last opening number, and the transactions up to Dt are deleted from the tables
    ''' that this catalog holds. Returns the opening entries.
    ''' </summary>
    Public Function LEDGERCLOSING(ByVal Scon As String, ByVal Dt As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Dim Cut As Date = Date.ParseExact(Trim(Dt), "yyyy/MM/dd", CultureInfo.InvariantCulture)
        Using Cn As NpgsqlConnection = Connect(Scon)
            Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                Dim Bal As DataSet = Fill(Cn, "select max(ac_cod) as ac_cod, max(ac_id) as ac_id, le_bc, max(le_brid) as le_brid, " &
                    "sum(le_amt * le_trn) as le_amt from acmas join ledger on ac_id = le_acid where ac_typ = 1 and le_dt::date <= @dt " &
                    "group by ac_cod, le_bc order by max(ac_nm)", "", New Object() {"dt", Cut})
                Run(Cn, "delete from ledger where le_dt::date <= @dt", "dt", Cut)
                Dim Vn As Integer = 0
                For Each R As DataRow In Bal.Tables(0).Rows
                    Dim Amt As Double = If(IsDBNull(R("le_amt")), 0, CDbl(R("le_amt")))
                    If Math.Abs(Amt) <= 0.0001 Then Continue For
                    Vn += 1
                    Run(Cn, "insert into ledger (le_tc, le_rn, le_dt, le_cod, le_opc, le_amt, le_cdt, le_flg, le_sn, le_vtyp, le_bc, le_vn, " &
                        "le_trn, le_pc, le_rem, le_rc, le_acid, le_vtypid, le_brid) values (@tc, @rn, @dt, @cod, '.T.', @amt, @dt, '', 1, 'Op', " &
                        "@bc, @vn, @trn, '', '', '', @acid, 8, @brid)",
                        "tc", If(Amt < 0, "2", "1"), "rn", "OP-" & Trim(Dt).Substring(0, 4), "dt", Cut, "cod", R("ac_cod").ToString(),
                        "amt", Math.Abs(Amt), "bc", RnullText(R("le_bc")), "vn", Vn, "trn", If(Amt < 0, -1, 1), "acid", R("ac_id"), "brid", R("le_brid"))
                Next
                Run(Cn, "update sysc set sy_op = (select coalesce(max(le_vn), 0) from ledger where le_vtyp = 'Op')")
                For Each T As String() In ClosedTables
                    If Scalar(Cn, "select to_regclass(@t)::text", "t", T(0)) IsNot Nothing Then
                        Run(Cn, "delete from " & T(0) & " where " & T(1) & "::date <= @dt", "dt", Cut)
                    End If
                Next
                Tr.Commit()
            End Using
            Return Fill(Cn, "select le_vn, le_cod, le_bc, le_tc, le_amt, le_dt from ledger where le_vtyp = 'Op' and le_dt::date = @dt order by le_vn",
                "", New Object() {"dt", Cut})
        End Using
    End Function

    ''' <summary>The transaction tables (with their date columns, or their head's date for lines that have none) that LEDGERCLOSING empties up to its date, a bill's lines before their head.</summary>
    Private Shared ReadOnly ClosedTables As String()() = {
        New String() {"saldet", "sd_dt"}, New String() {"salhead", "sh_dt"}, New String() {"rcthead", "rh_dt"}, New String() {"rctdet", "rd_dt"},
        New String() {"adjdet", "ad_dt"}, New String() {"adjhead", "ah_dt"}, New String() {"cashierhead", "ca_dt"}, New String() {"col", "co_dt"},
        New String() {"credit", "cr_dt"}, New String() {"jobinwarddet", "(select jh_bdt from jobinwardhead where jh_id = jd_hid)"},
        New String() {"jobinwardhead", "jh_bdt"}, New String() {"joboutwarddet", "(select joh_dt from joboutwardhead where joh_id = jod_hid)"},
        New String() {"joboutwardhead", "joh_dt"}, New String() {"jobproductiondet", "(select jph_dt from jobproductionhead where jph_id = jpd_hid)"},
        New String() {"jobproductionhead", "jph_dt"}, New String() {"pretdet", "rd_dt"}, New String() {"prethead", "rh_dt"},
        New String() {"rentsaldet", "(select rh_dt from rentsalhead where rh_id = rd_hid)"}, New String() {"rentsalhead", "rh_dt"}, New String() {"sretdet", "sd_dt"},
        New String() {"srethead", "sh_dt"}, New String() {"tfrdet", "sd_dt"}, New String() {"tfrhead", "sh_dt"}}

    ''' <summary>A text column's value, "" for NULL.</summary>
    Private Shared Function RnullText(ByVal V As Object) As String
        If V Is Nothing OrElse IsDBNull(V) Then Return ""
        Return V.ToString()
    End Function

    ''' <summary>
    ''' Balance Transfer (the work of the BALANCETFR procedure BalanceTransfer sends): carries the
    ''' balances up to Dt (yyyy/MM/dd) of year catalog Fdb into this one as opening entries ('Op')
    ''' for the accounts (AC_TYP 1) of branches Brcod (a list with commas) outside groups Grp. With
    ''' bill-wise outstanding (SY_BOUT, SY_POUT = Y) customers (SD) and suppliers (SC) carry their
    ''' open bills instead, with one entry for what the bills leave of the balance. Accounts this
    ''' catalog lacks are added; its earlier opening entries of those branches and groups go. "1"
    ''' when done, else the message the screen shows.
    ''' </summary>
    Public Function BalTfr(ByVal Scon As String, ByVal Dt As String, ByVal Grp As String, ByVal Brcod As String, ByVal Fdb As String, ByVal wusr As String, ByVal wpwd As String) As String
        Try
            Dim Cut As Date = Date.ParseExact(Trim(Dt), "yyyy/MM/dd", CultureInfo.InvariantCulture)
            Dim Grps() As String = ListOf(Grp)
            Dim Brs() As String = ListOf(Brcod)
            Dim Src As New Data.Common.DbConnectionStringBuilder
            Src.ConnectionString = Scon
            Src("Initial Catalog") = Trim(Fdb)
            Using Cn As NpgsqlConnection = Connect(Scon)
                Dim BrIds As New List(Of Long)
                Using Ds As DataSet = Fill(Cn, "select br_id from brmas where br_cod = any (@brs)", "", New Object() {"brs", Brs})
                    For Each R As DataRow In Ds.Tables(0).Rows
                        BrIds.Add(CLng(R(0)))
                    Next
                End Using
                Dim Bout As String = RnullText(Scalar(Cn, "select coalesce(sy_bout, '') from sysc limit 1"))
                Dim Pout As String = RnullText(Scalar(Cn, "select coalesce(sy_pout, '') from sysc limit 1"))
                Dim P() As Object = {"grps", Grps, "brids", BrIds.ToArray(), "dt", Cut}
                Dim Where As String = " not (cast(ac_gc as text) = any (@grps)) and le_brid = any (@brids) and ac_typ = 1 and ac_id = le_acid and le_dt::date <= @dt "
                Dim AcBal, SdBal, ScBal As DataTable
                Using SrcCn As NpgsqlConnection = Connect(Src.ConnectionString)
                    AcBal = Fill(SrcCn, "select max(ac_cod) as ac_cod, max(ac_nm) as ac_nm, max(ac_gc) as ac_gc, max(ac_pl) as ac_pl, max(ac_typ) as ac_typ, " &
                        "max(ac_untyp) as ac_untyp, le_bc, sum(le_amt * le_trn) as le_amt, max(ac_grid) as ac_grid from acmas, ledger where" & Where &
                        "group by ac_cod, le_bc order by max(ac_nm)", "", P).Tables(0)
                    SdBal = If(Bout = "Y", OpenBills(SrcCn, "SD", Where, P), Nothing)
                    ScBal = If(Pout = "Y", OpenBills(SrcCn, "SC", Where, P), Nothing)
                End Using
                ' The entries: le_tc, le_rn, le_dt, le_cod, le_amt (signed), le_bc.
                Dim Op As New List(Of Object())
                Dim Opref As String = "OP-" & Trim(Dt).Substring(0, 4)
                For Each R As DataRow In AcBal.Rows
                    If Bout = "Y" AndAlso RnullText(R("ac_untyp")) = "SD" Then Continue For
                    If Pout = "Y" AndAlso RnullText(R("ac_untyp")) = "SC" Then Continue For
                    Op.Add(New Object() {Opref, Cut, R("ac_cod"), If(IsDBNull(R("le_amt")), 0.0, CDbl(R("le_amt"))), R("le_bc")})
                Next
                For Each Bills As DataTable In New DataTable() {SdBal, ScBal}
                    If Bills Is Nothing Then Continue For
                    For Each R As DataRow In Bills.Rows
                        Op.Add(New Object() {R("le_rn"), R("le_dt"), R("ac_cod"), CDbl(R("le_amt")), R("le_bc")})
                    Next
                Next
                ' What the open bills leave of each customer's or supplier's balance.
                For Each Pair As Object() In New Object() {New Object() {"SD", SdBal}, New Object() {"SC", ScBal}}
                    Dim Bills As DataTable = CType(Pair(1), DataTable)
                    If Bills Is Nothing Then Continue For
                    For Each R As DataRow In AcBal.Rows
                        If RnullText(R("ac_untyp")) <> CStr(Pair(0)) Then Continue For
                        Dim Billed As Object = Bills.Compute("sum(le_amt)", "ac_cod = '" & R("ac_cod").ToString().Replace("'", "''") & "' and le_bc = '" & RnullText(R("le_bc")).Replace("'", "''") & "'")
                        Dim Rest As Double = If(IsDBNull(R("le_amt")), 0.0, CDbl(R("le_amt"))) - If(IsDBNull(Billed), 0.0, CDbl(Billed))
                        Op.Add(New Object() {Opref, Cut, R("ac_cod"), Rest, R("le_bc")})
                    Next
                Next
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    For Each R As DataRow In AcBal.Rows
                        Run(Cn, "insert into acmas (ac_cod, ac_nm, ac_pl, ac_typ, ac_gc, ac_untyp, ac_grid) select @cod, @nm, @pl, @typ, @gc, @untyp, @grid " &
                            "where not exists (select 1 from acmas where ac_cod = @cod)", "cod", R("ac_cod").ToString(), "nm", RnullText(R("ac_nm")),
                            "pl", RnullText(R("ac_pl")), "typ", R("ac_typ"), "gc", RnullText(R("ac_gc")), "untyp", RnullText(R("ac_untyp")), "grid", R("ac_grid"))
                    Next
                    Run(Cn, "delete from ledger using acmas where le_cod = ac_cod and le_vtyp = 'Op' and not (cast(ac_gc as text) = any (@grps)) " &
                        "and cast(le_bc as text) = any (@brs)", "grps", Grps, "brs", Brs)
                    Dim Vn As Integer = 0
                    For Each E As Object() In Op
                        If Math.Abs(CDbl(E(3))) > 0.0001 Then Vn += 1
                    Next
                    Dim Count As Integer = Vn
                    Vn = 0
                    For Each E As Object() In Op
                        Dim Amt As Double = CDbl(E(3))
                        If Math.Abs(Amt) <= 0.0001 Then Continue For
                        Vn += 1
                        ' Numbered after the count of the entries, as the procedure numbered them.
                        Run(Cn, "insert into ledger (le_tc, le_rn, le_dt, le_cod, le_opc, le_amt, le_cdt, le_flg, le_sn, le_vtyp, le_bc, le_vn, le_trn, " &
                            "le_pc, le_rem, le_rc, le_acid, le_brid, le_opcacid, le_vtypid) select @tc, @rn, @dt, @cod, '.T.', @amt, @dt, '', 1, 'Op', @bc, " &
                            "@vn, @trn, '', '', '', (select ac_id from acmas where ac_cod = @cod), (select br_id from brmas where br_cod = @bc), " &
                            "(select ac_id from acmas where ac_cod = '.T.'), 8",
                            "tc", If(Amt < 0, "2", "1"), "rn", RnullText(E(0)), "dt", E(1), "cod", E(2).ToString(), "amt", Math.Abs(Amt),
                            "bc", RnullText(E(4)), "vn", Count + Vn, "trn", If(Amt < 0, -1, 1))
                    Next
                    Run(Cn, "update sysc set sy_op = (select coalesce(max(le_vn), 0) from ledger where le_vtyp = 'Op')")
                    Tr.Commit()
                End Using
            End Using
            Return "1"
        Catch ex As Exception
            Console.Error.WriteLine("BalTfr: " & ex.Message)
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' The open bills of the customers (SD) or suppliers (SC) in year catalog SrcCn, each with
    ''' what is left of it (signed: debit positive): bills less what settled them by the cut-off,
    ''' and entries on the other side less what they settled.
    ''' </summary>
    Private Function OpenBills(ByVal SrcCn As NpgsqlConnection, ByVal Untyp As String, ByVal Where As String, ByVal P() As Object) As DataTable
        Dim BillTc As String = If(Untyp = "SD", "1", "2")
        Dim OtherTc As String = If(Untyp = "SD", "2", "1")
        Dim Sign As String = If(Untyp = "SD", "", "-")
        Dim Cols As String = "max(ac_cod) as ac_cod, max(le_rn) as le_rn, max(le_dt) as le_dt, max(le_bc) as le_bc, "
        Dim Pars As New List(Of Object)(P)
        Pars.AddRange(New Object() {"untyp", Untyp, "billtc", BillTc, "othertc", OtherTc})
        Dim Bills As DataTable = Fill(SrcCn, "select " & Cols & Sign & "(max(le_amt) - sum(coalesce(co_amt, 0))) as le_amt from acmas, ledger " &
            "left join col on le_rn = co_bno and co_tc = @billtc and co_dt::date <= @dt and le_dt = co_bdt and le_acid = co_acid and le_brid = co_brid " &
            "and co_vtyp <> 'Ch' where" & Where & "and ac_untyp = @untyp and le_tc = @billtc and coalesce(le_amt, 0) <> 0 " &
            "group by le_cod, le_rn, le_dt having max(le_amt) - sum(coalesce(co_amt, 0)) > 0.001", "", Pars.ToArray()).Tables(0)
        Dim Others As DataTable = Fill(SrcCn, "select " & Cols & If(Sign = "", "-", "") & "(max(le_amt) - sum(coalesce(co_amt, 0) - coalesce(co_ldis, 0))) as le_amt " &
            "from acmas, ledger left join col on le_vtyp = co_vtyp and le_vn = co_vn and le_sn = co_sn and le_dt = co_dt and le_acid = co_acid " &
            "and le_brid = co_brid and co_tc = @billtc and co_bno <> 'OAC' where" & Where & "and le_vtyp not in ('RD', 'PD', 'JD', 'SD', 'TD', 'Cd') " &
            "and ac_untyp = @untyp and le_tc = @othertc and coalesce(le_amt, 0) <> 0 group by le_cod, le_vtyp, le_vn, le_sn " &
            "having max(le_amt) - sum(coalesce(co_amt, 0) - coalesce(co_ldis, 0)) > 0.001", "", Pars.ToArray()).Tables(0)
        Bills.Merge(Others)
        Return Bills
    End Function

    ''' <summary>The items of a list with commas, trimmed, without empty ones.</summary>
    Private Shared Function ListOf(ByVal S As String) As String()
        Return (If(S, "")).Split(","c).Select(Function(X) Trim(X)).Where(Function(X) X <> "").ToArray()
    End Function

    ''' <summary>
    ''' The loyalty member whose code (OPT 0), mobile (1) or card id (2) is sCode, with its type's
    ''' tier, card type and freeze.
    ''' </summary>
    Public Function fvGET_LOYALTYMAS(ByVal sConnStr As String, ByVal sCode As String, ByVal OPT As Integer, ByVal USR As String, ByVal PWD As String) As DataSet
        Dim Col As String = If(OPT = 1, "lm_mobile", If(OPT = 2, "lm_uid", "lm_cod"))
        Return GetDataSet(sConnStr, "select lm_cod, lm_nm, lm_uid, lm_brcod, lm_email, lm_mobile, lm_nat, lm_crdt, lm_crusr, lm_inactive, lm_empcod, " &
            "lm_dob, lm_dow, lm_gender, lm_mstatus, lm_ltyp, lt_nm, lt_ttyp, lt_ctyp, lt_freeze from loyaltymas left join loyaltytype on lt_id = lm_ltyp " &
            "where " & Col & " = @code", "code", Trim(sCode))
    End Function

    ''' <summary>
    ''' Adds (Editdata 0) or updates (1) the loyalty member Code from a serialised
    ''' ClassFreeScheme; "1" when saved, else the message LoyaltyMas shows.
    ''' </summary>
    Public Function fbAddLOYALTYMAS(ByVal Ts As String, ByVal sCons As String, ByVal Xdet As String, ByVal Editdata As Integer, ByVal Code As String, ByVal USR As String, ByVal PWD As String) As String
        Try
            Dim X As New XmlData(Ts)
            If Trim(Code) = "" Then Return "Code not given"
            Dim Pars() As Object = {"cod", Trim(Code), "nm", X.Text("LmNm"), "uid", X.Text("LMUID"), "brcod", X.Text("LMBRCOD"), "email", X.Text("LMEMAIL"),
                "mobile", X.Text("LMMOBILE"), "nat", X.Text("LMNAT"), "crdt", XmlDateOrNull(X.Text("LMCRDT")), "crusr", X.Text("LMCRUSR"),
                "inactive", X.Int("LMINACTIVE"), "empcod", X.Text("LMEMPCOD"), "dob", XmlDateOrNull(X.Text("LmDob")), "dow", XmlDateOrNull(X.Text("LmWob")),
                "gender", X.Int("LmGender"), "mstatus", X.Int("LmMstatus"), "ltyp", X.Int("LmLtyp")}
            Using Cn As NpgsqlConnection = Connect(sCons)
                If Editdata = 1 Then
                    If Run(Cn, "update loyaltymas set lm_nm = @nm, lm_uid = @uid, lm_brcod = @brcod, lm_email = @email, lm_mobile = @mobile, lm_nat = @nat, " &
                        "lm_inactive = @inactive, lm_empcod = @empcod, lm_dob = @dob, lm_dow = @dow, lm_gender = @gender, lm_mstatus = @mstatus, " &
                        "lm_ltyp = @ltyp where lm_cod = @cod", Pars) = 0 Then Return "Member " & Trim(Code) & " not found"
                Else
                    If Scalar(Cn, "select 1 from loyaltymas where lm_cod = @cod", "cod", Trim(Code)) IsNot Nothing Then Return "Code already exists"
                    Run(Cn, "insert into loyaltymas (lm_cod, lm_nm, lm_uid, lm_brcod, lm_email, lm_mobile, lm_nat, lm_crdt, lm_crusr, lm_inactive, lm_empcod, " &
                        "lm_dob, lm_dow, lm_gender, lm_mstatus, lm_ltyp) values (@cod, @nm, @uid, @brcod, @email, @mobile, @nat, coalesce(@crdt, localtimestamp), " &
                        "@crusr, @inactive, @empcod, @dob, @dow, @gender, @mstatus, @ltyp)", Pars)
                End If
            End Using
            Return "1"
        Catch ex As Exception
            Console.Error.WriteLine("fbAddLOYALTYMAS: " & ex.Message)
            Return ex.Message
        End Try
    End Function

    ''' <summary>The loyalty type of that id, and its discount lines (group code, category code, %) as the second table.</summary>
    Public Function fvGET_LOYALTYTYPE(ByVal sConnStr As String, ByVal sCode As Double, ByVal USR As String, ByVal PWD As String) As DataSet
        Return GetDataSet(sConnStr, "select lt_id, lt_nm, lt_ttyp, lt_ctyp, lt_freeze from loyaltytype where lt_id = @id; " &
            "select LD_GPCOD, LD_CATCOD, LD_PER from loyaltytypedet where ld_ltid = @id order by ld_sn", "id", CInt(sCode))
    End Function

    ''' <summary>
    ''' Saves loyalty type Id (a new one, numbered next, when Id is 0) from a serialised
    ''' ClassFreeScheme, and its discount lines in place of the old ones from Xdet (DataTable.WriteXml
    ''' rows of LD_GPCOD, LD_CATCOD, LD_PER); "1" when saved, else the message LoyaltyType shows.
    ''' </summary>
    Public Function fbAddLOYALTYTYPE(ByVal Ts As String, ByVal sCons As String, ByVal Xdet As String, ByVal Id As Integer, ByVal USR As String, ByVal PWD As String) As String
        Try
            Dim X As New XmlData(Ts)
            If X.Text("LoyTypNm") = "" Then Return "Name not given"
            Dim Pars() As Object = {"id", Id, "nm", X.Text("LoyTypNm"), "ttyp", X.Int("LoyTire"), "ctyp", X.Int("LoyCtyp"), "freeze", X.Int("Loyfreeze")}
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    If Id = 0 OrElse Run(Cn, "update loyaltytype set lt_nm = @nm, lt_ttyp = @ttyp, lt_ctyp = @ctyp, lt_freeze = @freeze where lt_id = @id", Pars) = 0 Then
                        Id = CInt(Scalar(Cn, "insert into loyaltytype (lt_id, lt_nm, lt_ttyp, lt_ctyp, lt_freeze) select case when @id = 0 then coalesce(max(lt_id), 0) + 1 " &
                            "else @id end, @nm, @ttyp, @ctyp, @freeze from loyaltytype returning lt_id", Pars))
                    End If
                    Run(Cn, "delete from loyaltytypedet where ld_ltid = @id", "id", Id)
                    Dim Sn As Integer = 0
                    For Each R As XmlData In TableRows(Xdet)
                        If R.Text("LD_GPCOD") = "" AndAlso R.Text("LD_CATCOD") = "" Then Continue For
                        Sn += 1
                        Run(Cn, "insert into loyaltytypedet (ld_ltid, ld_sn, ld_gpcod, ld_catcod, ld_per) values (@id, @sn, nullif(@gp, ''), nullif(@cat, ''), @per)",
                            "id", Id, "sn", Sn, "gp", R.Text("LD_GPCOD"), "cat", R.Text("LD_CATCOD"), "per", R.Num("LD_PER"))
                    Next
                    Tr.Commit()
                End Using
            End Using
            Return "1"
        Catch ex As Exception
            Console.Error.WriteLine("fbAddLOYALTYTYPE: " & ex.Message)
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Billing's loyalty discount % on product Cod for a member of loyalty type Ltid: the type's
    ''' line for the product's category (pm_sg), else for its group (pm_ig), else 0. The card type
    ''' and the rates change nothing.
    ''' </summary>
    Public Function Get_Loyaldisforbilling(ByVal Cod As String, ByVal Ltid As Double, ByVal Ctyp As Integer, ByVal Prt As Double, ByVal Srt As Double, ByVal sc As String) As Double
        Using Cn As NpgsqlConnection = Connect(sc)
            Return CDbl(If(Scalar(Cn, "select coalesce((select ld_per from loyaltytypedet where ld_ltid = @lt and ld_catcod = pm_sg order by ld_sn limit 1), " &
                "(select ld_per from loyaltytypedet where ld_ltid = @lt and ld_gpcod = pm_ig order by ld_sn limit 1)) from promas where pm_cod = @cod",
                "lt", CInt(Ltid), "cod", Trim(Cod)), 0))
        End Using
    End Function

    ''' <summary>
    ''' The points ledger of member Cf (every member when Cf is empty) from FromDt to ToDt
    ''' (yyyy-MM-dd), grouped by MemberDetails: an opening row with the balance before FromDt,
    ''' then each earning (Points) and redemption (Redeemed) with the running Balance.
    ''' </summary>
    Public Function fvGetLOYALTYLEDGER(ByVal C As String, ByVal FromDt As String, ByVal ToDt As String, ByVal Cf As String) As DataSet
        Dim Dtf As Date = Date.ParseExact(Trim(FromDt), "yyyy-MM-dd", CultureInfo.InvariantCulture)
        Dim Dtt As Date = Date.ParseExact(Trim(ToDt), "yyyy-MM-dd", CultureInfo.InvariantCulture)
        Return GetDataSet(C, "with rows as (" &
            "select p_lmcod as cod, null::timestamp as dt, 0::bigint as id, 'Opening' as billno, " &
            "case when sum(p_pointamt * p_trn) > 0 then sum(p_pointamt * p_trn) else 0 end as pts, " &
            "case when sum(p_pointamt * p_trn) < 0 then -sum(p_pointamt * p_trn) else 0 end as red " &
            "from points where p_dt::date < @dtf and (@cf = '' or p_lmcod = @cf) group by p_lmcod " &
            "union all select p_lmcod, p_dt, p_id, p_billno, case when p_trn = 1 then p_pointamt else 0 end, " &
            "case when p_trn = -1 then p_pointamt else 0 end from points " &
            "where p_dt::date between @dtf and @dtt and (@cf = '' or p_lmcod = @cf)) " &
            "select trim(rows.cod || ' ' || coalesce(lm_nm, '') || ' ' || coalesce(lm_mobile, '')) as ""MemberDetails"", " &
            "to_char(dt, 'DD/MM/YYYY') as ""Date"", row_number() over (partition by rows.cod order by dt nulls first, id) as ""Slno"", " &
            "billno as ""BillNo"", pts as ""Points"", red as ""Redeemed"", " &
            "sum(pts - red) over (partition by rows.cod order by dt nulls first, id) as ""Balance"" " &
            "from rows left join loyaltymas on lm_cod = rows.cod order by rows.cod, dt nulls first, id",
            "dtf", Dtf, "dtt", Dtt, "cf", Trim(Cf))
    End Function

    ''' <summary>A date as XmlSerializer writes it, or Nothing for an empty or the default (0001-01-01) one.</summary>
    Private Shared Function XmlDateOrNull(ByVal S As String) As Object
        If S = "" Then Return Nothing
        Dim D As Date = XmlDate(S)
        If D.Year <= 1 Then Return Nothing
        Return D
    End Function

    ''' <summary>The loyalty members made from dtf to dtt (yyyy-MM-dd), for Loyaltylist.</summary>
    Public Function fvGetRPTLOYALTYMAS(ByVal sc As String, ByVal dtf As String, ByVal dtt As String) As DataSet
        Return GetDataSet(sc, "select lm_cod as ""Code"", lm_nm as ""Name"", lm_mobile as ""Mobile"", lm_uid as ""CardId"", lm_email as ""Email"", " &
            "lm_brcod as ""Branch"", lt_nm as ""LoyaltyType"", to_char(lm_crdt, 'DD/MM/YYYY') as ""Created"", " &
            "case when lm_inactive = 1 then 'Inactive' else 'Active' end as ""Status"" from loyaltymas left join loyaltytype on lt_id = lm_ltyp " &
            "where lm_crdt::date between @dtf and @dtt order by lm_nm",
            "dtf", Date.ParseExact(Trim(dtf), "yyyy-MM-dd", CultureInfo.InvariantCulture), "dtt", Date.ParseExact(Trim(dtt), "yyyy-MM-dd", CultureInfo.InvariantCulture))
    End Function

    ''' <summary>
    ''' The points earned and redeemed from dtf to dtt (yyyy-MM-dd) in branch Brcod (every branch
    ''' when it is blank), bill by bill, for LoyaltyReport.
    ''' </summary>
    Public Function fvGetLoyaltyReport(ByVal Scon As String, ByVal dtf As String, ByVal dtt As String, ByVal Brcod As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(Scon, "select to_char(p_dt, 'DD/MM/YYYY') as ""Date"", p_billno as ""BillNo"", p_brcod as ""Branch"", p_lmcod as ""Code"", " &
            "lm_nm as ""Name"", lm_mobile as ""Mobile"", case when p_trn = 1 then p_pointamt else 0 end as ""Points"", " &
            "case when p_trn = -1 then p_pointamt else 0 end as ""Redeemed"" from points left join loyaltymas on lm_cod = p_lmcod " &
            "where p_dt::date between @dtf and @dtt and (@br = '' or p_brcod = @br) order by p_dt, p_id",
            "dtf", Date.ParseExact(Trim(dtf), "yyyy-MM-dd", CultureInfo.InvariantCulture), "dtt", Date.ParseExact(Trim(dtt), "yyyy-MM-dd", CultureInfo.InvariantCulture),
            "br", Trim(Brcod))
    End Function

    ''' <summary>Each member's points earned, redeemed and left as on Dt (yyyy-MM-dd), for LoyaltySummary.</summary>
    Public Function fvRptLoyaltySummary(ByVal sC As String, ByVal Dt As String) As DataSet
        Return GetDataSet(sC, "select lm_cod as ""Code"", lm_nm as ""Name"", lm_mobile as ""Mobile"", " &
            "coalesce(sum(case when p_trn = 1 then p_pointamt end), 0) as ""Points"", coalesce(sum(case when p_trn = -1 then p_pointamt end), 0) as ""Redeemed"", " &
            "coalesce(sum(p_pointamt * p_trn), 0) as ""Balance"" from loyaltymas left join points on p_lmcod = lm_cod and p_dt::date <= @dt " &
            "group by lm_cod, lm_nm, lm_mobile order by lm_nm", "dt", Date.ParseExact(Trim(Dt), "yyyy-MM-dd", CultureInfo.InvariantCulture))
    End Function

    ''' <summary>
    ''' The closing stock of every branch at the end of Dt (yyyy-MM-dd), valued at the products'
    ''' purchase rate: each branch's batches now (stomas) less the movements after Dt (StockMoves,
    ''' the receipts that made batches included, as the stock statement counts them), one row a branch with its business unit (lbu_nm), name (lbr_nm) and
    ''' code (lbr_cod), side t_tc 1 and the value t_lamt. sCons is the inventory catalog.
    ''' </summary>
    Public Function fvGetSTOCKPOSTALLBRANCHES(ByVal sCons As String, ByVal Dt As String) As DataSet
        Dim Cut As Date = StmDate(Dt).AddDays(1)
        Dim Result As DataSet = Nothing
        Using Cn As NpgsqlConnection = Connect(StockCon(sCons))
            For Each Br As DataRow In Fill(Cn, "select br_cod from brmas order by br_cod", "", New Object() {}).Tables(0).Rows
                Dim Ds As DataSet = Fill(Cn, "with " & StockMoves & ", " &
                    "st as (select st_cod, sum(coalesce(st_qty, 0)) as qty from stomas where st_brcod = @bc group by st_cod), " &
                    "m as (select cod, sum(rct + othrct - iss - othiss) as aft from mv where dt >= @c group by cod) " &
                    "select coalesce(max(u.bu_nm), '') as lbu_nm, max(b.br_nm) as lbr_nm, max(b.br_cod) as lbr_cod, '1' as t_tc, 'Closing Stock' as t_lgnm, " &
                    "'Closing Stock ' || max(b.br_nm) as t_ldes, coalesce((select sum((coalesce(st.qty, 0) - coalesce(m.aft, 0)) / coalesce(nullif(p.pm_un, 0), 1) * coalesce(p.pm_prt, 0)) " &
                    "from promas p left join st on st.st_cod = p.pm_cod left join m on m.cod = p.pm_cod where st.st_cod is not null or m.cod is not null), 0) as t_lamt " &
                    "from brmas b left join bunit u on u.bu_cod = b.br_bunit where b.br_cod = @bc",
                    "", New Object() {"bc", UCase(Trim(CStr(Br("br_cod")))), "c", Cut})
                If Result Is Nothing Then Result = Ds Else Result.Tables(0).Merge(Ds.Tables(0))
            Next
        End Using
        Return Result
    End Function

    ''' <summary>
    ''' Keeps the closing stock of each branch on DT (the rows of fvGetSTOCKPOSTALLBRANCHES, as
    ''' DataTable.WriteXml) in clval, in place of the values of that day; "1" when kept.
    ''' </summary>
    Public Function fbAdd_CLVALall(ByVal Xs As String, ByVal DT As String, ByVal sCons As String) As String
        Try
            Dim Day As Date = StmDate(DT)
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    Run(Cn, "delete from clval where cl_dt = @dt", "dt", Day)
                    For Each R As XmlData In SalesRows(Xs)
                        Run(Cn, "insert into clval (cl_brcod, cl_brid, cl_dt, cl_amt) select br_cod, br_id, @dt, @amt from brmas where br_cod = @bc",
                            "dt", Day, "amt", R.Num("t_lamt"), "bc", R.Text("lbr_cod"))
                    Next
                    Tr.Commit()
                End Using
            End Using
            Return "1"
        Catch ex As Exception
            Console.Error.WriteLine("fbAdd_CLVALall: " & ex.Message)
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Closing Entry Creation (the work of the procedure behind Closingcreation): in each branch the
    ''' balances up to Dt (yyyy/MM/dd) of the income and expenditure accounts (groups of type 2 and 3)
    ''' and of the opening stock account (SY_OPCODE) go to the P &amp; L account (SY_PNLCODE), and the
    ''' closing stock kept in clval for Dt is debited to the closing stock account (SY_CLCODE) and
    ''' credited to P &amp; L: one closing voucher 'CE' a branch dated Dt, in place of earlier ones of
    ''' that day. "1" when done, else the message the screen shows.
    ''' </summary>
    Public Function Closingcreation(ByVal Scon As String, ByVal Dt As String, ByVal wusr As String, ByVal wpwd As String) As String
        Try
            Dim Cut As Date = StmDate(Dt)
            Using Cn As NpgsqlConnection = Connect(Scon)
                Dim Sy As DataRow = Fill(Cn, "select coalesce(sy_opcode, '') as op, coalesce(sy_clcode, '') as cl, coalesce(sy_pnlcode, '') as pnl from sysc limit 1",
                    "", New Object() {}).Tables(0).Rows(0)
                Dim Ids As New Dictionary(Of String, Object)
                For Each K As String In New String() {"op", "cl", "pnl"}
                    Ids(K) = Scalar(Cn, "select ac_id from acmas where ac_cod = @cod", "cod", Trim(CStr(Sy(K))))
                    If Ids(K) Is Nothing Then Return "Account " & Trim(CStr(Sy(K))) & " not found"
                Next
                Dim Pnl As String = Trim(CStr(Sy("pnl")))
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    Run(Cn, "delete from ledger where le_vtyp = 'CE' and le_dt::date = @dt", "dt", Cut)
                    Dim Bal As DataTable = Fill(Cn, "select le_bc, max(le_brid) as le_brid, a.ac_cod, max(a.ac_id) as ac_id, sum(le_amt * le_trn) as bal " &
                        "from ledger join acmas a on a.ac_id = le_acid left join groupmas g on g.gr_cod = a.ac_gc " &
                        "where le_dt::date <= @dt and a.ac_cod <> @pnl and (g.gr_typ in (2, 3) or a.ac_cod = @op) " &
                        "group by le_bc, a.ac_cod having abs(sum(le_amt * le_trn)) > 0.0001 order by le_bc, a.ac_cod",
                        "", New Object() {"dt", Cut, "pnl", Pnl, "op", Trim(CStr(Sy("op")))}).Tables(0)
                    Dim Stock As DataTable = Fill(Cn, "select cl_brcod as le_bc, cl_brid as le_brid, cl_amt from clval where cl_dt = @dt and abs(coalesce(cl_amt, 0)) > 0.0001",
                        "", New Object() {"dt", Cut}).Tables(0)
                    Dim Brs As New SortedDictionary(Of String, Object)
                    For Each T As DataTable In New DataTable() {Bal, Stock}
                        For Each R As DataRow In T.Rows
                            Brs(RnullText(R("le_bc"))) = R("le_brid")
                        Next
                    Next
                    Dim Rn As String = "CL-" & Cut.ToString("yyyy")
                    For Each Br As KeyValuePair(Of String, Object) In Brs
                        Dim Vn As Double = CDbl(Scalar(Cn, "select coalesce(max(le_vn), 0) + 1 from ledger where le_vtyp = 'CE'"))
                        Dim Sn As Integer = 0
                        Dim ToPnl As Double = 0
                        For Each R As DataRow In Bal.Select("le_bc = '" & Br.Key.Replace("'", "''") & "'")
                            Dim B As Double = CDbl(R("bal"))
                            Sn += 1
                            AddLedger(Cn, "CE", Vn, Sn, Cut, CStr(R("ac_cod")), R("ac_id"), If(B > 0, "2", "1"), Math.Abs(B), Rn, "", Cut, Nothing, "", Nothing, "", "", Nothing, Br.Key, Br.Value, "", Pnl, Ids("pnl"))
                            ToPnl += B
                        Next
                        For Each R As DataRow In Stock.Select("le_bc = '" & Br.Key.Replace("'", "''") & "'")
                            Sn += 1
                            AddLedger(Cn, "CE", Vn, Sn, Cut, Trim(CStr(Sy("cl"))), Ids("cl"), "1", CDbl(R("cl_amt")), Rn, "", Cut, Nothing, "", Nothing, "", "", Nothing, Br.Key, Br.Value, "", Pnl, Ids("pnl"))
                            ToPnl -= CDbl(R("cl_amt"))
                        Next
                        If Math.Abs(ToPnl) > 0.0001 Then
                            AddLedger(Cn, "CE", Vn, Sn + 1, Cut, Pnl, Ids("pnl"), If(ToPnl > 0, "1", "2"), Math.Abs(ToPnl), Rn, "", Cut, Nothing, "", Nothing, "", "", Nothing, Br.Key, Br.Value, "", "", Nothing)
                        End If
                    Next
                    Tr.Commit()
                End Using
            End Using
            Return "1"
        Catch ex As Exception
            Console.Error.WriteLine("Closingcreation: " & ex.Message)
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' The sales bills of branch Brcod from Dt (yyyy-MM-dd) to Dtt (yyyy/MM/dd) that the ledger
    ''' does not hold yet (no sales voucher '02' of that bill number in the branch), as DataSet XML
    ''' (Table rows of SH_NO, SH_DT, AC_COD, TC, AMT): debited, the bill's payments by account
    ''' (credit), or its party (else sysc's cash account) for the net when it has none; credited, the
    ''' sales value of its lines by the products' sales accounts.
    ''' </summary>
    Public Function fvGetCASHSALESACPOST(ByVal sCons As String, ByVal Dt As String, ByVal Dtt As String, ByVal Brcod As String) As String
        Dim Ds As DataSet = GetDataSet(sCons, "with b as (select sh_id, sh_no, sh_dt, sh_cucod, coalesce(sh_amt, 0) - coalesce(sh_disamt, 0) + coalesce(sh_tax, 0) + " &
            "coalesce(sh_cess, 0) + coalesce(sh_coi, 0) as net from salhead h where sh_brcod = @bc and sh_dt::date between @f and @t and coalesce(sh_typ, 0) = 0 " &
            "and coalesce(sh_flg, '') <> 'C' and not exists (select 1 from ledger where le_vtyp = '02' and le_rn = h.sh_no and le_bc = h.sh_brcod)) " &
            "select sh_no as ""SH_NO"", sh_dt as ""SH_DT"", cr_cod as ""AC_COD"", '1' as ""TC"", sum(cr_amt) as ""AMT"" from b join credit on cr_shid = sh_id " &
            "group by sh_no, sh_dt, cr_cod " &
            "union all select sh_no, sh_dt, coalesce(nullif(sh_cucod, ''), (select sy_ca from sysc limit 1)), '1', net from b " &
            "where not exists (select 1 from credit where cr_shid = sh_id) " &
            "union all select sh_no, sh_dt, coalesce(pm_saaccod, ''), '2', sum(coalesce(sd_amt, 0) - coalesce(sd_disamt, 0) + coalesce(sd_taxamt, 0)) " &
            "from b join saldet on sd_shid = sh_id left join promas on pm_id = sd_pmid group by sh_no, sh_dt, pm_saaccod order by 1, 4",
            "bc", UCase(Trim(Brcod)), "f", StmDate(Dt), "t", StmDate(Dtt))
        Return Ds.GetXml()
    End Function

    ''' <summary>
    ''' A/c Posting POS: posts each bill of Xs (the rows of fvGetCASHSALESACPOST) that the ledger
    ''' still lacks as its sales voucher '02' in branch brcod, the credits first, with COI taking up
    ''' what is left between the two sides; "Over" when done, else the message.
    ''' </summary>
    Public Function fbAddACPOSTINGPOS(ByVal Dtf As String, ByVal Dtt As String, ByVal brcod As String, ByVal Xs As String, ByVal Sc As String) As String
        Try
            Dim Bills As New Dictionary(Of String, List(Of XmlData))
            For Each R As XmlData In SalesRows(Xs)
                If Not Bills.ContainsKey(R.Text("SH_NO")) Then Bills(R.Text("SH_NO")) = New List(Of XmlData)
                Bills(R.Text("SH_NO")).Add(R)
            Next
            Using Cn As NpgsqlConnection = Connect(Sc)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    Dim Bc As String = UCase(Trim(brcod))
                    Dim Brid As Object = Scalar(Cn, "select br_id from brmas where br_cod = @bc", "bc", Bc)
                    For Each Bill As KeyValuePair(Of String, List(Of XmlData)) In Bills
                        If Scalar(Cn, "select 1 from ledger where le_vtyp = '02' and le_rn = @no and le_bc = @bc limit 1", "no", Bill.Key, "bc", Bc) IsNot Nothing Then Continue For
                        Dim Bdt As Date = XmlConvert.ToDateTime(Bill.Value(0).Text("SH_DT"), XmlDateTimeSerializationMode.Unspecified).Date
                        Dim Vn As Double = CDbl(Scalar(Cn, "select coalesce(max(le_vn), 0) + 1 from ledger where le_vtyp = '02'"))
                        Dim Sn As Integer = 0
                        Dim Diff As Double = 0
                        Dim Opc As String = ""
                        Dim Drc As String = ""
                        For Each R As XmlData In Bill.Value
                            If R.Text("TC") = "1" AndAlso Drc = "" Then Drc = R.Text("AC_COD")
                            If R.Text("TC") = "2" AndAlso Opc = "" Then Opc = R.Text("AC_COD")
                        Next
                        For Each Side As String In New String() {"2", "1"}
                            For Each R As XmlData In Bill.Value
                                If R.Text("TC") <> Side OrElse R.Num("AMT") = 0 Then Continue For
                                Sn += 1
                                Dim Other As String = If(Side = "2", Drc, Opc)
                                AddLedger(Cn, "02", Vn, Sn, Bdt, R.Text("AC_COD"), SalesAcid(Cn, R.Text("AC_COD")), Side, R.Num("AMT"), Bill.Key, "", Bdt, Nothing, "", Nothing, "", "", Nothing,
                                    Bc, Brid, "", Other, SalesAcid(Cn, Other))
                                Diff += If(Side = "1", R.Num("AMT"), -R.Num("AMT"))
                            Next
                        Next
                        If Math.Abs(Diff) > 0.0000001 Then
                            AddLedger(Cn, "02", Vn, Sn + 1, Bdt, "COI", SalesAcid(Cn, "COI"), "2", Diff, Bill.Key, "", Bdt, Nothing, "", Nothing, "", "", Nothing, Bc, Brid, "", Drc, SalesAcid(Cn, Drc))
                        End If
                    Next
                    Tr.Commit()
                End Using
            End Using
            Return "Over"
        Catch ex As Exception
            Console.Error.WriteLine("fbAddACPOSTINGPOS: " & ex.Message)
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Document No Initialisation: sets the document numbers of each branch row of Ts (VoucherInit's
    ''' grid as DataTable.WriteXml: CBR_COD and the CBR_ counters the Branch Master keeps) in brmas;
    ''' "1" when saved, else the message the screen shows.
    ''' </summary>
    Public Function FsUpdateInitDocno(ByVal Ts As String, ByVal sc As String) As String
        Try
            Dim Nums() As String = {"dcno", "cash", "sretno", "export", "quot", "tfrno", "grn", "dbnt", "crnt", "adjno", "prv"}
            Using Cn As NpgsqlConnection = Connect(sc)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    For Each R As XmlData In SalesRows(Ts)
                        Dim Pars As New List(Of Object)({"cod", R.Text("CBR_COD")})
                        For Each C As String In Nums
                            Pars.Add(C) : Pars.Add(R.Num("CBR_" & C))
                        Next
                        If Run(Cn, "update brmas set " & String.Join(", ", Nums.Select(Function(C) "br_" & C & " = @" & C)) & " where br_cod = @cod", Pars.ToArray()) = 0 Then
                            Return "Branch " & R.Text("CBR_COD") & " not found"
                        End If
                    Next
                    Tr.Commit()
                End Using
            End Using
            Return "1"
        Catch ex As Exception
            Console.Error.WriteLine("FsUpdateInitDocno: " & ex.Message)
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Backup's BACKUP DATABASE name TO DISK = 'file' (sent through Exec): the stand-in dumps that
    ''' catalog with pg_dump into the file (backslashes read as slashes).
    ''' </summary>
    Private Sub BackupCatalog(ByVal Sql As String)
        Dim M As Match = Regex.Match(Sql, "^\s*backup\s+database\s+\[?(\w+)\]?\s+to\s+disk\s*=\s*N?'([^']+)'", RegexOptions.IgnoreCase)
        If Not M.Success Then Throw New NotSupportedException("Backup: " & Sql)
        Dim Psi As New Diagnostics.ProcessStartInfo("pg_dump")
        For Each A As String In New String() {"-h", If(Environment.GetEnvironmentVariable("ALLANIA_PGHOST"), "127.0.0.1"), "-p", If(Environment.GetEnvironmentVariable("ALLANIA_PGPORT"), "5433"),
                "-U", If(Environment.GetEnvironmentVariable("ALLANIA_PGUSER"), "allania"), "-f", M.Groups(2).Value.Replace("\"c, "/"c), M.Groups(1).Value.ToLowerInvariant()}
            Psi.ArgumentList.Add(A)
        Next
        Psi.RedirectStandardError = True
        Using P As Diagnostics.Process = Diagnostics.Process.Start(Psi)
            Dim Err As String = P.StandardError.ReadToEnd()
            P.WaitForExit()
            If P.ExitCode <> 0 Then Throw New IO.IOException("Backup of " & M.Groups(1).Value & " failed: " & Err)
        End Using
    End Sub
End Class
End Namespace
