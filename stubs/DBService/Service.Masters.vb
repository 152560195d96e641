' Stand-in for the DBService web service: the web methods of the masters: group parents
' and deletes for AccMas and GroupMaster, branches and business units (Brmas, BranchSwap, BunitMas),
' salesmen (SalesManMaster and every salesman lookup), customers and suppliers (Cusmas, Supmas),
' profit centres, narrations, currencies, locations, delivery men, and the accounts' documents with the
' document store (UploadFile, GetDocument). The deletes of accounts, groups,
' salesmen, profit centres and delivery men answer 1 when the record is in use and so was not deleted
' (the forms then say "Transaction Exist"), else 0.
Imports System.Xml
Imports Npgsql

Namespace allaNia.DBService
Partial Public Class DBService

    ''' <summary>Code and every group above it (gr_und), the code itself first.</summary>
    Private Function GroupChain(ByVal Cn As NpgsqlConnection, ByVal Code As String) As List(Of String)
        Dim L As New List(Of String)
        Using Cmd As NpgsqlCommand = Command(Cn, "with recursive up(cod) as (select gr_cod from groupmas where gr_cod = @cod " &
            "union select g.gr_und from groupmas g join up on g.gr_cod = up.cod where coalesce(g.gr_und, '') <> '') select cod::text from up",
            New Object() {"cod", Trim(Code)})
            Using Rd As NpgsqlDataReader = Cmd.ExecuteReader()
                While Rd.Read()
                    L.Add(UCase(Trim(Rd.GetString(0))))
                End While
            End Using
        End Using
        Return L
    End Function

    ''' <summary>1 when Code2 is the group Code1 or a group above it, else 0.</summary>
    Public Function fiIsParent(ByVal sCons As String, ByVal Code1 As String, ByVal Code2 As String) As Short
        If Trim(Code2) = "" Then Return 0
        Using Cn As NpgsqlConnection = Connect(sCons)
            Return CShort(If(GroupChain(Cn, Code1).Contains(UCase(Trim(Code2))), 1, 0))
        End Using
    End Function

    ''' <summary>Deletes a group that no account and no other group is under; 1 when it is in use.</summary>
    Public Function fiDeleteGrmas(ByVal sCons As String, ByVal sCode As String) As Short
        Using Cn As NpgsqlConnection = Connect(sCons)
            If Scalar(Cn, "select 1 where exists (select 1 from acmas where ac_gc = @cod) or exists (select 1 from groupmas " &
                "where gr_und = @cod and gr_cod <> @cod)", "cod", Trim(sCode)) IsNot Nothing Then Return 1
            Run(Cn, "delete from groupmas where gr_cod = @cod", "cod", Trim(sCode))
            Return 0
        End Using
    End Function

    ''' <summary>True when the table exists and a row of it has that value in that column.</summary>
    Private Function Used(ByVal Cn As NpgsqlConnection, ByVal Table As String, ByVal Column As String, ByVal Value As Object) As Boolean
        If Scalar(Cn, "select to_regclass(@t)::text", "t", Table) Is Nothing Then Return False
        Return Scalar(Cn, "select 1 from " & Table & " where " & Column & " = @v limit 1", "v", Value) IsNot Nothing
    End Function

    ' ---- account documents ----

    ''' <summary>The documents listed for an account (AccMas's document grid reads these five columns in this order).</summary>
    Public Function fvGetDocuTrn(ByVal Code As String, ByVal TS As String) As DataSet
        Return GetDataSet(TS, "select DT_SLNO, DT_DES, DT_DT, DT_EDT, DT_FILENAME from docutrn where dt_accod = @code order by dt_slno",
            "code", Trim(Code))
    End Function

    ''' <summary>Replaces an account's document list with the rows of the grid's table (DataTable.WriteXml) that have a name.</summary>
    Public Function fbAddDocuTrn(ByVal Xs As String, ByVal Code As String, ByVal Ts As String) As Boolean
        Try
            Dim Doc As New XmlDocument
            Doc.LoadXml(Xs)
            Using Cn As NpgsqlConnection = Connect(Ts)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    Run(Cn, "delete from docutrn where dt_accod = @code", "code", Trim(Code))
                    For Each Row As XmlNode In Doc.DocumentElement.ChildNodes
                        If Not TypeOf Row Is XmlElement Then Continue For
                        Dim X As New XmlData(Row.OuterXml)
                        If X.Text("DT_DES") = "" Then Continue For
                        Dim Dt, Edt As Date
                        Run(Cn, "insert into docutrn (dt_accod, dt_slno, dt_des, dt_dt, dt_edt, dt_filename) values (@code, @slno, @des, @dt, @edt, @file)",
                            "code", Trim(Code), "slno", X.Int("DT_SLNO"), "des", X.Text("DT_DES"),
                            "dt", If(Date.TryParse(X.Text("DT_DT"), Dt), CObj(Dt), Nothing), "edt", If(Date.TryParse(X.Text("DT_EDT"), Edt), CObj(Edt), Nothing),
                            "file", X.Text("DT_FILENAME"))
                    Next
                    Tr.Commit()
                End Using
            End Using
            Return True
        Catch ex As Exception
            Console.Error.WriteLine("fbAddDocuTrn: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>The master catalog, where the document store lives (UploadFile and GetDocument name no catalog).</summary>
    Private Const DocumentStore As String = "Initial Catalog=ALLANIAMAS"

    ''' <summary>Keeps a document's bytes under the path the program names (its document folder and file name); answers "OK".</summary>
    Public Function UploadFile(ByVal f() As Byte, ByVal Destfilename As String, ByVal Username As String, ByVal Pwd As String) As String
        Using Cn As NpgsqlConnection = Connect(DocumentStore)
            If Run(Cn, "update docfile set df_data = @data where df_name = @name", "name", Trim(Destfilename), "data", f) = 0 Then
                Run(Cn, "insert into docfile (df_name, df_data) values (@name, @data)", "name", Trim(Destfilename), "data", f)
            End If
        End Using
        Return "OK"
    End Function

    ''' <summary>The bytes kept under that path; a fault when there are none.</summary>
    Public Function GetDocument(ByVal filename As String, ByVal Username As String, ByVal Pwd As String) As Byte()
        Using Cn As NpgsqlConnection = Connect(DocumentStore)
            Dim Data As Object = Scalar(Cn, "select df_data from docfile where df_name = @name", "name", Trim(filename))
            If Data Is Nothing Then Throw New IO.FileNotFoundException("No document " & filename)
            Return CType(Data, Byte())
        End Using
    End Function

    ' ---- branches and business units ----

    ''' <summary>
    ''' The branch's columns under the names that ClassBranchFn (Brmas, BranchSwap) reads from
    ''' fvGetBrmas, which ClassBrmasFn reads as br_*.
    ''' </summary>
    Friend Const BranchFormColumns As String = "br_id as cbr_id, br_cod as cbr_cod, br_nm as cbr_nm, br_ad1 as cbr_ad1, br_ad2 as cbr_ad2, " &
        "br_ad3 as cbr_ad3, br_ad4 as cbr_ad4, br_ph as cbr_ph, br_dcno as cbr_dcno, br_cash as cbr_cash, br_sretno as cbr_sretno, " &
        "br_export as cbr_export, br_quot as cbr_quot, br_tfrno as cbr_tfrno, br_grn as cbr_grn, br_dbnt as cbr_dbnt, br_crnt as cbr_crnt, " &
        "br_adjno as cbr_adjno, br_prv as cbr_prv, br_prefix as cbr_prefix, br_gstn as cbr_gstn, br_store as cbr_store, br_bunit as cbr_bunit, " &
        "br_rpt as cbr_rpt, br_terms as cbr_terms, br_bank as cbr_bank, br_curshift as cbr_curshift, br_rdt as cbr_rdt, br_session as cbr_session, " &
        "br_shift as cbr_shift, br_ldt as cbr_ldt, br_autodate as cbr_autodate, br_printbill as cbr_printbill, br_skipfields as cbr_skipfields, " &
        "br_deftyp as cbr_deftyp, br_cashier as cbr_cashier, br_pin as cbr_pin, br_regno as cbr_regno, br_dist as cbr_dist, " &
        "br_state as cbr_state, br_email as cbr_email"

    ''' <summary>
    ''' Adds (Editdata 0) or updates (Editdata 1) the branch Code from the one-row table Brmas writes
    ''' (DataTable.WriteXml, columns CBR_*). An existing code is updated either way; a new one gets an
    ''' account of its own (br_accod). Answers the code.
    ''' </summary>
    Public Function fbAddBranchXML(ByVal Ts As String, ByVal sCons As String, ByVal Editdata As Integer, ByVal Code As String, ByVal wusr As String, ByVal wpwd As String) As String
        Dim Doc As New XmlDocument
        Doc.LoadXml(Ts)
        Dim Row As XmlElement = CType(Doc.DocumentElement.SelectSingleNode("*"), XmlElement)
        If Row Is Nothing Then Throw New ArgumentException("fbAddBranchXML: no row")
        Dim X As New XmlData(Row.OuterXml)
        Dim Cod As String = X.Text("CBR_COD")
        If Cod = "" Then Cod = Trim(Code)
        Dim Cols() As String = {"nm", "ad1", "ad2", "ad3", "ad4", "ph", "prefix", "gstn", "rpt", "terms", "bank", "printbill", "pin", "regno",
            "dist", "state", "email"}
        Dim Nums() As String = {"dcno", "cash", "sretno", "export", "quot", "tfrno", "grn", "dbnt", "crnt", "adjno", "prv", "store", "bunit",
            "curshift", "session", "shift", "autodate", "skipfields", "deftyp", "cashier"}
        Dim Pars As New List(Of Object)({"cod", Cod})
        Dim Sets As New List(Of String)
        For Each C As String In Cols
            Pars.Add(C) : Pars.Add(X.Text("CBR_" & C)) : Sets.Add("br_" & C)
        Next
        For Each C As String In Nums
            Pars.Add(C) : Pars.Add(X.Num("CBR_" & C)) : Sets.Add("br_" & C)
        Next
        For Each C As String In New String() {"rdt", "ldt"}
            Dim D As Date
            Pars.Add(C) : Pars.Add(If(Date.TryParse(X.Text("CBR_" & C), D), CObj(D), Nothing)) : Sets.Add("br_" & C)
        Next
        Using Cn As NpgsqlConnection = Connect(sCons)
            Dim Upd As String = String.Join(", ", Sets.Select(Function(S) S & " = @" & S.Substring(3)))
            If Run(Cn, "update brmas set " & Upd & " where br_cod = @cod", Pars.ToArray()) = 0 Then
                Run(Cn, "insert into brmas (br_cod, " & String.Join(", ", Sets) & ") values (@cod, " &
                    String.Join(", ", Sets.Select(Function(S) "@" & S.Substring(3))) & ")", Pars.ToArray())
                ' A new branch gets an account of its own under the settings' sundry debtors group (br_accod),
                ' the customer account that the transfer screens bill it by.
                Dim Gc As String = Trim(CStr(Scalar(Cn, "select sy_sd::text from sysc limit 1")))
                Dim Ac As String = NewAccountCode(Cn, Gc)
                Run(Cn, "insert into acmas (ac_cod, ac_nm, ac_pl, ac_gc, ac_grid, ac_typ, ac_untyp, ac_maingc, ac_seq, ac_vat, ac_gstper, ac_cgstac, ac_sgstac, ac_igstac) " &
                    "values (@ac, @nm, '', @gc, (select gr_id from groupmas where gr_cod = @gc), 1, 'SD', @maingc, 0, 0, 0, '', '', '')",
                    "ac", Ac, "nm", X.Text("CBR_NM"), "gc", Gc, "maingc", MainGroup(Cn, Gc))
                Run(Cn, "update brmas set br_accod = @ac where br_cod = @cod", "ac", Ac, "cod", Cod)
            End If
        End Using
        Return Cod
    End Function

    ''' <summary>The business unit of that code; an empty table when there is none.</summary>
    Public Function fvGetBunit(ByVal sConnStr As String, ByVal sCode As Integer) As DataSet
        Return GetDataSet(sConnStr, "select bu_cod, bu_nm, bu_ad1, bu_ad2, bu_ad3 from bunit where bu_cod = @code", "code", sCode)
    End Function

    ''' <summary>Adds or (when the code exists) updates a business unit from a serialised ClassBranch (Bucode, Bunm, Buad1-3).</summary>
    Public Function fbAddBUnit(ByVal Ts As String, ByVal sCons As String) As Boolean
        Try
            Dim X As New XmlData(Ts)
            If X.Int("Bucode") = 0 Then Return False
            Dim Pars() As Object = {"cod", X.Int("Bucode"), "nm", X.Text("Bunm"), "ad1", X.Text("Buad1"), "ad2", X.Text("Buad2"), "ad3", X.Text("Buad3")}
            Using Cn As NpgsqlConnection = Connect(sCons)
                If Run(Cn, "update bunit set bu_nm = @nm, bu_ad1 = @ad1, bu_ad2 = @ad2, bu_ad3 = @ad3 where bu_cod = @cod", Pars) = 0 Then
                    Run(Cn, "insert into bunit (bu_cod, bu_nm, bu_ad1, bu_ad2, bu_ad3) values (@cod, @nm, @ad1, @ad2, @ad3)", Pars)
                End If
            End Using
            Return True
        Catch ex As Exception
            Console.Error.WriteLine("fbAddBUnit: " & ex.Message)
            Return False
        End Try
    End Function

    ' ---- salesmen ----

    ''' <summary>The salesman of that code (ClassSalesManFn reads crm_*); an empty table when there is none.</summary>
    Public Function fvGetSalesManMas(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sCons, "select rm_id as crm_id, rm_cod as crm_cod, rm_nm as crm_nm, rm_sf as crm_sf, rm_password as crm_password " &
            "from repmas where rm_cod = @code", "code", Trim(sCode))
    End Function

    ''' <summary>Adds or (when the code exists) updates a salesman from a serialised ClassSalesMan.</summary>
    Public Function fbAddSalesMan(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As Boolean
        Try
            Dim X As New XmlData(Ts)
            If X.Text("CRM_COD") = "" Then Return False
            Dim Pars() As Object = {"cod", X.Text("CRM_COD"), "nm", X.Text("CRM_NM"), "sf", X.Text("CRM_SF"), "pwd", X.Text("CRM_PASSWORD")}
            Using Cn As NpgsqlConnection = Connect(sCons)
                If Run(Cn, "update repmas set rm_nm = @nm, rm_sf = @sf, rm_password = @pwd where rm_cod = @cod", Pars) = 0 Then
                    Run(Cn, "insert into repmas (rm_cod, rm_nm, rm_sf, rm_password) values (@cod, @nm, @sf, @pwd)", Pars)
                End If
            End Using
            Return True
        Catch ex As Exception
            Console.Error.WriteLine("fbAddSalesMan: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>Deletes a salesman that no account names (ad_rc); 1 when one does.</summary>
    Public Function fiDeleteSalesManMas(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As Short
        Using Cn As NpgsqlConnection = Connect(sCons)
            If Used(Cn, "acaddress", "ad_rc", Trim(sCode)) Then Return 1
            Run(Cn, "delete from repmas where rm_cod = @cod", "cod", Trim(sCode))
            Return 0
        End Using
    End Function

    ' ---- customers and suppliers: accounts under the settings' sundry debtors / creditors group ----

    ''' <summary>A code not yet used: the group's code and the next number.</summary>
    Private Function NewAccountCode(ByVal Cn As NpgsqlConnection, ByVal Group As String) As String
        Dim N As Integer = CInt(Scalar(Cn, "select coalesce(max(ac_id), 0) + 1 from acmas"))
        Do While Scalar(Cn, "select 1 from acmas where ac_cod = @cod", "cod", Group & N) IsNot Nothing
            N += 1
        Loop
        Return Group & N
    End Function

    ''' <summary>The settings' capital, current assets or current liabilities group that is above Group.</summary>
    Private Function MainGroup(ByVal Cn As NpgsqlConnection, ByVal Group As String) As String
        Dim Chain As List(Of String) = GroupChain(Cn, Group)
        Using Cmd As NpgsqlCommand = Command(Cn, "select sy_capgc::text, sy_curassgc::text, sy_curliagc::text from sysc limit 1", New Object() {})
            Using Rd As NpgsqlDataReader = Cmd.ExecuteReader()
                If Rd.Read() Then
                    For i As Integer = 0 To 2
                        If Not Rd.IsDBNull(i) AndAlso Chain.Contains(UCase(Trim(Rd.GetString(i)))) Then Return Trim(Rd.GetString(i))
                    Next
                End If
            End Using
        End Using
        Return ""
    End Function

    ''' <summary>
    ''' Adds a customer (Cusmas): a new account under the settings' sundry debtors group (sy_sd), with
    ''' a new code, its address, registration number, salesman and phone.
    ''' </summary>
    Public Function fbAddCusmas(ByVal sCons As String, ByVal Cuname As String, ByVal Cuad1 As String, ByVal Cuad2 As String, ByVal Cuad3 As String, ByVal Place As String, ByVal Stno As String, ByVal Salesmancode As String, ByVal Phone As String) As Boolean
        Try
            If Trim(Cuname) = "" Then Return False
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    Dim Gc As String = Trim(CStr(Scalar(Cn, "select sy_sd::text from sysc limit 1")))
                    Dim Acid As Object = Command(Cn, "insert into acmas (ac_cod, ac_nm, ac_pl, ac_gc, ac_grid, ac_typ, ac_untyp, ac_maingc, ac_seq, " &
                        "ac_vat, ac_gstper, ac_cgstac, ac_sgstac, ac_igstac) values (@cod, @nm, @pl, @gc, (select gr_id from groupmas where gr_cod = @gc), " &
                        "1, 'SD', @maingc, 0, 0, 0, '', '', '') returning ac_id",
                        New Object() {"cod", NewAccountCode(Cn, Gc), "nm", Trim(Cuname), "pl", Trim(Place), "gc", Gc, "maingc", MainGroup(Cn, Gc)}).ExecuteScalar()
                    Run(Cn, "insert into acaddress (ad_acid, ad_ad1, ad_ad2, ad_ad3, ad_stno, ad_rc, ad_ph, ad_crllimit, ad_crp, ad_dis, ad_ftyp, ad_deatyp) " &
                        "values (@id, @ad1, @ad2, @ad3, @stno, @rc, @ph, 0, 0, 0, 0, 0)", "id", Acid, "ad1", Trim(Cuad1), "ad2", Trim(Cuad2),
                        "ad3", Trim(Cuad3), "stno", Trim(Stno), "rc", Trim(Salesmancode), "ph", Trim(Phone))
                    Tr.Commit()
                End Using
            End Using
            Return True
        Catch ex As Exception
            Console.Error.WriteLine("fbAddCusmas: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Adds or updates a supplier (Supmas) from a serialised ClassAcmas, as fbAddAcmas does; a blank
    ''' Accod gets a new code under its group. Answers the code, or "" when nothing was saved.
    ''' </summary>
    Public Function fbAddSupmas(ByVal sCons As String, ByVal Xsl As String) As String
        Dim Doc As New XmlDocument
        Doc.LoadXml(Xsl)
        Dim Cod As XmlNode = Nothing
        For Each N As XmlNode In Doc.DocumentElement.ChildNodes
            If String.Equals(N.LocalName, "Accod", StringComparison.OrdinalIgnoreCase) Then Cod = N
        Next
        If Cod Is Nothing Then
            Cod = Doc.CreateElement("Accod")
            Doc.DocumentElement.AppendChild(Cod)
        End If
        If Trim(Cod.InnerText) = "" Then
            Using Cn As NpgsqlConnection = Connect(sCons)
                Cod.InnerText = NewAccountCode(Cn, New XmlData(Xsl).Text("AcGc"))
            End Using
        End If
        If fbAddAcmas(sCons, Doc.OuterXml) Then Return Trim(Cod.InnerText)
        Return ""
    End Function

    ' ---- profit centres ----

    ''' <summary>The profit centre of that code; an empty table when there is none.</summary>
    Public Function fvGet_PROFIT(ByVal sConnStr As String, ByVal sCode As String) As DataSet
        Return GetDataSet(sConnStr, "select pr_id, pr_cod, pr_nm, pr_sn from profit where pr_cod = @code", "code", Trim(sCode))
    End Function

    ''' <summary>Adds or (when the code exists) updates a profit centre from a serialised ClassPrmas.</summary>
    Public Function fbAdd_PROFIT(ByVal Ts As String, ByVal sCons As String) As Boolean
        Try
            Dim X As New XmlData(Ts)
            If X.Text("Prcod") = "" Then Return False
            Dim Pars() As Object = {"cod", X.Text("Prcod"), "nm", X.Text("Prnm"), "sn", X.Int("Prsn")}
            Using Cn As NpgsqlConnection = Connect(sCons)
                If Run(Cn, "update profit set pr_nm = @nm, pr_sn = @sn where pr_cod = @cod", Pars) = 0 Then
                    Run(Cn, "insert into profit (pr_cod, pr_nm, pr_sn) values (@cod, @nm, @sn)", Pars)
                End If
            End Using
            Return True
        Catch ex As Exception
            Console.Error.WriteLine("fbAdd_PROFIT: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>Deletes a profit centre that no ledger line names (le_prid); 1 when one does.</summary>
    Public Function fiDel_PROFIT(ByVal sCons As String, ByVal sCode As String) As Short
        Using Cn As NpgsqlConnection = Connect(sCons)
            Dim Id As Object = Scalar(Cn, "select pr_id from profit where pr_cod = @cod", "cod", Trim(sCode))
            If Id Is Nothing Then Return 0
            If Used(Cn, "ledger", "le_prid", Id) Then Return 1
            Run(Cn, "delete from profit where pr_id = @id", "id", Id)
            Return 0
        End Using
    End Function

    ' ---- narrations ----

    ''' <summary>The narration of that code; an empty table when there is none.</summary>
    Public Function fvGetNarmas(ByVal sConnStr As String, ByVal sCode As String) As DataSet
        Return GetDataSet(sConnStr, "select nm_cod, nm_nm from narm where nm_cod = @code", "code", Trim(sCode))
    End Function

    ''' <summary>Adds or (when the code exists) updates a narration from a serialised ClassNMmas.</summary>
    Public Function fbAdd_NARM(ByVal Ts As String, ByVal sCons As String) As Boolean
        Try
            Dim X As New XmlData(Ts)
            If X.Text("NMcod") = "" Then Return False
            Dim Pars() As Object = {"cod", X.Text("NMcod"), "nm", X.Text("NMnm")}
            Using Cn As NpgsqlConnection = Connect(sCons)
                If Run(Cn, "update narm set nm_nm = @nm where nm_cod = @cod", Pars) = 0 Then
                    Run(Cn, "insert into narm (nm_cod, nm_nm) values (@cod, @nm)", Pars)
                End If
            End Using
            Return True
        Catch ex As Exception
            Console.Error.WriteLine("fbAdd_NARM: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>Deletes a narration; 1 when it was deleted, 0 when there was none (no other table names narrations by code).</summary>
    Public Function fiDel_NARM(ByVal sCons As String, ByVal sCode As String) As Short
        Return CShort(Execute(sCons, "delete from narm where nm_cod = @code", "code", Trim(sCode)))
    End Function

    ' ---- currencies ----

    ''' <summary>The currency of that code (ClassAcmasFn.GetCurrency reads c_nm, c_rate, c_decpos); an empty table when there is none.</summary>
    Public Function fvGetCurrencyMas(ByVal C As String, ByVal sCode As Integer) As DataSet
        Return GetDataSet(C, "select c_cod, c_nm, c_rate, c_decpos, c_base from currencymas where c_cod = @code", "code", sCode)
    End Function

    ''' <summary>Adds or (when the code exists) updates a currency from the one-row table CurrencyMas writes (C_COD, C_NM, C_RATE, C_DECPOS).</summary>
    Public Function fbADDCURRENCY(ByVal Ts As String, ByVal sC As String) As Boolean
        Try
            Dim Doc As New XmlDocument
            Doc.LoadXml(Ts)
            Dim X As New XmlData(Doc.DocumentElement.SelectSingleNode("*").OuterXml)
            If X.Int("C_COD") = 0 Then Return False
            Dim Pars() As Object = {"cod", X.Int("C_COD"), "nm", X.Text("C_NM"), "rate", X.Num("C_RATE"), "decpos", X.Int("C_DECPOS")}
            Using Cn As NpgsqlConnection = Connect(sC)
                If Run(Cn, "update currencymas set c_nm = @nm, c_rate = @rate, c_decpos = @decpos where c_cod = @cod", Pars) = 0 Then
                    Run(Cn, "insert into currencymas (c_cod, c_nm, c_rate, c_decpos, c_base) values (@cod, @nm, @rate, @decpos, 0)", Pars)
                End If
            End Using
            Return True
        Catch ex As Exception
            Console.Error.WriteLine("fbADDCURRENCY: " & ex.Message)
            Return False
        End Try
    End Function

    ' ---- locations ----

    ''' <summary>The location of that code (ClassLocationFn reads loc_id, loc_cod, loc_nm; the search reads l_no, l_des).</summary>
    Public Function fvGetLocation(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sCons, "select l_id as loc_id, l_no as loc_cod, l_des as loc_nm from location where l_no = @code", "code", Trim(sCode))
    End Function

    ''' <summary>Adds or (when the code exists) updates a location from a serialised ClassLocation; answers its code, "" when nothing was saved.</summary>
    Public Function fbAddLOCATION(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As String
        Dim X As New XmlData(Ts)
        If X.Text("Loccod") = "" Then Return ""
        Dim Pars() As Object = {"cod", X.Text("Loccod"), "nm", X.Text("Locnm")}
        Using Cn As NpgsqlConnection = Connect(sCons)
            If Run(Cn, "update location set l_des = @nm where l_no = @cod", Pars) = 0 Then
                Run(Cn, "insert into location (l_no, l_des) values (@cod, @nm)", Pars)
            End If
        End Using
        Return X.Text("Loccod")
    End Function

    ' ---- delivery men ----

    ''' <summary>The delivery man of that code; an empty table when there is none.</summary>
    Public Function fvGetDelmas(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sCons, "select dm_id, dm_cod, dm_nm, dm_mob from delmas where dm_cod = @code", "code", Trim(sCode))
    End Function

    ''' <summary>Adds or (when the code exists) updates a delivery man from a serialised ClassDelmas.</summary>
    Public Function fbAddDELMAS(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As Boolean
        Try
            Dim X As New XmlData(Ts)
            If X.Text("DMCOD") = "" Then Return False
            Dim Pars() As Object = {"cod", X.Text("DMCOD"), "nm", X.Text("DMNM"), "mob", X.Text("DMMOB")}
            Using Cn As NpgsqlConnection = Connect(sCons)
                If Run(Cn, "update delmas set dm_nm = @nm, dm_mob = @mob where dm_cod = @cod", Pars) = 0 Then
                    Run(Cn, "insert into delmas (dm_cod, dm_nm, dm_mob) values (@cod, @nm, @mob)", Pars)
                End If
            End Using
            Return True
        Catch ex As Exception
            Console.Error.WriteLine("fbAddDELMAS: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>Deletes a delivery man that no sales bill names (sh_dmcod); 1 when one does.</summary>
    Public Function fiDeleteDelMas(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As Short
        Using Cn As NpgsqlConnection = Connect(sCons)
            If Used(Cn, "salhead", "sh_dmcod", Trim(sCode)) Then Return 1
            Run(Cn, "delete from delmas where dm_cod = @cod", "cod", Trim(sCode))
            Return 0
        End Using
    End Function
End Class
End Namespace
