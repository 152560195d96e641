' Wraps a remote product and stock service for the desktop client: each method points the shared
' `Srv` proxy at `m_URL`, forwards its arguments together with `m_Constring`, and turns the reply
' into a return value, a filled `DataTable` or `ClassProduct`, or a message box. `AddProMas` first
' saves a product through the main service. It then walks the rows returned by `fvGetUPDMASall`,
' pointing `Srv` at each row's own URL and building a connection string for that row's database
' before repeating the insert there. Because that loop leaves `Srv.Url` changed, every method sets
' the URL again before its first call.
Imports System.Data
Imports System.Xml.Serialization
Imports System.IO
Namespace allaNia

Public Class ClassProductFn
    ''' <summary>
    ''' One proxy per instance, shared by all methods; its `Url` is mutable state, so calls on one
    ''' instance from several threads could interleave URLs.
    ''' </summary>
    Dim Srv As New DBService.DBService

    Public Sub UpdatePack(ByVal Brcod As String, ByVal sCons As String, ByVal sUser As String, ByVal pmcod As String, ByVal newpack As Double, ByVal chkstock As Integer, ByVal chkrate As Integer)
        Srv.Url = m_URL
        Dim Res As Double
        ' `Res` is 0 when the service reports no update; any other value returns silently with no
        ' message.
        Res = Srv.fDUpdpackchange(Brcod, sCons, sUser, pmcod, newpack, chkstock, chkrate)
        If Res = 0 Then
            MessageBox.Show("Not Updated")
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' On success `Dt` becomes the first table of the returned set; after an exception it keeps
    ''' whatever the caller passed in.
    ''' </summary>
    Public Sub GetBarcodesall(ByVal Code As String, ByRef Dt As DataTable)
        Dim DS As New DataSet
        Try
            Srv.Url = m_URL
            DS = Srv.fvGetBarcodesall(m_Constring, Code)
            Dt = DS.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub
    ''' <summary>
    ''' Two stages: the main database receives `PrdDataObj.Xdet`, while the serialized form of the
    ''' whole object goes only to the databases listed by `fvGetUPDMASall`.
    ''' </summary>
    Public Sub AddProMas(ByVal PrdDataObj As ClassProduct)
        'Serialize 
        Dim SerObj As New XmlSerializer(GetType(ClassProduct))
        Dim UpdMASSW As New StringWriter
        Dim DS As New DataSet
        Dim DSCS As New DataSet
        Dim Ucmst As String = ""
        Dim UcmstCS As String = ""
        ' Serialization happens before any service call, so the XML replicated later reflects the
        ' object as it stood on entry, not anything the first call might change.
        SerObj.Serialize(UpdMASSW, PrdDataObj)
        UpdMASSW.Close()
        Srv.Url = m_URL
        ' `Chk` is a string; exactly `"1"` means success, and any other text is shown to the user
        ' as the failure reason, with no replication.
        Dim Chk As String = Srv.fbAddProMasXML(PrdDataObj.Xdet, m_Constring, PrdDataObj.CPM_EDIT, PrdDataObj.CPM_COD, "<SERVICE_USER>", "<SERVICE_PASSWORD>")
        Dim Chk1 As Boolean
        If Not Chk = "1" Then
            MsgBox(Chk)
        Else
            DS = Srv.fvGetUPDMASall(m_Constring, "<SERVICE_USER>", "<SERVICE_PASSWORD>")
            ' Each row names a target: `m_url` is its service URL and `M_FIRMCOD`/`M_YEARCOD`
            ' select the firm and year whose database receives the copy.
            For Each Dr As DataRow In DS.Tables(0).Rows

                ' This overwrites the URL set above; the remaining calls in this loop go to the
                ' row's service, not `m_URL`.
                Srv.Url = Trim(RnullS(Dr.Item("m_url")))

                Ucmst = Srv.fsGetCs("<SERVICE_USER>", "<SERVICE_CS_KEY>")
                Dim ucval As Object
                ucval = Split(Ucmst, "|")
                ' `Ucmst` must split on "|" into at least three parts, used in order as server,
                ' user id and password. For example, "A|B|C" gives "Server=A;Initial
                ' Catalog=accunit;User Id=B;Pwd=C".
                UcmstCS = "Server=" + ucval(0) + ";Initial Catalog=accunit;User Id=" + ucval(1) + ";Pwd=" + ucval(2)

                ' Firm and year codes go through `rnull` and then `CInt`, which rounds; a
                ' non-numeric result would throw, and no `Try` surrounds this method.
                DSCS = Srv.fvGetUPDMASCS(UcmstCS, CInt(rnull(Dr.Item("M_FIRMCOD"))), CInt(rnull(Dr.Item("M_YEARCOD"))), "<SERVICE_USER>", "<SERVICE_PASSWORD>")

                ' A row whose lookup returns no data is skipped silently and the loop moves on.
                If DSCS.Tables(0).Rows.Count > 0 Then
                    ' The per-year database connection is rebuilt from the first row's
                    ' `yr_server`, `i_data` and `yr_pwd` fields, replacing the string built from
                    ' `Ucmst`.
                    UcmstCS = "Server=" & Trim(RnullS(DSCS.Tables(0).Rows(0).Item("yr_server"))) & ";Initial Catalog=" & Trim(RnullS(DSCS.Tables(0).Rows(0).Item("i_data"))) & ";User Id=sa;Pwd=" & Trim(RnullS(DSCS.Tables(0).Rows(0).Item("yr_pwd")))
                    Chk1 = Srv.fbAddProMasCOMMON(UpdMASSW.ToString, UcmstCS, "", "<SERVICE_USER>", "<SERVICE_PASSWORD>")
                    If Chk1 = False Then
                        MessageBox.Show("not added IN OTHER DATABASE")
                        ' The first failed copy ends the whole method, so later rows in `DS` are
                        ' never reached; copies already made stay in place.
                        Exit Sub
                    End If
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Returns the service's reply string unchanged, leaving the caller to interpret it; unlike
    ''' `AddProMas`, it sends the serialized object to a single database and does no replication.
    ''' </summary>
    Public Function AddProMasGRCT(ByVal PrdDataObj As ClassProduct) As String
        'Serialize 
        Dim SerObj As New XmlSerializer(GetType(ClassProduct))
        Dim UpdMASSW As New StringWriter

        SerObj.Serialize(UpdMASSW, PrdDataObj)
        UpdMASSW.Close()
        Srv.Url = m_URL
        AddProMasGRCT = Srv.fbAddProMasGrct(UpdMASSW.ToString, m_Constring, "<SERVICE_USER>", "<SERVICE_PASSWORD>")
    End Function
    Public Function GETNEWCODE() As String
        Srv.Url = m_URL
        ' Returns whatever code string the service generates; nothing is reserved or checked on
        ' this side.
        GETNEWCODE = Srv.fSGetNewpmcode(m_Constring, "<SERVICE_USER>", "<SERVICE_PASSWORD>")
    End Function
    Public Sub EditStomas(ByVal Code As String, ByVal Id As Double, ByVal God As String, ByVal Srt As Double, ByVal Mrp As Double, ByVal Tps As Double, ByVal Ptax As Double, ByVal Flg As String, ByVal Mbarcode As String, ByVal Crt As Double, ByVal Wrt As Double)
        Srv.Url = m_URL
        Dim res As Boolean
        ' The service takes these arguments in a different order from this method's parameters
        ' (`God` first, `Id` and `Code` later). Keep that mapping when editing either signature.
        res = Srv.fbEditStomas(God, Srt, Mrp, Tps, Ptax, Flg, Id, Code, m_Constring, Mbarcode, Crt, Wrt, "<SERVICE_USER>", "<SERVICE_PASSWORD>")
        If res = False Then
            MessageBox.Show("Stock Not Updated:")
        End If
    End Sub
    Public Function UpdateStoRate(ByVal Code As String, ByVal Srt As Double, ByVal Mrp As Double, ByVal crt As Double, ByVal wrt As Double) As Boolean
        Srv.Url = m_URL
        Dim res As Boolean
        ' Note the swap: this method's signature puts `Srt` before `Mrp`, but the service receives
        ' `Mrp` first.
        res = Srv.fbUpdSTORate(Code, Mrp, Srt, crt, wrt, m_Constring, "<SERVICE_USER>", "<SERVICE_PASSWORD>")
        If res = False Then
            MessageBox.Show("Rate Not Updated:")
        End If
        ' The caller gets the same flag that triggered the message, so it should not show a second
        ' failure message.
        Return res
    End Function

    ''' <summary>
    ''' Same pattern as `GetBarcodesall`: on exception the message is shown and `Dt` is left
    ''' unchanged.
    ''' </summary>
    Public Sub Getprosub(ByVal Code As String, ByRef Dt As DataTable)
        Dim DS As New DataSet
        Try
            Srv.Url = m_URL
            DS = Srv.fvGetprosub(m_Constring, Code, "<SERVICE_USER>", "<SERVICE_PASSWORD>")
            Dt = DS.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try

    End Sub

    ''' <summary>
    ''' Only the first returned row is read. After an exception CPM_EXIST is False, and fields
    ''' copied before the failing column stay filled.
    ''' </summary>
    Public Sub GetProMas(ByRef Cucod As String, ByVal proddata As ClassProduct)
        ' Each column is copied with the helper chosen for it: `RnullS`, `rnull` or `Rnulld`.
        ' Several columns go to properties with other names: `pm_SG` to `CPM_CAT`, `pm_UOM` to
        ' `CPM_UNP` and `pm_KGS` to `CPM_WEIGHT`.
        Dim DS As New DataSet

        Try
            Srv.Url = m_URL
            DS = Srv.fvGetProMas(m_Constring, Cucod, "<SERVICE_USER>", "<SERVICE_PASSWORD>")
            ' With no rows, only `CPM_EXIST` changes; every other property keeps its previous
            ' value, so a reused object can hold data from an earlier product.
            If DS.Tables(0).Rows.Count > 0 Then
                proddata.LLNM = RnullS(DS.Tables(0).Rows(0).Item("pm_LLNM"))
                proddata.Cpm_Country = RnullS(DS.Tables(0).Rows(0).Item("pm_country"))
                proddata.CPM_IGSTSAC = RnullS(DS.Tables(0).Rows(0).Item("pm_igstsac"))
                proddata.CPM_IGSTSRAC = RnullS(DS.Tables(0).Rows(0).Item("pm_igstsrac"))
                proddata.CPM_IGSTPUAC = RnullS(DS.Tables(0).Rows(0).Item("pm_igstpuac"))
                proddata.CPM_IGSTPRAC = RnullS(DS.Tables(0).Rows(0).Item("pm_igstprac"))
                proddata.CPM_COD = RnullS(DS.Tables(0).Rows(0).Item("pm_cod"))
                proddata.CPM_NM = RnullS(DS.Tables(0).Rows(0).Item("pm_nm"))
                proddata.CPM_CC = RnullS(DS.Tables(0).Rows(0).Item("pm_cc"))
                proddata.Cpm_Pac = RnullS(DS.Tables(0).Rows(0).Item("pm_pac"))
                proddata.CPM_UN = rnull(DS.Tables(0).Rows(0).Item("pm_un"))
                proddata.CPM_CAT = RnullS(DS.Tables(0).Rows(0).Item("pm_SG"))
                proddata.CPM_LRD = Rnulld(DS.Tables(0).Rows(0).Item("pm_lrd"))
                proddata.CPM_LID = Rnulld(DS.Tables(0).Rows(0).Item("pm_lid"))
                proddata.CPM_STL = rnull(DS.Tables(0).Rows(0).Item("pm_stl"))
                proddata.CPM_PRT = rnull(DS.Tables(0).Rows(0).Item("pm_prt"))
                proddata.CPM_SRT = rnull(DS.Tables(0).Rows(0).Item("PM_SRT"))
                proddata.Cpm_Crt = rnull(DS.Tables(0).Rows(0).Item("PM_CRT"))
                proddata.Cpm_Wrt = rnull(DS.Tables(0).Rows(0).Item("PM_WRT"))
                proddata.CPm_Inv = rnull(DS.Tables(0).Rows(0).Item("pm_INV"))
                proddata.CPM_RCK = RnullS(DS.Tables(0).Rows(0).Item("pm_rck"))
                proddata.CPM_IG = RnullS(DS.Tables(0).Rows(0).Item("pm_ig"))
                proddata.CPM_MRP = rnull(DS.Tables(0).Rows(0).Item("PM_MRP"))
                proddata.CPM_P1 = RnullS(DS.Tables(0).Rows(0).Item("pm_p1"))
                proddata.CPM_Q1 = rnull(DS.Tables(0).Rows(0).Item("pm_q1"))
                proddata.Cpm_Rm = rnull(DS.Tables(0).Rows(0).Item("pm_rm"))
                proddata.Inactive = rnull(DS.Tables(0).Rows(0).Item("pm_INACTIVE"))
                proddata.CPM_P2 = RnullS(DS.Tables(0).Rows(0).Item("pm_p2"))
                proddata.CPM_Q2 = rnull(DS.Tables(0).Rows(0).Item("pm_q2"))
                proddata.CPM_LMAR = rnull(DS.Tables(0).Rows(0).Item("pm_lmar"))
                proddata.CPM_FQ = rnull(DS.Tables(0).Rows(0).Item("pm_fq"))
                proddata.Cpm_Oqty = rnull(DS.Tables(0).Rows(0).Item("pm_OQTY"))
                proddata.CPM_SUP = RnullS(DS.Tables(0).Rows(0).Item("pm_sup"))
                proddata.Cpm_Dept = RnullS(DS.Tables(0).Rows(0).Item("pm_dept"))
                proddata.CPM_BARCODE = RnullS(DS.Tables(0).Rows(0).Item("pm_barcode"))
                proddata.Cpm_Ptax = rnull(DS.Tables(0).Rows(0).Item("PM_ptax"))
                ' `PM_STL` is read a second time, so `CPM_MINL` always equals `CPM_STL` here.
                proddata.CPM_MINL = rnull(DS.Tables(0).Rows(0).Item("PM_STL"))
                proddata.Cpm_Tfrl = rnull(DS.Tables(0).Rows(0).Item("pm_TFRL"))
                proddata.Cpm_Tfrq = rnull(DS.Tables(0).Rows(0).Item("pm_TFRQ"))
                proddata.Cpm_Tps = rnull(DS.Tables(0).Rows(0).Item("pm_tps"))
                proddata.CPM_UNP = RnullS(DS.Tables(0).Rows(0).Item("pm_UOM"))
                proddata.CPM_NRT = rnull(DS.Tables(0).Rows(0).Item("pm_NRT"))
                proddata.Cpm_Hsn = RnullS(DS.Tables(0).Rows(0).Item("pm_hsn"))
                proddata.CPM_ID = rnull(DS.Tables(0).Rows(0).Item("pm_id"))
                proddata.Pmgrid = rnull(DS.Tables(0).Rows(0).Item("pm_GRid"))
                proddata.PmCmid = rnull(DS.Tables(0).Rows(0).Item("pm_CMid"))
                proddata.PmSgid = rnull(DS.Tables(0).Rows(0).Item("pm_SGID"))
                proddata.pm_subcat = RnullS(DS.Tables(0).Rows(0).Item("pm_subcat"))
                proddata.pm_subcatid = rnull(DS.Tables(0).Rows(0).Item("pm_subcatid"))
                proddata.CPM_WEIGHT = rnull(DS.Tables(0).Rows(0).Item("pm_KGS"))
                proddata.Cpm_qtyprompt = rnull(DS.Tables(0).Rows(0).Item("pm_qtyprompt"))
                proddata.Cess = rnull(DS.Tables(0).Rows(0).Item("pm_cess"))
                proddata.Cess2 = rnull(DS.Tables(0).Rows(0).Item("pm_cess2"))
                proddata.Saaccod = RnullS(DS.Tables(0).Rows(0).Item("pm_saaccod"))
                proddata.Sraccod = RnullS(DS.Tables(0).Rows(0).Item("pm_sraccod"))
                proddata.Puaccod = RnullS(DS.Tables(0).Rows(0).Item("pm_puaccod"))
                proddata.Praccod = RnullS(DS.Tables(0).Rows(0).Item("pm_praccod"))
                ' `CPM_EXIST` is set only after every column has been read, so True means the copy
                ' finished.
                proddata.CPM_EXIST = True
            Else
                proddata.CPM_EXIST = False
            End If
        Catch ex As Exception
            proddata.CPM_EXIST = False
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try


    End Sub
    ''' <summary>
    ''' Mirrors `GetProMas` for the row found by `pmcod`, `Cucod` and `dtf`, plus `Conprice` from
    ''' `rt_rate`. It skips `Cpm_Country`, `pm_subcat` and `pm_subcatid`, which keep their prior
    ''' values. A column added to one method is not added to the other automatically.
    ''' </summary>
    Public Sub GetProMasCONPRICE(ByRef Cucod As String, ByVal pmcod As String, ByVal dtf As String, ByVal proddata As ClassProduct)
        Dim DS As New DataSet
        Try
            Srv.Url = m_URL
            DS = Srv.fvGetProMasconprice(m_Constring, pmcod, Cucod, dtf, "<SERVICE_USER>", "<SERVICE_PASSWORD>")
            If DS.Tables(0).Rows.Count > 0 Then
                proddata.LLNM = RnullS(DS.Tables(0).Rows(0).Item("pm_LLNM"))
                proddata.CPM_IGSTSAC = RnullS(DS.Tables(0).Rows(0).Item("pm_igstsac"))
                proddata.CPM_IGSTSRAC = RnullS(DS.Tables(0).Rows(0).Item("pm_igstsrac"))
                proddata.CPM_IGSTPUAC = RnullS(DS.Tables(0).Rows(0).Item("pm_igstpuac"))
                proddata.CPM_IGSTPRAC = RnullS(DS.Tables(0).Rows(0).Item("pm_igstprac"))
                proddata.CPM_COD = RnullS(DS.Tables(0).Rows(0).Item("pm_cod"))
                proddata.CPM_NM = RnullS(DS.Tables(0).Rows(0).Item("pm_nm"))
                proddata.CPM_CC = RnullS(DS.Tables(0).Rows(0).Item("pm_cc"))
                proddata.Cpm_Pac = RnullS(DS.Tables(0).Rows(0).Item("pm_pac"))
                proddata.CPM_UN = rnull(DS.Tables(0).Rows(0).Item("pm_un"))
                proddata.CPM_CAT = RnullS(DS.Tables(0).Rows(0).Item("pm_SG"))
                proddata.CPM_LRD = Rnulld(DS.Tables(0).Rows(0).Item("pm_lrd"))
                proddata.Inactive = rnull(DS.Tables(0).Rows(0).Item("pm_INACTIVE"))
                proddata.CPM_LID = Rnulld(DS.Tables(0).Rows(0).Item("pm_lid"))
                proddata.CPM_STL = rnull(DS.Tables(0).Rows(0).Item("pm_stl"))
                proddata.CPM_PRT = rnull(DS.Tables(0).Rows(0).Item("pm_prt"))
                proddata.CPM_SRT = rnull(DS.Tables(0).Rows(0).Item("PM_SRT"))
                proddata.Cpm_Crt = rnull(DS.Tables(0).Rows(0).Item("PM_CRT"))
                proddata.Cpm_Wrt = rnull(DS.Tables(0).Rows(0).Item("PM_WRT"))
                proddata.CPm_Inv = rnull(DS.Tables(0).Rows(0).Item("pm_INV"))
                proddata.CPM_RCK = RnullS(DS.Tables(0).Rows(0).Item("pm_rck"))
                proddata.CPM_IG = RnullS(DS.Tables(0).Rows(0).Item("pm_ig"))
                proddata.CPM_MRP = rnull(DS.Tables(0).Rows(0).Item("PM_MRP"))
                proddata.CPM_P1 = RnullS(DS.Tables(0).Rows(0).Item("pm_p1"))
                proddata.CPM_Q1 = rnull(DS.Tables(0).Rows(0).Item("pm_q1"))
                proddata.Cpm_Rm = rnull(DS.Tables(0).Rows(0).Item("pm_rm"))
                proddata.CPM_P2 = RnullS(DS.Tables(0).Rows(0).Item("pm_p2"))
                proddata.CPM_Q2 = rnull(DS.Tables(0).Rows(0).Item("pm_q2"))
                proddata.CPM_LMAR = rnull(DS.Tables(0).Rows(0).Item("pm_lmar"))
                proddata.CPM_FQ = rnull(DS.Tables(0).Rows(0).Item("pm_fq"))
                proddata.Cpm_Oqty = rnull(DS.Tables(0).Rows(0).Item("pm_OQTY"))
                proddata.CPM_SUP = RnullS(DS.Tables(0).Rows(0).Item("pm_sup"))
                proddata.Cpm_Dept = RnullS(DS.Tables(0).Rows(0).Item("pm_dept"))
                proddata.CPM_BARCODE = RnullS(DS.Tables(0).Rows(0).Item("pm_barcode"))
                proddata.Cpm_Ptax = rnull(DS.Tables(0).Rows(0).Item("PM_ptax"))
                proddata.CPM_MINL = rnull(DS.Tables(0).Rows(0).Item("PM_STL"))
                proddata.Cpm_Tfrl = rnull(DS.Tables(0).Rows(0).Item("pm_TFRL"))
                proddata.Cpm_Tfrq = rnull(DS.Tables(0).Rows(0).Item("pm_TFRQ"))
                proddata.Cpm_Tps = rnull(DS.Tables(0).Rows(0).Item("pm_tps"))
                proddata.CPM_UNP = RnullS(DS.Tables(0).Rows(0).Item("pm_UOM"))
                proddata.CPM_NRT = rnull(DS.Tables(0).Rows(0).Item("pm_NRT"))
                proddata.Cpm_Hsn = RnullS(DS.Tables(0).Rows(0).Item("pm_hsn"))
                proddata.CPM_ID = rnull(DS.Tables(0).Rows(0).Item("pm_id"))
                proddata.Pmgrid = rnull(DS.Tables(0).Rows(0).Item("pm_GRid"))
                proddata.PmCmid = rnull(DS.Tables(0).Rows(0).Item("pm_CMid"))
                proddata.PmSgid = rnull(DS.Tables(0).Rows(0).Item("pm_SGID"))
                proddata.CPM_WEIGHT = rnull(DS.Tables(0).Rows(0).Item("pm_KGS"))
                proddata.Cpm_qtyprompt = rnull(DS.Tables(0).Rows(0).Item("pm_qtyprompt"))
                proddata.Cess = rnull(DS.Tables(0).Rows(0).Item("pm_cess"))
                proddata.Cess2 = rnull(DS.Tables(0).Rows(0).Item("pm_cess2"))
                proddata.Saaccod = RnullS(DS.Tables(0).Rows(0).Item("pm_saaccod"))
                proddata.Sraccod = RnullS(DS.Tables(0).Rows(0).Item("pm_sraccod"))
                proddata.Puaccod = RnullS(DS.Tables(0).Rows(0).Item("pm_puaccod"))
                proddata.Praccod = RnullS(DS.Tables(0).Rows(0).Item("pm_praccod"))
                ' `rt_rate` must exist in the result; if it is missing, `Item` throws, `CPM_EXIST`
                ' becomes False and the fields copied above stay set.
                proddata.Conprice = rnull(DS.Tables(0).Rows(0).Item("rt_rate"))
                proddata.CPM_EXIST = True
            Else
                proddata.CPM_EXIST = False
            End If
        Catch ex As Exception
            proddata.CPM_EXIST = False
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try


    End Sub
    Public Function DltProdMas(ByVal Cucod As String) As Boolean
        Srv.Url = m_URL
        Dim Res As Integer
        ' Only a reply of exactly 1 counts as deleted; 0, negative or larger counts all return
        ' False.
        Res = Srv.fiDeleteProdmas(m_Constring, Cucod, "<SERVICE_USER>", "<SERVICE_PASSWORD>")
        If Res = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function GetBarcode(ByVal code As String, ByRef Stid As Double, ByVal Brcod As String, Optional ByRef Copt As String = "") As String
        Srv.Url = m_URL
        ' `Stid` and `Copt` are passed straight to the service; the returned barcode string comes
        ' back unchanged, with no error handling here.
        GetBarcode = Srv.FsGetBarcode(m_Constring, code, Stid, Brcod, Copt, "<SERVICE_USER>", "<SERVICE_PASSWORD>")
    End Function
    Public Sub GetStoMas(ByRef Cucod As String, ByRef Dt As DataTable)
        Dim DS As New DataSet
        Dim DSFIRM As New DataSet
        Try
            Srv.Url = m_URL
            ' Stock rows for `Cucod` come back as the first table; as with the other lookups, an
            ' exception leaves `Dt` unchanged after the message.
            DS = Srv.fvGetSTOCKINFO(m_Constring, Cucod, "<SERVICE_USER>", "<SERVICE_STOCK_KEY>")
            Dt = DS.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub

End Class
End Namespace
