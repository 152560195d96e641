' Moves ClassFreeScheme records between the screen and a remote DBService. Get methods run a
' service query, copy the first row of its first table into a ClassFreeScheme and set that
' object's exists flag. Insert methods serialize the whole object to XML and send it with whatever
' extra arguments the service call takes. Each call first points the shared Srv at m_URL; offer
' calls use m_InvConstring and loyalty calls use m_Constring. Failures never reach the caller as a
' return value; they appear as a MessageBox, either from a caught exception or from a false or
' non-"1" service reply.
Imports System.Xml.Serialization
Imports System.Data
Imports System.Data.SqlClient
Imports allaNia.DBService
Namespace allaNia
Public Class ClassFreeSchemeFn
    ''' <summary>
    ''' One service proxy per instance, shared by all methods. That is why each method sets Url
    ''' itself right before its call.
    ''' </summary>
    Dim Srv As New DBService.DBService
    ''' <summary>
    ''' Sends the whole object as XML through fbAddOFFER. Only a false reply is reported, and no
    ''' exception handling wraps the call.
    ''' </summary>
    Public Sub Insertdata(ByVal AilDataObj As ClassFreeScheme)
        Dim xs As New XmlSerializer(GetType(ClassFreeScheme))
        Dim sw As New System.IO.StringWriter()
        Dim st As Boolean
        xs.Serialize(sw, AilDataObj)
        ' Closing the StringWriter does not discard its text, so sw.ToString still returns the
        ' serialized XML.
        sw.Close()
        Srv.Url = m_URL
        st = Srv.fbAddOFFER(sw.ToString, m_InvConstring, "SERVICE_USER", "SERVICE_KEY")
        If Not st Then
            MessageBox.Show("not added")
        End If
    End Sub
    ''' <summary>
    ''' DataObj is ByRef but never reassigned. The service replies with a status string, and only
    ''' "1" counts as success.
    ''' </summary>
    Public Sub InsertLOYALTYPE(ByRef DataObj As ClassFreeScheme)
        Dim xs As New XmlSerializer(GetType(ClassFreeScheme))
        Dim sw As New System.IO.StringWriter()
        Dim st As String
        xs.Serialize(sw, DataObj)
        sw.Close()
        Srv.Url = m_URL
        st = Srv.fbAddLOYALTYTYPE(sw.ToString, m_Constring, DataObj.Xdet, DataObj.LoyTypId, "SERVICE_USER", "SERVICE_KEY")
        ' Any other reply, such as an error text, is shown to the user exactly as returned.
        If st <> "1" Then
            MessageBox.Show(st)
        End If
    End Sub

    ''' <summary>
    ''' Cod and OPT are forwarded unchanged, and only the first returned row is read. That row also
    ''' carries lt_ttyp, lt_ctyp and lt_freeze, so the member's type settings arrive without calling
    ''' GetLoyaltyType.
    ''' </summary>
    Public Sub GetLoyaltyMas(ByRef Cod As String, OPT As Integer, Freedata As ClassFreeScheme)
        Dim dsType As New DataSet
        Try
            Srv.Url = m_URL
            dsType = Srv.fvGET_LOYALTYMAS(m_Constring, Cod, OPT, "SERVICE_USER", "SERVICE_KEY")
            If dsType.Tables(0).Rows.Count > 0 Then
                Freedata.LmCode = RnullS(dsType.Tables(0).Rows(0)("lm_cod"))
                Freedata.LmNm = Trim(RnullS(dsType.Tables(0).Rows(0)("lm_nm")))
                Freedata.LMUID = RnullS(dsType.Tables(0).Rows(0)("lm_uid"))
                Freedata.LMBRCOD = RnullS(dsType.Tables(0).Rows(0)("lm_brcod"))
                Freedata.LMEMAIL = RnullS(dsType.Tables(0).Rows(0)("lm_email"))
                Freedata.LMMOBILE = RnullS(dsType.Tables(0).Rows(0)("lm_mobile"))
                Freedata.LMNAT = RnullS(dsType.Tables(0).Rows(0)("lm_nat"))
                Freedata.LMCRDT = Rnulld(dsType.Tables(0).Rows(0)("lm_crdt"))
                Freedata.LMCRUSR = rnull(dsType.Tables(0).Rows(0)("lm_crusr"))
                Freedata.LMINACTIVE = rnull(dsType.Tables(0).Rows(0)("lm_inactive"))
                Freedata.LMEMPCOD = RnullS(dsType.Tables(0).Rows(0)("lm_empcod"))
                Freedata.LmDob = Rnulld(dsType.Tables(0).Rows(0)("lm_dob"))
                Freedata.LmWob = Rnulld(dsType.Tables(0).Rows(0)("lm_dow"))
                Freedata.LmGender = rnull(dsType.Tables(0).Rows(0)("lm_gender"))
                Freedata.LmMstatus = rnull(dsType.Tables(0).Rows(0)("lm_mstatus"))
                Freedata.LmLtyp = rnull(dsType.Tables(0).Rows(0)("lm_ltyp"))
                Freedata.LoyTire = rnull(dsType.Tables(0).Rows(0)("lt_ttyp"))
                Freedata.LoyCtyp = rnull(dsType.Tables(0).Rows(0)("lt_ctyp"))
                Freedata.Loyfreeze = rnull(dsType.Tables(0).Rows(0)("lt_freeze"))
                Freedata.LmExist = True


            Else
                ' An empty result only clears LmExist. The other member fields keep whatever they
                ' held before.
                Freedata.LmExist = False
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try

    End Sub
    Public Sub InsertLOYALTYMAS(ByRef DataObj As ClassFreeScheme)
        Dim xs As New XmlSerializer(GetType(ClassFreeScheme))
        Dim sw As New System.IO.StringWriter()
        Dim st As String
        xs.Serialize(sw, DataObj)
        sw.Close()
        Srv.Url = m_URL
        ' IIf returns Object, so CInt turns the chosen 1 or 0 back into an Integer.
        st = Srv.fbAddLOYALTYMAS(sw.ToString, m_Constring, DataObj.Xdet, CInt(IIf(DataObj.LmExist = True, 1, 0)), DataObj.LmCode, "SERVICE_USER", "SERVICE_KEY")
        If st <> "1" Then
            MessageBox.Show(st)
        End If
    End Sub
    ''' <summary>The type's head into Freedata and its discount lines (the second table) into Det.</summary>
    Public Sub GetLoyaltyType(ByRef Cod As Double, Freedata As ClassFreeScheme, Optional ByRef Det As DataTable = Nothing)
        ' Det is replaced only when a row is found; otherwise the caller's table is left as it
        ' was. The reply must hold a second table for the discount lines.
        Dim dsType As New DataSet
        Try
            Srv.Url = m_URL
            dsType = Srv.fvGET_LOYALTYTYPE(m_Constring, Cod, "SERVICE_USER", "SERVICE_KEY")
            If dsType.Tables(0).Rows.Count > 0 Then
                Freedata.LoyTypId = rnull(dsType.Tables(0).Rows(0)("lt_id"))
                Freedata.LoyTypNm = Trim(RnullS(dsType.Tables(0).Rows(0)("lt_nm")))
                Freedata.Loyfreeze = rnull(dsType.Tables(0).Rows(0)("lt_freeze"))
                Freedata.LoyTire = rnull(dsType.Tables(0).Rows(0)("lt_ttyp"))
                Freedata.LoyCtyp = rnull(dsType.Tables(0).Rows(0)("lt_ctyp"))
                Freedata.LoyTypExist = True
                Det = dsType.Tables(1)

            Else
                Freedata.LoyTypExist = False
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub
    ''' <summary>
    ''' Unlike the other inserts, nothing is serialized here: the offer id and the Det string go to
    ''' fbAddOFFERLINKED as they are.
    ''' </summary>
    Public Sub InsertOfferLink(Omid As Double, Det As String)
        Dim st As Boolean
        Srv.Url = m_URL
        st = Srv.fbAddOFFERLINKED(Omid, Det, m_InvConstring, "SERVICE_USER", "SERVICE_KEY")
        If Not st Then
            MessageBox.Show("not added")
        End If
    End Sub
    Public Sub GetRpt(ByRef Dttbl As DataTable)
        Dim dsRpt As New DataSet
        Try
            Dttbl = dsRpt.Tables(0)

        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub
    Public Sub GetSplRpt(ByRef Dttbl As DataTable)
        Dim dsRpt As New DataSet
        Try
            Dttbl = dsRpt.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub
    Public Function GetLastvou() As Double
        GetLastvou = Nothing
    End Function

    ''' <summary>
    ''' Fills the offer fields of CMldata from the first row of fvGET_OFFER. The om_dtf and om_dtt
    ''' dates stay strings.
    ''' </summary>
    Public Sub GetFREESCHEME(ByRef Pmcod As Double, CMldata As ClassFreeScheme)
        Dim dsType As New DataSet
        Try
            Srv.Url = m_URL
            dsType = Srv.fvGET_OFFER(m_InvConstring, Pmcod, "SERVICE_USER", "SERVICE_KEY")
            If dsType.Tables(0).Rows.Count > 0 Then
                CMldata.OmPmcod = RnullS(dsType.Tables(0).Rows(0)("om_pmcod"))
                CMldata.Omname = RnullS(dsType.Tables(0).Rows(0)("om_name"))
                CMldata.OmAmt = rnull(dsType.Tables(0).Rows(0)("om_amt"))
                CMldata.OmQty = rnull(dsType.Tables(0).Rows(0)("om_qty"))
                CMldata.Omdis = rnull(dsType.Tables(0).Rows(0)("om_dis"))
                CMldata.OMTyp = rnull(dsType.Tables(0).Rows(0)("om_typ"))
                CMldata.OmPtyp = rnull(dsType.Tables(0).Rows(0)("om_ptyp"))
                CMldata.OmDtf = RnullS(dsType.Tables(0).Rows(0)("om_dtf"))
                CMldata.OmDtt = RnullS(dsType.Tables(0).Rows(0)("om_dtt"))
                CMldata.Omid = rnull(dsType.Tables(0).Rows(0)("om_id"))
                CMldata.EXIST = True
            Else
                CMldata.EXIST = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub
    ''' <summary>
    ''' Typ is forwarded unchanged, and Dt is replaced by the first returned table. This call passes
    ''' "STOCK_SERVICE_KEY" where most other calls pass "SERVICE_KEY".
    ''' </summary>
    Public Sub GetFREELINKED(ByRef Pmcod As Double, Typ As Integer, ByRef Dt As DataTable)
        Dim dsType As New DataSet
        Try
            Srv.Url = m_URL
            dsType = Srv.fvGetOfferlinked(m_InvConstring, Pmcod, Typ, "SERVICE_USER", "STOCK_SERVICE_KEY")
            Dt = dsType.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub
    ''' <summary>
    ''' Like GetFREELINKED, Dt becomes the first table the service returns. Code and Opt go to
    ''' fvGetPROMOCREATE unchanged with the same key string.
    ''' </summary>
    Public Sub GetPromoCreate(Code As String, Opt As String, ByRef Dt As DataTable)
        Dim dsType As New DataSet
        Try
            Srv.Url = m_URL
            dsType = Srv.fvGetPROMOCREATE(m_InvConstring, Code, Opt, "SERVICE_USER", "STOCK_SERVICE_KEY")
            Dt = dsType.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub
    Public Sub GetProducts(CC As String, Gc As String, Sgc As String, pmcod As String, ByRef Dt As DataTable)
        Dim DTtbl As New DataSet
        Try
            Dt = DTtbl.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub
    Public Function fbUpdaterate(Vn As Double, Dtf As String, Dtt As String, Tdet As String, Eflg As Integer) As Boolean
        Dim retval As Boolean
        Try
        Catch ex As Exception
            retval = False
        End Try
        Return retval
    End Function
    Public Sub GetSPLRATEALL(VN As Double, CMldata As ClassFreeScheme, ByRef DT As DataTable)
        Dim dsType As New DataSet
        Try
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub
    Public Function DeleteData(Code As String) As Boolean
    End Function
End Class
End Namespace
