' Stand-in for the DBService web service: the web methods of the product masters (ClassProductFn,
' ClassProcatFn, ClassCompanyFn, ClassGenericFn, ClassPTxMasFn, ClassStockFn, ClassBarcodeFn) and
' of the screens that call the service for them (ProctMaster, RackNRate, ProductSubCat, PtaxMaster,
' BarcodeForm), GRN Entry's product panel, Product Info's purchase and sales tabs, and the copy of a
' product to the firms linked in updmas. A delete answers 1 when the record is in use and was kept, as the screens read it.
Imports System.Xml
Imports Npgsql

Namespace allaNia.DBService
Partial Public Class DBService

    ''' <summary>The rows of a DataTable.WriteXml document (DocumentElement/Table), each as XmlData.</summary>
    Private Shared Function TableRows(ByVal Xml As String) As List(Of XmlData)
        Dim Rows As New List(Of XmlData)
        If Trim(Xml) = "" Then Return Rows
        Dim Doc As New XmlDocument
        Doc.LoadXml(Xml)
        For Each N As XmlNode In Doc.DocumentElement.ChildNodes
            If TypeOf N Is XmlElement AndAlso N.HasChildNodes Then Rows.Add(New XmlData(N.OuterXml))
        Next
        Return Rows
    End Function

    ''' <summary>The next numeric product code: one above the highest code made of digits alone.</summary>
    Public Function fSGetNewpmcode(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As String
        Using Cn As NpgsqlConnection = Connect(sCons)
            Return CStr(Scalar(Cn, "select (coalesce(max(pm_cod::text::numeric), 0) + 1)::text from promas where pm_cod ~ '^[0-9]{1,18}$'"))
        End Using
    End Function

    ''' <summary>The product of that code; an empty table when there is none.</summary>
    Public Function fvGetProMas(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sCons, "select * from promas where pm_cod = @code", "code", Trim(sCode))
    End Function

    ''' <summary>The product's extra barcodes (PS_BARCODE).</summary>
    Public Function fvGetprosub(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sCons, "select ps_pmcod, ps_barcode from prosub where ps_pmcod = @code order by ps_id", "code", Trim(sCode))
    End Function

    ''' <summary>
    ''' Product Info's G.P: each sale of product Pmcod (bills not cancelled), by date: SD_DT, sd_no, SD_qty
    ''' (loose units) and SD_bUN (the line's pack), SALVAL (its value after discount) and RCTVAL (its
    ''' cost), valued as the GP reports value a line.
    ''' </summary>
    Public Function fvGetProGpQuery(ByVal Scon As String, ByVal Pmcod As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(Scon, "select d.sd_dt as ""SD_DT"", d.sd_no, d.sd_qty as ""SD_qty"", coalesce(nullif(d.sd_bun, 0), 1) as ""SD_bUN"", " &
            LineValue & " as ""SALVAL"", " & LineCost & " as ""RCTVAL"" from saldet d join salhead h on h.sh_id = d.sd_shid " &
            "where d.sd_pc = @pc and coalesce(h.sh_flg, '') <> 'C' order by d.sd_dt, d.sd_id", "pc", Trim(Pmcod))
    End Function

    ''' <summary>
    ''' The product code that a typed code or barcode stands for: a product code, the product's
    ''' barcode, one of its extra barcodes, or a stock batch's barcode or company barcode (then
    ''' Stid is that batch, else 0: the batch of the code typed before is not kept). A code that is
    ''' none of these comes back as it was given.
    ''' </summary>
    Public Function FsGetBarcode(ByVal sCons As String, ByVal Code As String, ByRef Stid As Double, ByVal Brcod As String, ByRef Copt As String,
                                 ByVal wusr As String, ByVal wpwd As String) As String
        Dim C As String = Trim(Code)
        Stid = 0
        If C = "" Then Return ""
        Using Cn As NpgsqlConnection = Connect(sCons)
            Dim Pm As Object = Scalar(Cn, "select pm_cod from promas where pm_cod = @c", "c", C)
            If Pm Is Nothing Then Pm = Scalar(Cn, "select pm_cod from promas where pm_barcode = @c order by pm_id limit 1", "c", C)
            If Pm Is Nothing Then Pm = Scalar(Cn, "select ps_pmcod from prosub where ps_barcode = @c order by ps_id limit 1", "c", C)
            If Pm IsNot Nothing Then Return CStr(Pm)
            Using Cmd As NpgsqlCommand = Command(Cn, "select st_cod, st_id from stomas where (st_barcode = @c or st_mbarcode = @c) " &
                    "and (@br = '' or st_brcod = @br) order by st_id desc limit 1", New Object() {"c", C, "br", Trim(Brcod)})
                Using Rd As NpgsqlDataReader = Cmd.ExecuteReader()
                    If Rd.Read() Then
                        Stid = Rd.GetInt32(1)
                        Return Rd.GetString(0)
                    End If
                End Using
            End Using
        End Using
        Return C
    End Function

    ''' <summary>
    ''' Adds or (when the code exists) updates a product from the Product Master's one-row table
    ''' (DocumentElement/Table with the CPM_ columns). "1" when saved, else the reason.
    ''' </summary>
    Public Function fbAddProMasXML(ByVal Ts As String, ByVal sCons As String, ByVal Editdata As Integer, ByVal Code As String,
                                   ByVal wusr As String, ByVal wpwd As String) As String
        Try
            Dim Rows As List(Of XmlData) = TableRows(Ts)
            If Rows.Count = 0 Then Return "No product given"
            Dim X As XmlData = Rows(0)
            Dim Cod As String = X.Text("CPM_COD")
            If Cod = "" Then Cod = Trim(Code)
            If Cod = "" Then Return "Product code is blank"
            Dim Pars() As Object = {"cod", Cod, "nm", X.Text("CPM_NM"), "llnm", X.Text("CPM_LLNM"), "cc", X.Text("CPM_CC"),
                "un", X.Num("CPM_UN"), "stl", X.Num("CPM_STL"), "prt", X.Num("CPM_PRT"), "srt", X.Num("CPM_SRT"),
                "crt", X.Num("CPM_CRT"), "wrt", X.Num("CPM_WRT"), "rck", X.Text("CPM_RCK"), "saaccod", X.Text("CPM_SAACCOD"),
                "sraccod", X.Text("CPM_SRACCOD"), "puaccod", X.Text("CPM_PUACCOD"), "praccod", X.Text("CPM_PRACCOD"),
                "igstsac", X.Text("CPM_IGSTSAC"), "igstsrac", X.Text("CPM_IGSTSRAC"), "igstpuac", X.Text("CPM_IGSTPUAC"),
                "igstprac", X.Text("CPM_IGSTPRAC"), "ptax", X.Num("CPM_PTAX"), "tps", X.Num("CPM_TPS"), "ig", X.Text("CPM_IG"),
                "hsn", X.Text("CPM_HSN"), "p1", X.Text("CPM_P1"), "q1", X.Num("CPM_Q1"), "p2", X.Text("CPM_P2"), "q2", X.Num("CPM_Q2"),
                "uom", X.Text("CPM_UOM"), "nrt", X.Num("CPM_NRT"), "barcode", X.Text("CPM_BARCODE"), "inv", X.Int("CPM_INV"),
                "oqty", X.Num("CPM_OQTY"), "tfrl", X.Num("CPM_TFRL"), "tfrq", X.Num("CPM_TFRQ"), "mrp", X.Num("CPM_MRP"),
                "sg", X.Text("CPM_SG"), "kgs", X.Num("CPM_KGS"), "pac", X.Text("CPM_PAC"), "rm", X.Num("CPM_RM"),
                "dept", X.Text("CPM_DEPT"), "subcat", X.Text("CPM_SUBCAT"), "qtyprompt", X.Int("CPM_QTYPROMPT"),
                "cmid", X.Int("CPM_CMID"), "grid", X.Int("CPM_GRID"), "sgid", X.Int("CPM_SGID"), "subcatid", X.Int("CPM_SUBCATID"),
                "inactive", X.Int("CPM_INACTIVE"), "sup", X.Text("CPM_SUP"), "country", X.Text("CPM_COUNTRY")}
            Using Cn As NpgsqlConnection = Connect(sCons)
                If Run(Cn, "update promas set pm_nm = @nm, pm_llnm = @llnm, pm_cc = @cc, pm_un = @un, pm_stl = @stl, pm_prt = @prt, " &
                        "pm_srt = @srt, pm_crt = @crt, pm_wrt = @wrt, pm_rck = @rck, pm_saaccod = @saaccod, pm_sraccod = @sraccod, " &
                        "pm_puaccod = @puaccod, pm_praccod = @praccod, pm_igstsac = @igstsac, pm_igstsrac = @igstsrac, " &
                        "pm_igstpuac = @igstpuac, pm_igstprac = @igstprac, pm_ptax = @ptax, pm_tps = @tps, pm_ig = @ig, pm_hsn = @hsn, " &
                        "pm_p1 = @p1, pm_q1 = @q1, pm_p2 = @p2, pm_q2 = @q2, pm_uom = @uom, pm_nrt = @nrt, pm_barcode = @barcode, " &
                        "pm_inv = @inv, pm_oqty = @oqty, pm_tfrl = @tfrl, pm_tfrq = @tfrq, pm_mrp = @mrp, pm_sg = @sg, pm_kgs = @kgs, " &
                        "pm_pac = @pac, pm_rm = @rm, pm_dept = @dept, pm_subcat = @subcat, pm_qtyprompt = @qtyprompt, pm_cmid = @cmid, " &
                        "pm_grid = @grid, pm_sgid = @sgid, pm_subcatid = @subcatid, pm_inactive = @inactive, pm_sup = @sup, " &
                        "pm_country = @country where pm_cod = @cod", Pars) = 0 Then
                    Run(Cn, "insert into promas (pm_cod, pm_nm, pm_llnm, pm_cc, pm_un, pm_stl, pm_prt, pm_srt, pm_crt, pm_wrt, pm_rck, " &
                        "pm_saaccod, pm_sraccod, pm_puaccod, pm_praccod, pm_igstsac, pm_igstsrac, pm_igstpuac, pm_igstprac, pm_ptax, " &
                        "pm_tps, pm_ig, pm_hsn, pm_p1, pm_q1, pm_p2, pm_q2, pm_uom, pm_nrt, pm_barcode, pm_inv, pm_oqty, pm_tfrl, " &
                        "pm_tfrq, pm_mrp, pm_sg, pm_kgs, pm_pac, pm_rm, pm_dept, pm_subcat, pm_qtyprompt, pm_cmid, pm_grid, pm_sgid, " &
                        "pm_subcatid, pm_inactive, pm_sup, pm_country) values (@cod, @nm, @llnm, @cc, @un, @stl, @prt, @srt, @crt, " &
                        "@wrt, @rck, @saaccod, @sraccod, @puaccod, @praccod, @igstsac, @igstsrac, @igstpuac, @igstprac, @ptax, @tps, " &
                        "@ig, @hsn, @p1, @q1, @p2, @q2, @uom, @nrt, @barcode, @inv, @oqty, @tfrl, @tfrq, @mrp, @sg, @kgs, @pac, @rm, " &
                        "@dept, @subcat, @qtyprompt, @cmid, @grid, @sgid, @subcatid, @inactive, @sup, @country)", Pars)
                End If
            End Using
            Return "1"
        Catch ex As Exception
            Console.Error.WriteLine("fbAddProMasXML: " & ex.Message)
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Deletes the product with its barcodes and racks. 1 (and nothing deleted) when stock batches
    ''' of the product exist.
    ''' </summary>
    Public Function fiDeleteProdmas(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As Short
        Using Cn As NpgsqlConnection = Connect(sCons)
            If Scalar(Cn, "select 1 from stomas where st_cod = @code limit 1", "code", Trim(sCode)) IsNot Nothing Then Return 1
            Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                Run(Cn, "delete from prosub where ps_pmcod = @code", "code", Trim(sCode))
                Run(Cn, "delete from brack where bk_pmcod = @code", "code", Trim(sCode))
                Run(Cn, "delete from promas where pm_cod = @code", "code", Trim(sCode))
                Tr.Commit()
            End Using
        End Using
        Return 0
    End Function

    ''' <summary>Other company databases to copy masters into (none on a single server).</summary>
    Public Function fvGetUPDMASall(ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sCons, "select m_url, m_firmcod as ""M_FIRMCOD"", m_yearcod as ""M_YEARCOD"" from updmas order by m_id")
    End Function

    ''' <summary>The company (brand) of that code.</summary>
    Public Function fvGetComMas(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sCons, "select cm_id, cm_cod, cm_nm, cm_sf, cm_rck, cm_loc from commas where cm_cod = @code", "code", Trim(sCode))
    End Function

    ''' <summary>The group of that code.</summary>
    Public Function fvGetGenmas(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sCons, "select ge_id, ge_cod, ge_nm, ge_ol, ge_gc, ge_sch from genmas where ge_cod = @code", "code", Trim(sCode))
    End Function

    ''' <summary>The sub group of that code with its rate percentages.</summary>
    Public Function fvGetProCatmas(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sCons, "select sg_id, sg_cod, sg_nm, sg_rper, sg_wper, sg_cper, sg_nper from sgroup where sg_cod = @code",
            "code", Trim(sCode))
    End Function

    ''' <summary>The sub category of that code (Table) and its barcodes (Table1, BS_BARCODE).</summary>
    Public Function fvGetSUBCAT(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sCons, "select sc_id, sc_cod, sc_nm from subcat where sc_cod = @code; " &
            "select bs_barcode from subcatbarcode join subcat on sc_id = bs_scid where sc_cod = @code order by bs_id", "code", Trim(sCode))
    End Function

    ''' <summary>
    ''' Adds or (when the code exists) updates a sub category from a serialised ClassProcat, and puts
    ''' its barcodes (BS: DocumentElement/Table/BARCODE) in place of the old ones. "1" when saved.
    ''' </summary>
    Public Function fbAddProSUBCatmas(ByVal Ts As String, ByVal BS As String, ByVal sCons As String, ByVal EditData As Integer,
                                      ByVal wusr As String, ByVal wpwd As String) As String
        Try
            Dim X As New XmlData(Ts)
            If X.Text("CSC_COD") = "" Then Return "Code is blank"
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    Dim Id As Object = Scalar(Cn, "select sc_id from subcat where sc_cod = @cod", "cod", X.Text("CSC_COD"))
                    If Id Is Nothing Then
                        Id = Command(Cn, "insert into subcat (sc_cod, sc_nm) values (@cod, @nm) returning sc_id",
                            New Object() {"cod", X.Text("CSC_COD"), "nm", X.Text("CSC_NM")}).ExecuteScalar()
                    Else
                        Run(Cn, "update subcat set sc_nm = @nm where sc_id = @id", "nm", X.Text("CSC_NM"), "id", Id)
                    End If
                    Run(Cn, "delete from subcatbarcode where bs_scid = @id", "id", Id)
                    For Each R As XmlData In TableRows(BS)
                        If R.Text("BARCODE") <> "" Then
                            Run(Cn, "insert into subcatbarcode (bs_scid, bs_barcode) values (@id, @bc)", "id", Id, "bc", R.Text("BARCODE"))
                        End If
                    Next
                    Tr.Commit()
                End Using
            End Using
            Return "1"
        Catch ex As Exception
            Console.Error.WriteLine("fbAddProSUBCatmas: " & ex.Message)
            Return ex.Message
        End Try
    End Function

    Private Const PtxColumns As String = "tx_cod, tx_nm, tx_per, tx_sacod, tx_srcod, tx_pucod, tx_prcod, tx_sgstac, tx_cgstac, tx_igstac, " &
        "tx_sgstpuac, tx_cgstpuac, tx_igstpuac, tx_sgstsrac, tx_cgstsrac, tx_igstsrac, tx_sgstprac, tx_cgstprac, tx_igstprac, " &
        "tx_igstsaac, tx_igstpustac, tx_igstsrstac, tx_igstprstac, tx_ast1des, tx_ast2des, tx_ast1per, tx_ast2per"

    ''' <summary>The tax of that percentage.</summary>
    Public Function fvGetPTxmas(ByVal sCons As String, ByVal sCode As Double, ByVal wsname As String, ByVal Wspwd As String) As DataSet
        Return GetDataSet(sCons, "select tx_id, " & PtxColumns & " from ptxmas where tx_per = @per", "per", sCode)
    End Function

    ''' <summary>Adds or (when the percentage exists) updates a tax from a serialised ClassPTxmas.</summary>
    Public Function fbAddPTxmas(ByVal Ts As String, ByVal sCons As String, ByVal wsname As String, ByVal wspwd As String) As Boolean
        Try
            Dim X As New XmlData(Ts)
            Dim Pars() As Object = {"cod", X.Text("TxCod"), "nm", X.Text("Txnm"), "per", X.Num("Txper"), "sacod", X.Text("Txsacod"),
                "srcod", X.Text("TxSrcod"), "pucod", X.Text("TxPucod"), "prcod", X.Text("TxPrcod"), "sgstac", X.Text("Sgstac"),
                "cgstac", X.Text("Cgstac"), "igstac", X.Text("Igstac"), "sgstpuac", X.Text("SgstPuac"), "cgstpuac", X.Text("CgstPUac"),
                "igstpuac", X.Text("IgstPUac"), "sgstsrac", X.Text("SgstSrac"), "cgstsrac", X.Text("CgstSrac"),
                "igstsrac", X.Text("Igstsrac"), "sgstprac", X.Text("SgstPrac"), "cgstprac", X.Text("CgstPrac"),
                "igstprac", X.Text("IgstPrAC"), "igstsaac", X.Text("IgstSaAc"), "igstpustac", X.Text("IgstPUStac"),
                "igstsrstac", X.Text("IgstSrstac"), "igstprstac", X.Text("IgstPrStac"), "ast1des", X.Text("Txast1des"),
                "ast2des", X.Text("Txast2des"), "ast1per", X.Num("Txast1per"), "ast2per", X.Num("TxAst2per")}
            Dim Names() As String = Split(PtxColumns, ", ")
            Using Cn As NpgsqlConnection = Connect(sCons)
                If Run(Cn, "update ptxmas set " & String.Join(", ", Array.ConvertAll(Names, Function(N) N & " = @" & Mid(N, 4))) &
                        " where tx_per = @per", Pars) = 0 Then
                    Run(Cn, "insert into ptxmas (" & PtxColumns & ") values (" &
                        String.Join(", ", Array.ConvertAll(Names, Function(N) "@" & Mid(N, 4))) & ")", Pars)
                End If
            End Using
            Return True
        Catch ex As Exception
            Console.Error.WriteLine("fbAddPTxmas: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>Deletes the tax of that percentage; 1 (and nothing deleted) when products carry it.</summary>
    Public Function fiDeletePTxmas(ByVal sCons As String, ByVal sCode As Double, ByVal wsname As String, ByVal wspwd As String) As Short
        Using Cn As NpgsqlConnection = Connect(sCons)
            If Scalar(Cn, "select 1 from promas where pm_tps = @per limit 1", "per", sCode) IsNot Nothing Then Return 1
            Run(Cn, "delete from ptxmas where tx_per = @per", "per", sCode)
        End Using
        Return 0
    End Function

    ''' <summary>The product's stock in the branch (all branches when BRCODE is blank) as cst_tstqty.</summary>
    Public Function fvGetTotStoQtyoneproduct(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String,
                                             ByVal BRCODE As String) As DataSet
        Return GetDataSet(sCons, "select coalesce(sum(st_qty), 0) as cst_tstqty from stomas where st_cod = @code and (@br = '' or st_brcod = @br)",
            "code", Trim(sCode), "br", Trim(BRCODE))
    End Function

    ''' <summary>The product's stock batches with the supplier's name (SU_NM); RsDet is left as sent.</summary>
    Public Function fvGetStomas(ByVal sCons As String, ByVal sCode As String, ByRef RsDet As DataSet, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sCons, "select st_id, st_cod, st_pmid, st_brcod, st_god, st_qty, st_prt, st_nrt, st_srt, st_crt, st_wrt, st_mrp, " &
            "st_tps, st_ptax, st_fq, st_repl, st_rqty, st_rn, to_char(st_bdt, 'DD/MM/YYYY') as st_bdt, to_char(st_dt, 'DD/MM/YYYY') as st_dt, " &
            "st_sup, ac_nm as su_nm, st_flg, st_sho, st_barcode, st_mbarcode, st_vn, st_exp, st_bn, st_brcod as ""BRANCH"" " &
            "from stomas left join acmas on ac_id = st_suid where st_cod = @code order by st_id", "code", Trim(sCode))
    End Function

    ''' <summary>The product's stock by branch (ST_BRCOD, BR_NM, ST_QTY).</summary>
    Public Function fvGetSTOCKINFO(ByVal sCons As String, ByVal Code As String, ByVal Wusr As String, ByVal Wpwd As String) As DataSet
        Return GetDataSet(sCons, "select st_brcod as ""ST_BRCOD"", max(br_nm) as ""BR_NM"", sum(coalesce(st_qty, 0)) as ""ST_QTY"" " &
            "from stomas left join brmas on br_cod = st_brcod where st_cod = @code group by st_brcod order by st_brcod", "code", Trim(Code))
    End Function

    ''' <summary>Writes back the editable cells of one stock batch of the product.</summary>
    Public Function fbEditStomas(ByVal God As String, ByVal Srt As Double, ByVal Mrp As Double, ByVal Tps As Double, ByVal Ptax As Double,
                                 ByVal Flg As String, ByVal Id As Double, ByVal Cod As String, ByVal sCons As String, ByVal mbarcode As String,
                                 ByVal crt As Double, ByVal wrt As Double, ByVal wusr As String, ByVal wpwd As String) As Boolean
        Return Execute(sCons, "update stomas set st_god = @god, st_srt = @srt, st_mrp = @mrp, st_tps = @tps, st_ptax = @ptax, st_flg = @flg, " &
            "st_mbarcode = @mbarcode, st_crt = @crt, st_wrt = @wrt where st_id = @id and st_cod = @cod",
            "god", Trim(God), "srt", Srt, "mrp", Mrp, "tps", Tps, "ptax", Ptax, "flg", Trim(Flg), "mbarcode", Trim(mbarcode),
            "crt", crt, "wrt", wrt, "id", CInt(Id), "cod", Trim(Cod)) > 0
    End Function

    ''' <summary>
    ''' The product's rack in each branch (BR_COD, BR_ID, BR_NM, BK_RACKNO, BK_ID); only that branch
    ''' when Brcod is given.
    ''' </summary>
    Public Function GetRack(ByVal SConnstr As String, ByVal CODE As String, ByVal Brcod As String, ByVal Ct As String) As DataSet
        Return GetDataSet(SConnstr, "select br_cod as ""BR_COD"", br_id as ""BR_ID"", br_nm as ""BR_NM"", bk_rackno as ""BK_RACKNO"", " &
            "bk_id as ""BK_ID"" from brmas left join brack on bk_brcod = br_cod and bk_pmcod = @code where (@br = '' or br_cod = @br) order by br_cod",
            "code", Trim(CODE), "br", Trim(Brcod))
    End Function

    ''' <summary>Puts the rack numbers of the Product Master's rack grid (CBK_ columns) in place for the product.</summary>
    Public Function UPDATE_RACK(ByVal Xs As String, ByVal USR As String, ByVal CODE As String, ByVal ID As Double, ByVal sCons As String,
                                ByVal wusr As String, ByVal wpwd As String) As Boolean
        Try
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    For Each R As XmlData In TableRows(Xs)
                        SetRack(Cn, Trim(CODE), CInt(ID), R.Text("CBK_BRCOD"), R.Int("CBK_BRID"), R.Text("CBK_RACKNO"), USR)
                    Next
                    Tr.Commit()
                End Using
            End Using
            Return True
        Catch ex As Exception
            Console.Error.WriteLine("UPDATE_RACK: " & ex.Message)
            Return False
        End Try
    End Function

    Private Shared Sub SetRack(ByVal Cn As NpgsqlConnection, ByVal Pmcod As String, ByVal Pmid As Integer, ByVal Brcod As String,
                               ByVal Brid As Integer, ByVal Rack As String, ByVal Usr As String)
        If Run(Cn, "update brack set bk_rackno = @rack, bk_usr = @usr where bk_pmcod = @pm and bk_brcod = @br",
                "rack", Rack, "usr", Usr, "pm", Pmcod, "br", Brcod) = 0 Then
            Run(Cn, "insert into brack (bk_pmid, bk_pmcod, bk_brid, bk_brcod, bk_rackno, bk_usr) values (@pmid, @pm, @brid, @br, @rack, @usr)",
                "pmid", Pmid, "pm", Pmcod, "brid", Brid, "br", Brcod, "rack", Rack, "usr", Usr)
        End If
    End Sub

    ''' <summary>
    ''' Rate and Rack Update: the product's rates and taxes, the same on its stock batches in the
    ''' branch, and its rack there. "1" when done, else the reason.
    ''' </summary>
    Public Function fsUpdateRateNRack(ByVal sCons As String, ByVal Brcod As String, ByVal Pmcod As String, ByVal Srt As String, ByVal Wrt As String,
                                      ByVal Crt As String, ByVal Tps As Double, ByVal Ptax As Double, ByVal Rack As String, ByVal Usr As String,
                                      ByVal MRP As Double, ByVal wusr As String, ByVal wpwd As String) As String
        Try
            Dim Pars() As Object = {"pm", Trim(Pmcod), "br", Trim(Brcod), "srt", Val(Srt), "wrt", Val(Wrt), "crt", Val(Crt), "tps", Tps,
                "ptax", Ptax, "mrp", MRP}
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    Dim Pmid As Object = Scalar(Cn, "select pm_id from promas where pm_cod = @pm", "pm", Trim(Pmcod))
                    If Pmid Is Nothing Then Return "Product " & Trim(Pmcod) & " not found"
                    Run(Cn, "update promas set pm_srt = @srt, pm_wrt = @wrt, pm_crt = @crt, pm_tps = @tps, pm_ptax = @ptax, pm_mrp = @mrp " &
                        "where pm_cod = @pm", Pars)
                    Run(Cn, "update stomas set st_srt = @srt, st_wrt = @wrt, st_crt = @crt, st_tps = @tps, st_ptax = @ptax, st_mrp = @mrp " &
                        "where st_cod = @pm and st_brcod = @br", Pars)
                    Dim Brid As Object = Scalar(Cn, "select br_id from brmas where br_cod = @br", "br", Trim(Brcod))
                    SetRack(Cn, Trim(Pmcod), CInt(Pmid), Trim(Brcod), If(Brid Is Nothing, 0, CInt(Brid)), Trim(Rack), Usr)
                    Tr.Commit()
                End Using
            End Using
            Return "1"
        Catch ex As Exception
            Console.Error.WriteLine("fsUpdateRateNRack: " & ex.Message)
            Return ex.Message
        End Try
    End Function

    ''' <summary>The rows of a barcode print layout (b_status, b_col, b_f1 .. b_f8).</summary>
    Public Function fvGetBarcodeFORM(ByVal sCons As String, ByVal sCode As String) As DataSet
        Return GetDataSet(sCons, "select b_status, b_col, b_f1, b_f2, b_f3, b_f4, b_f5, b_f6, b_f7, b_f8 from barcodeform " &
            "where b_cod = @code order by b_sno", "code", Trim(sCode))
    End Function

    ''' <summary>Puts the Barcode Format grid (Status, Col, Field1 .. Field8) in place of the layout's rows.</summary>
    Public Function fbAddBarcodform(ByVal Cod As String, ByVal Xs As String, ByVal sCons As String, ByVal Usr As String, ByVal Pwd As String) As Boolean
        Try
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    Run(Cn, "delete from barcodeform where b_cod = @cod", "cod", Trim(Cod))
                    Dim Sno As Integer = 0
                    For Each R As XmlData In TableRows(Xs)
                        Sno += 1
                        Run(Cn, "insert into barcodeform (b_cod, b_sno, b_status, b_col, b_f1, b_f2, b_f3, b_f4, b_f5, b_f6, b_f7, b_f8) " &
                            "values (@cod, @sno, @status, @col, @f1, @f2, @f3, @f4, @f5, @f6, @f7, @f8)",
                            "cod", Trim(Cod), "sno", Sno, "status", R.Text("Status"), "col", R.Int("Col"), "f1", R.Text("Field1"),
                            "f2", R.Text("Field2"), "f3", R.Text("Field3"), "f4", R.Text("Field4"), "f5", R.Text("Field5"),
                            "f6", R.Text("Field6"), "f7", R.Text("Field7"), "f8", R.Text("Field8"))
                    Next
                    Tr.Commit()
                End Using
            End Using
            Return True
        Catch ex As Exception
            Console.Error.WriteLine("fbAddBarcodform: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>Adds or (when the code exists) updates a company from a serialised ClassCompany.</summary>
    Public Function fbADD_COMMAS(ByVal Tj As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As Boolean
        Try
            Dim X As New XmlData(Tj)
            If X.Text("CCM_COD") = "" Then Return False
            Dim Pars() As Object = {"cod", X.Text("CCM_COD"), "nm", X.Text("CCM_NM"), "sf", X.Text("CCM_SF"), "rck", X.Text("CCM_RCK"),
                "loc", X.Text("CCM_LOC")}
            Using Cn As NpgsqlConnection = Connect(sCons)
                If Run(Cn, "update commas set cm_nm = @nm, cm_sf = @sf, cm_rck = @rck, cm_loc = @loc where cm_cod = @cod", Pars) = 0 Then
                    Run(Cn, "insert into commas (cm_cod, cm_nm, cm_sf, cm_rck, cm_loc) values (@cod, @nm, @sf, @rck, @loc)", Pars)
                End If
            End Using
            Return True
        Catch ex As Exception
            Console.Error.WriteLine("fbADD_COMMAS: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>Deletes the company of that code; 1 (and nothing deleted) when products name it.</summary>
    Public Function fiDeleteCommas(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As Short
        Using Cn As NpgsqlConnection = Connect(sCons)
            If Scalar(Cn, "select 1 from promas where pm_cc = @code limit 1", "code", Trim(sCode)) IsNot Nothing Then Return 1
            Run(Cn, "delete from commas where cm_cod = @code", "code", Trim(sCode))
        End Using
        Return 0
    End Function

    ''' <summary>Adds or (when the code exists) updates a group from a serialised ClassGeneric.</summary>
    Public Function fbAddGenmas(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As Boolean
        Try
            Dim X As New XmlData(Ts)
            If X.Text("cge_cod") = "" Then Return False
            Dim Pars() As Object = {"cod", X.Text("cge_cod"), "nm", X.Text("cge_nm"), "ol", X.Num("cge_ol"), "gc", X.Text("cge_gc"),
                "sch", X.Text("cge_sch")}
            Using Cn As NpgsqlConnection = Connect(sCons)
                If Run(Cn, "update genmas set ge_nm = @nm, ge_ol = @ol, ge_gc = @gc, ge_sch = @sch where ge_cod = @cod", Pars) = 0 Then
                    Run(Cn, "insert into genmas (ge_cod, ge_nm, ge_ol, ge_gc, ge_sch) values (@cod, @nm, @ol, @gc, @sch)", Pars)
                End If
            End Using
            Return True
        Catch ex As Exception
            Console.Error.WriteLine("fbAddGenmas: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>Deletes the group of that code; 1 (and nothing deleted) when products name it.</summary>
    Public Function fiDeleteGenmas(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As Short
        Using Cn As NpgsqlConnection = Connect(sCons)
            If Scalar(Cn, "select 1 from promas where pm_ig = @code limit 1", "code", Trim(sCode)) IsNot Nothing Then Return 1
            Run(Cn, "delete from genmas where ge_cod = @code", "code", Trim(sCode))
        End Using
        Return 0
    End Function

    ''' <summary>Adds or (when the code exists) updates a sub group from a serialised ClassProcat. "1" when saved.</summary>
    Public Function fbAddProCatmas(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As String
        Try
            Dim X As New XmlData(Ts)
            If X.Text("cCAT_cod") = "" Then Return "Code is blank"
            Dim Pars() As Object = {"cod", X.Text("cCAT_cod"), "nm", X.Text("cCAT_nm"), "rper", X.Num("CCAT_RPER"), "wper", X.Num("CCAT_WPER"),
                "cper", X.Num("CCAT_CPER"), "nper", X.Num("CCAT_NPER")}
            Using Cn As NpgsqlConnection = Connect(sCons)
                If Run(Cn, "update sgroup set sg_nm = @nm, sg_rper = @rper, sg_wper = @wper, sg_cper = @cper, sg_nper = @nper where sg_cod = @cod", Pars) = 0 Then
                    Run(Cn, "insert into sgroup (sg_cod, sg_nm, sg_rper, sg_wper, sg_cper, sg_nper) values (@cod, @nm, @rper, @wper, @cper, @nper)", Pars)
                End If
            End Using
            Return "1"
        Catch ex As Exception
            Console.Error.WriteLine("fbAddProCatmas: " & ex.Message)
            Return ex.Message
        End Try
    End Function

    ''' <summary>Deletes the sub group of that code (ClassProcatFn.DeleteData); 1 (and nothing deleted) when products name it.</summary>
    Public Function fiDeletePromas(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As Short
        Using Cn As NpgsqlConnection = Connect(sCons)
            If Scalar(Cn, "select 1 from promas where pm_sg = @code limit 1", "code", Trim(sCode)) IsNot Nothing Then Return 1
            Run(Cn, "delete from sgroup where sg_cod = @code", "code", Trim(sCode))
        End Using
        Return 0
    End Function

    ''' <summary>Each offer as "name|id" (the Offer Master's and Offer Settings' name lists).</summary>
    Public Function getOffermasData(ByVal S As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(S, "select om_name || '|' || om_id as offer from offermas order by om_name")
    End Function

    ''' <summary>The offer of that id, its dates as yyyy-MM-dd.</summary>
    Public Function fvGET_OFFER(ByVal sConnStr As String, ByVal sCode As Double, ByVal USR As String, ByVal PWD As String) As DataSet
        Return GetDataSet(sConnStr, "select om_id, om_name, om_typ, om_ptyp, om_pmcod, om_qty, om_amt, om_dis, " &
            "to_char(om_dtf, 'YYYY-MM-DD') as om_dtf, to_char(om_dtt, 'YYYY-MM-DD') as om_dtt from offermas where om_id = @id", "id", CInt(sCode))
    End Function

    ''' <summary>Adds an offer, or updates it when Omid names one, from a serialised ClassFreeScheme.</summary>
    Public Function fbAddOFFER(ByVal Ts As String, ByVal sCons As String, ByVal USR As String, ByVal PWD As String) As Boolean
        Try
            Dim X As New XmlData(Ts)
            If X.Text("Omname") = "" Then Return False
            Dim Pars() As Object = {"id", X.Int("Omid"), "nm", X.Text("Omname"), "typ", X.Int("OMTyp"), "ptyp", X.Int("OmPtyp"),
                "pmcod", X.Text("OmPmcod"), "qty", X.Num("OmQty"), "amt", X.Num("OmAmt"), "dis", X.Num("Omdis"),
                "dtf", DateTime.Parse(X.Text("OmDtf"), Globalization.CultureInfo.InvariantCulture).Date,
                "dtt", DateTime.Parse(X.Text("OmDtt"), Globalization.CultureInfo.InvariantCulture).Date}
            Using Cn As NpgsqlConnection = Connect(sCons)
                If Run(Cn, "update offermas set om_name = @nm, om_typ = @typ, om_ptyp = @ptyp, om_pmcod = @pmcod, om_qty = @qty, om_amt = @amt, " &
                        "om_dis = @dis, om_dtf = @dtf, om_dtt = @dtt where om_id = @id", Pars) = 0 Then
                    Run(Cn, "insert into offermas (om_name, om_typ, om_ptyp, om_pmcod, om_qty, om_amt, om_dis, om_dtf, om_dtt) " &
                        "values (@nm, @typ, @ptyp, @pmcod, @qty, @amt, @dis, @dtf, @dtt)", Pars)
                End If
            End Using
            Return True
        Catch ex As Exception
            Console.Error.WriteLine("fbAddOFFER: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>The codes linked to the offer (CODE, NAME) for that link type.</summary>
    Public Function fvGetOfferlinked(ByVal sCons As String, ByVal Id As Double, ByVal Typ As Integer, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sCons, "select ol_code as ""CODE"", ol_name as ""NAME"" from offerlink where ol_omid = @id and ol_typ = @typ order by ol_id",
            "id", CInt(Id), "typ", Typ)
    End Function

    ''' <summary>
    ''' Puts the Offer Settings grid (Ts: DocumentElement/Table with CODE, NAME) in place of the
    ''' offer's links; the link type is the offer's own (om_ptyp).
    ''' </summary>
    Public Function fbAddOFFERLINKED(ByVal ID As Double, ByVal Ts As String, ByVal sCons As String, ByVal USR As String, ByVal PWD As String) As Boolean
        Try
            Using Cn As NpgsqlConnection = Connect(sCons)
                Dim Typ As Object = Scalar(Cn, "select om_ptyp from offermas where om_id = @id", "id", CInt(ID))
                If Typ Is Nothing Then Return False
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    Run(Cn, "delete from offerlink where ol_omid = @id", "id", CInt(ID))
                    For Each R As XmlData In TableRows(Ts)
                        If R.Text("CODE") <> "" Then
                            Run(Cn, "insert into offerlink (ol_omid, ol_typ, ol_code, ol_name) values (@id, @typ, @code, @nm)",
                                "id", CInt(ID), "typ", Typ, "code", R.Text("CODE"), "nm", R.Text("NAME"))
                        End If
                    Next
                    Tr.Commit()
                End Using
            End Using
            Return True
        Catch ex As Exception
            Console.Error.WriteLine("fbAddOFFERLINKED: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The Item List: every product with its company, group, sub group, pack, rates, tax and rack;
    ''' only the company Lis and the sub group Opt when they are given.
    ''' </summary>
    Public Function fvGetProductlist(ByVal Scon As String, ByVal Lis As String, ByVal Opt As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(Scon, "select pm_cod as ""Code"", pm_nm as ""Name"", pm_barcode as ""Barcode"", cm_nm as ""Company"", " &
            "ge_nm as ""Group"", sg_nm as ""SubGroup"", pm_un as ""Pack"", pm_uom as ""UOM"", pm_srt as ""Rate"", pm_mrp as ""MRP"", " &
            "pm_tps as ""Tax"", pm_hsn as ""HSN"", pm_rck as ""Rack"" from promas left join commas on cm_cod = pm_cc " &
            "left join genmas on ge_cod = pm_ig left join sgroup on sg_cod = pm_sg " &
            "where (@lis = '' or pm_cc = @lis) and (@opt = '' or pm_sg = @opt) order by pm_nm", "lis", Trim(Lis), "opt", Trim(Opt))
    End Function

    ''' <summary>The companies, groups and sub groups (Type, Code, Name).</summary>
    Public Function fvGetSubgroupLIst(ByVal Scon As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(Scon, "select 'Company' as ""Type"", cm_cod as ""Code"", cm_nm as ""Name"" from commas " &
            "union all select 'Group', ge_cod, ge_nm from genmas union all select 'Sub Group', sg_cod, sg_nm from sgroup order by 1, 3")
    End Function

    ''' <summary>The columns are spelt as the screens look them up (PM_cod, PM_nm, brcod, C_Price): Fill gives each the spelling it first has here.</summary>
    Private Const SubcatProducts As String = "select SC_COD, SC_NM, PM_cod, PM_nm, coalesce(ST_BRCOD, '') as brcod, PM_BARCODE as PARTNO, " &
        "PM_SRT as ""Rate"", coalesce(sum(ST_QTY), 0) as ""Stock"", PM_CRT as C_Price from PROMAS join SUBCAT on SC_COD = PM_SUBCAT " &
        "left join STOMAS on ST_COD = PM_COD where (@code = '' or SC_COD = @code) " &
        "group by SC_COD, SC_NM, PM_COD, PM_NM, ST_BRCOD, PM_BARCODE, PM_SRT, PM_CRT order by SC_NM, PM_NM, BRCOD"

    ''' <summary>The products of that sub category (all sub categories when blank), with rate and stock by branch.</summary>
    Public Function fvGetSUBCATPRODUCTS(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sCons, SubcatProducts, "code", Trim(sCode))
    End Function

    ''' <summary>The substitutes of a sub category: the same as fvGetSUBCATPRODUCTS.</summary>
    Public Function fvGetSUBPRODUCTS(ByVal sCons As String, ByVal sCode As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sCons, SubcatProducts, "code", Trim(sCode))
    End Function

    ''' <summary>Each combo pack with the items it is made of (Combo, ComboName, SlNo, Code, Name, Qty, Rate).</summary>
    Public Function fvGetCombolist(ByVal sC As String) As DataSet
        Return GetDataSet(sC, "select co_pmcod || ' ' || coalesce(c.pm_nm, '') as ""Combo"", cd_slno as ""SlNo"", cd_pmcod as ""Code"", " &
            "i.pm_nm as ""Name"", cd_qty as ""Qty"", co_srt as ""ComboRate"", co_dtf as ""From"", co_dtt as ""To"" from combopack " &
            "join combodet on cd_coid = co_id left join promas c on c.pm_cod = co_pmcod left join promas i on i.pm_cod = cd_pmcod " &
            "order by co_pmcod, cd_slno")
    End Function

    ''' <summary>
    ''' The combo pack of that product (co_pmcod, co_dtf, co_dtt, co_nrt, co_srt, co_mrp, pm_nm), and
    ''' in RsDet its items (CO_SLNO, CO_PMCOD, PM_NM, CO_QTY).
    ''' </summary>
    Public Function fvGetCOMBOPACK(ByVal sCons As String, ByVal PMCOD As String, ByRef RsDet As DataSet) As DataSet
        RsDet = GetDataSet(sCons, "select CD_SLNO as CO_SLNO, CD_PMCOD as CO_PMCOD, PM_NM, CD_QTY as CO_QTY from combodet " &
            "join combopack on co_id = cd_coid left join promas on pm_cod = cd_pmcod where co_pmcod = @code order by cd_slno", "code", Trim(PMCOD))
        Return GetDataSet(sCons, "select co_pmcod, co_dtf, co_dtt, co_nrt, co_srt, co_mrp, pm_nm from combopack " &
            "left join promas on pm_cod = co_pmcod where co_pmcod = @code", "code", Trim(PMCOD))
    End Function

    ''' <summary>
    ''' Adds or (when the combo exists) updates a combo pack from a serialised ClassCompopack and puts
    ''' its items (rxml: DocumentElement/Table with CO_SLNO, CO_PMCOD, CO_QTY) in place. The pack's
    ''' id, or 0 when it was not saved.
    ''' </summary>
    Public Function fbAddCombopack(ByVal Ts As String, ByVal sCons As String, ByVal rxml As String, ByVal Usr As String) As Double
        Try
            Dim X As New XmlData(Ts)
            If X.Text("TrhPmcod") = "" Then Return 0
            Dim Pars() As Object = {"cod", X.Text("TrhPmcod"), "dtf", XmlConvert.ToDateTime(X.Text("TrhDtf"), XmlDateTimeSerializationMode.Unspecified),
                "dtt", XmlConvert.ToDateTime(X.Text("TrhDtt"), XmlDateTimeSerializationMode.Unspecified), "nrt", X.Num("TrhNrt"),
                "srt", X.Num("TrhSrt"), "mrp", X.Num("TrhMrp"), "tps", X.Num("TrhTps"), "qty", X.Num("TrhQty"), "usr", Usr}
            Dim Id As Object
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    Id = Command(Cn, "insert into combopack (co_pmcod, co_dtf, co_dtt, co_nrt, co_srt, co_mrp, co_tps, co_qty, co_usr) " &
                        "values (@cod, @dtf, @dtt, @nrt, @srt, @mrp, @tps, @qty, @usr) on conflict (co_pmcod) do update set co_dtf = @dtf, " &
                        "co_dtt = @dtt, co_nrt = @nrt, co_srt = @srt, co_mrp = @mrp, co_tps = @tps, co_qty = @qty, co_usr = @usr returning co_id",
                        Pars).ExecuteScalar()
                    Run(Cn, "delete from combodet where cd_coid = @id", "id", Id)
                    For Each R As XmlData In TableRows(rxml)
                        If R.Text("CO_PMCOD") <> "" Then
                            Run(Cn, "insert into combodet (cd_coid, cd_slno, cd_pmcod, cd_qty) values (@id, @sn, @pm, @qty)",
                                "id", Id, "sn", R.Int("CO_SLNO"), "pm", R.Text("CO_PMCOD"), "qty", R.Num("CO_QTY"))
                        End If
                    Next
                    Tr.Commit()
                End Using
            End Using
            Return CDbl(Id)
        Catch ex As Exception
            Console.Error.WriteLine("fbAddCombopack: " & ex.Message)
            Return 0
        End Try
    End Function

    ''' <summary>A customer's contract rates (RT_PC, RT_PN, RT_SRT, RT_RATE, RT_DTF, RT_DTT).</summary>
    Public Function fvGetCONPRICE(ByVal C As String, ByVal CODE As String, ByVal WUSR As String, ByVal WPWD As String) As DataSet
        Return GetDataSet(C, "select RT_PMCOD as RT_PC, PM_NM as RT_PN, PM_SRT as RT_SRT, RT_RATE, RT_DTF, RT_DTT from rtcont " &
            "left join promas on pm_cod = rt_pmcod where rt_accod = @code order by rt_id", "code", Trim(CODE))
    End Function

    ''' <summary>
    ''' Puts the Rate Contract grid (XHEAD: DocumentElement/Table with RT_PC, RT_RATE, RT_DTF,
    ''' RT_DTT) in place of the customer's contract rates. "1" when saved, else the reason.
    ''' </summary>
    Public Function fSAddCONPRICE(ByVal CODE As String, ByVal ID As Double, ByVal XHEAD As String, ByVal sCons As String,
                                  ByVal wusr As String, ByVal wpwd As String) As String
        Try
            Using Cn As NpgsqlConnection = Connect(sCons)
                Using Tr As NpgsqlTransaction = Cn.BeginTransaction()
                    Run(Cn, "delete from rtcont where rt_accod = @code", "code", Trim(CODE))
                    For Each R As XmlData In TableRows(XHEAD)
                        If R.Text("RT_PC") <> "" Then
                            Run(Cn, "insert into rtcont (rt_accod, rt_acid, rt_pmcod, rt_rate, rt_dtf, rt_dtt) values (@code, @id, @pm, @rate, " &
                                "cast(@dtf as text)::timestamp, cast(@dtt as text)::timestamp)", "code", Trim(CODE), "id", CInt(ID),
                                "pm", R.Text("RT_PC"), "rate", R.Num("RT_RATE"), "dtf", R.Text("RT_DTF"), "dtt", R.Text("RT_DTT"))
                        End If
                    Next
                    Tr.Commit()
                End Using
            End Using
            Return "1"
        Catch ex As Exception
            Console.Error.WriteLine("fSAddCONPRICE: " & ex.Message)
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' The product of that code as fvGetProMas gives it, with the customer's contract rate on that
    ''' date (rt_rate, 0 when there is none).
    ''' </summary>
    Public Function fvGetProMasconprice(ByVal sCons As String, ByVal pmcod As String, ByVal Code As String, ByVal dt As String,
                                        ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(sCons, "select promas.*, coalesce((select rt_rate from rtcont where rt_pmcod = pm_cod and rt_accod = @cus " &
            "and cast(@dt as text)::timestamp between rt_dtf and rt_dtt order by rt_id desc limit 1), 0) as rt_rate from promas where pm_cod = @code",
            "code", Trim(pmcod), "cus", Trim(Code), "dt", Replace(Trim(dt), "/", "-"))
    End Function

    ''' <summary>The pack barcode of that code (cb_pmcode, cb_pack, cb_uom, cb_rate, cb_wrt); an empty table when there is none.</summary>
    Public Function fvGetBarcodedet(ByVal sCons As String, ByVal Code As String) As DataSet
        Return GetDataSet(sCons, "select cb_barcode, cb_pmcode, cb_pack, cb_uom, cb_rate, cb_wrt from cbarcode where cb_barcode = @code",
            "code", Trim(Code))
    End Function

    ''' <summary>A product's pack barcodes as the POS chooser reads them (Barcode, Packing, UOM, rate, slno, Whrate).</summary>
    Public Function fvGetBarcodesall(ByVal sCons As String, ByVal sCode As String) As DataSet
        Return GetDataSet(sCons, "select cb_barcode as ""Barcode"", cb_pack as ""Packing"", cb_uom as ""UOM"", cb_rate as ""rate"", " &
            "cb_id as ""slno"", cb_wrt as ""Whrate"" from cbarcode where cb_pmcode = @code order by cb_id", "code", Trim(sCode))
    End Function

    ''' <summary>Product Info's purchase tab: the value of product Pmcod received on the posted GRNs (rctdet), month by month (RD_YR, RD_MTH, RCTVAL).</summary>
    Public Function fvGetProRct(ByVal Scon As String, ByVal Pmcod As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(Scon, "select extract(year from d.rd_dt)::int as ""RD_YR"", extract(month from d.rd_dt)::int as ""RD_MTH"", sum(coalesce(d.rd_tot, 0)) as ""RCTVAL"" " &
            "from rctdet d join rcthead h on h.rh_id = d.rd_rhid where d.rd_pc = @code and coalesce(h.rh_flg, '') <> 'C' group by 1, 2 order by 1, 2", "code", Trim(Pmcod))
    End Function

    ''' <summary>Product Info's sales tab: the value of product Pmcod sold on the bills not cancelled (saldet), month by month (RD_YR, RD_MTH, RCTVAL).</summary>
    Public Function fvGetProSal(ByVal Scon As String, ByVal Pmcod As String, ByVal wusr As String, ByVal wpwd As String) As DataSet
        Return GetDataSet(Scon, "select extract(year from h.sh_dt)::int as ""RD_YR"", extract(month from h.sh_dt)::int as ""RD_MTH"", " &
            "sum(coalesce(d.sd_amt, 0) - coalesce(d.sd_disamt, 0)) as ""RCTVAL"" from saldet d join salhead h on h.sh_id = d.sd_shid " &
            "where d.sd_pc = @code and coalesce(h.sh_flg, '') <> 'C' group by 1, 2 order by 1, 2", "code", Trim(Pmcod))
    End Function

    ''' <summary>The code of the row of table Tb whose name column Nm is Name, else a new numeric code (one above the highest made of digits alone) for it.</summary>
    Private Shared Function NewNamedCode(ByVal Cn As NpgsqlConnection, ByVal Tb As String, ByVal Cod As String, ByVal Nm As String, ByVal Name As String) As String
        Dim Old As Object = Scalar(Cn, "select " & Cod & " from " & Tb & " where " & Nm & " = @nm order by " & Cod & " limit 1", "nm", Trim(Name))
        If Old IsNot Nothing Then Return CStr(Old)
        Return CStr(Scalar(Cn, "select (coalesce(max(" & Cod & "::text::numeric), 0) + 1)::text from " & Tb & " where " & Cod & " ~ '^[0-9]{1,18}$'"))
    End Function

    ''' <summary>GRN Entry's new group (a serialised ClassGeneric, by its name cge_nm): its code, the group of that name when there is one.</summary>
    Public Function fbAddGenmasGrct(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As String
        Dim Nm As String = New XmlData(Ts).Text("cge_nm")
        If Nm = "" Then Return ""
        Using Cn As NpgsqlConnection = Connect(sCons)
            Dim Cod As String = NewNamedCode(Cn, "genmas", "ge_cod", "ge_nm", Nm)
            Run(Cn, "insert into genmas (ge_cod, ge_nm) values (@cod, @nm) on conflict (ge_cod) do nothing", "cod", Cod, "nm", Nm)
            Return Cod
        End Using
    End Function

    ''' <summary>GRN Entry's new sub group (a serialised ClassProcat, by its name cCAT_nm): its code, the sub group of that name when there is one.</summary>
    Public Function fbAddSGMASGrct(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As String
        Dim Nm As String = New XmlData(Ts).Text("cCAT_nm")
        If Nm = "" Then Return ""
        Using Cn As NpgsqlConnection = Connect(sCons)
            Dim Cod As String = NewNamedCode(Cn, "sgroup", "sg_cod", "sg_nm", Nm)
            Run(Cn, "insert into sgroup (sg_cod, sg_nm) values (@cod, @nm) on conflict (sg_cod) do nothing", "cod", Cod, "nm", Nm)
            Return Cod
        End Using
    End Function

    ''' <summary>GRN Entry's new company (a serialised ClassCompany, by its name CCM_NM): its code, the company of that name when there is one.</summary>
    Public Function fbAddCOMMASGrct(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As String
        Dim Nm As String = New XmlData(Ts).Text("CCM_NM")
        If Nm = "" Then Return ""
        Using Cn As NpgsqlConnection = Connect(sCons)
            Dim Cod As String = NewNamedCode(Cn, "commas", "cm_cod", "cm_nm", Nm)
            Run(Cn, "insert into commas (cm_cod, cm_nm) values (@cod, @nm) on conflict (cm_cod) do nothing", "cod", Cod, "nm", Nm)
            Return Cod
        End Using
    End Function

    ''' <summary>
    ''' GRN Entry's product panel (a serialised ClassProduct), opened for a product that lacks its group, sub
    ''' group or company: the product of code CPM_COD gets the name, pack, group, sub group (CPM_CAT),
    ''' company, department, unit, barcode, rates and taxes given; a code no product has (the next numeric
    ''' code when it is blank) is added with them. The answer is its code.
    ''' </summary>
    Public Function fbAddProMasGrct(ByVal Ts As String, ByVal sCons As String, ByVal wusr As String, ByVal wpwd As String) As String
        Dim X As New XmlData(Ts)
        Dim Cod As String = X.Text("CPM_COD")
        If Cod = "" Then Cod = fSGetNewpmcode(sCons, wusr, wpwd)
        Dim Pars() As Object = {"cod", Cod, "nm", X.Text("CPM_NM"), "pac", X.Text("Cpm_Pac"), "ig", X.Text("CPM_IG"), "sg", X.Text("CPM_CAT"), "cc", X.Text("CPM_CC"),
            "dept", X.Text("Cpm_Dept"), "uom", X.Text("CPM_UNP"), "barcode", X.Text("CPM_BARCODE"), "kgs", X.Num("CPM_WEIGHT"), "prt", X.Num("CPM_PRT"), "srt", X.Num("CPM_SRT"),
            "mrp", X.Num("CPM_MRP"), "ptax", X.Num("Cpm_Ptax"), "tps", X.Num("Cpm_Tps")}
        Using Cn As NpgsqlConnection = Connect(sCons)
            If Run(Cn, "update promas set pm_nm = @nm, pm_pac = @pac, pm_ig = @ig, pm_sg = @sg, pm_cc = @cc, pm_dept = @dept, pm_uom = @uom, pm_barcode = @barcode, pm_kgs = @kgs, " &
                    "pm_prt = @prt, pm_srt = @srt, pm_mrp = @mrp, pm_ptax = @ptax, pm_tps = @tps where pm_cod = @cod", Pars) = 0 Then
                Run(Cn, "insert into promas (pm_cod, pm_nm, pm_pac, pm_ig, pm_sg, pm_cc, pm_dept, pm_uom, pm_barcode, pm_kgs, pm_prt, pm_srt, pm_mrp, pm_ptax, pm_tps, pm_un) " &
                    "values (@cod, @nm, @pac, @ig, @sg, @cc, @dept, @uom, @barcode, @kgs, @prt, @srt, @mrp, @ptax, @tps, 1)", Pars)
            End If
            Return Cod
        End Using
    End Function

    ''' <summary>
    ''' Copies a product (a serialised ClassProduct, with the Product Master's CPM_ names) into another
    ''' firm's year, given by its inventory catalog: its products are in that year's accounts catalog.
    ''' </summary>
    Public Function fbAddProMasCOMMON(ByVal Ts As String, ByVal sCons As String, ByVal SUBXS As String, ByVal wusr As String, ByVal wpwd As String) As Boolean
        Dim Doc As New XmlDocument
        Doc.LoadXml(Ts)
        Return fbAddProMasXML("<DocumentElement>" & Doc.DocumentElement.OuterXml & "</DocumentElement>", StockCon(sCons), 0, "", wusr, wpwd) = "1"
    End Function

    ''' <summary>
    ''' The database server and login of this service ("server|user|password"), with which a client
    ''' reaches the company master of the firms linked in updmas: this stand-in's own PostgreSQL
    ''' (ALLANIA_PGHOST, ALLANIA_PGUSER), whose login needs no password.
    ''' </summary>
    Public Function fsGetCs(ByVal Username As String, ByVal Pwd As String) As String
        Dim Host As String = Environment.GetEnvironmentVariable("ALLANIA_PGHOST")
        Dim User As String = Environment.GetEnvironmentVariable("ALLANIA_PGUSER")
        Return If(String.IsNullOrEmpty(Host), "127.0.0.1", Host) & "|" & If(String.IsNullOrEmpty(User), "allania", User) & "|"
    End Function

    ''' <summary>
    ''' The year YCOD (yr_slno) of firm FCOD in the company master (yr_server, i_data, yr_pwd, ...). The
    ''' clients name that master "accunit" here; the stand-in's is ALLANIAMAS.
    ''' </summary>
    Public Function fvGetUPDMASCS(ByVal sCons As String, ByVal FCOD As Integer, ByVal YCOD As Integer, ByVal wusr As String, ByVal wpwd As String) As DataSet
        If String.Equals(CatalogOf(sCons), "accunit", StringComparison.OrdinalIgnoreCase) Then sCons = "Initial Catalog=ALLANIAMAS"
        Return GetDataSet(sCons, "select yr_code, yr_slno, yr_year, yr_server, yr_database, yr_pwd, i_data from yearmas where yr_code = @f and yr_slno = @y", "f", FCOD, "y", YCOD)
    End Function

End Class
End Namespace
