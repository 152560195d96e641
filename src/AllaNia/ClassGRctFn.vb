' Wraps one web service proxy for receipt, purchase, opening, job inward, job production and job
' outward vouchers. Save calls serialize a ClassGRct to XML and send it with the connection string
' and a client name and password; add calls write the returned voucher number back into Trhvn.
' Lookups read the first row of the first returned table into the caller's ClassGRct and set an
' exists flag. Lookups catch exceptions and show the message, while save calls and voucher-number
' getters let service errors reach the caller. Each method sets the proxy's Url from m_URL before
' calling it.
Imports System.Xml.Serialization
Imports System.IO

Namespace allaNia
Public Class ClassGRctFn
    ''' <summary>
    ''' One proxy instance is shared by every method here. Each method reassigns its Url before
    ''' calling, so a change to m_URL between calls is picked up.
    ''' </summary>
    Dim Srv As New DBService.DBService
    ''' <summary>
    ''' Sends voucher, branch, date string and id to the cancel endpoint and returns the service's
    ''' reply. If the call throws, the message is shown and the function returns Nothing, since its
    ''' result was never assigned.
    ''' </summary>
    Public Function CANCELGRN(ByVal Vn As String, ByVal Brcod As String, ByVal Dt As String, ByVal Id As Double) As String
        Dim Str As String
        Try
            Srv.Url = m_URL
            Str = Srv.fiCancelGrn(m_Constring, Vn, Brcod, Dt, Id)
            CANCELGRN = Str
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Function
    ''' <summary>
    ''' Only row 0 of the first table is read, even if the service returns more rows. Vn is passed
    ''' to the service but never changed here.
    ''' </summary>
    Public Sub Getgrnhead(ByRef Vn As String, ByVal Brcod As String, ByVal Rctdata As ClassGRct)
        Dim Ds As New DataSet
        Try
            Srv.Url = m_URL
            Ds = Srv.fvGetGRNHEAD(m_Constring, Vn, Brcod)
            ' If a field assignment below throws, the handler shows the message. Fields already
            ' copied keep their new values and GrnExists keeps its old value.
            If Ds.Tables(0).Rows.Count > 0 Then
                Rctdata.Trhbc = RnullS(Ds.Tables(0).Rows(0)("rh_brcod"))
                ' Assigned without RnullS or rnull, unlike its neighbours, so this value goes
                ' straight into Trhbilldt.
                Rctdata.Trhbilldt = Ds.Tables(0).Rows(0)("rh_bdt")
                Rctdata.Trhbillno = RnullS(Ds.Tables(0).Rows(0)("rh_rn"))
                Rctdata.Trhsucod = RnullS(Ds.Tables(0).Rows(0)("rh_sup"))
                Rctdata.Trhvn = rnull(Ds.Tables(0).Rows(0)("rh_grn"))
                Rctdata.TrhTot = rnull(Ds.Tables(0).Rows(0)("rh_amt"))
                Rctdata.TrhSupnm = RnullS(Ds.Tables(0).Rows(0)("su_nm"))
                ' TrhAdd and TrhOrdNo hold other data here. TrhAdd carries the record id, and
                ' TrhOrdNo carries the record date as text.
                Rctdata.TrhAdd = rnull(Ds.Tables(0).Rows(0)("rh_id"))
                ' The pattern gives a zero-padded year/month/day string with slashes, such as
                ' four-digit year, two-digit month and two-digit day.
                Rctdata.TrhOrdNo = Format(Ds.Tables(0).Rows(0)("rh_dt"), "yyyy/MM/dd")
                Rctdata.GrnExists = True
            Else
                Rctdata.GrnExists = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub
    ''' <summary>
    ''' Only the branch code is copied into Rctdata, and the branch name is cleared. The detail rows
    ''' come back through Dt.
    ''' </summary>
    Public Sub GetTOp(ByRef Vn As Double, ByVal Rctdata As ClassGRct, ByRef Dt As DataTable)
        Dim Ds, dts As New DataSet
        Try
            Srv.Url = m_URL
            Ds = Srv.fvGetTOp(m_Constring, Vn, dts, "YOUR_CLIENT_NAME", "YOUR_SERVICE_PASSWORD")
            If Ds.Tables(0).Rows.Count > 0 Then
                Rctdata.Trhbc = RnullS(Ds.Tables(0).Rows(0)("Trh_brcod"))
                Rctdata.TrhBrnm = ""
                Rctdata.TrhExists = True
            Else
                Rctdata.TrhExists = False
            End If
            ' Dt takes the first table of dts after the call. If dts has no table this throws, the
            ' message is shown, and Dt keeps what the caller passed in.
            Dt = dts.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub
    ''' <summary>
    ''' XmlSerializer writes the public members of ClassGRct into XML, so the whole object goes to
    ''' the service in one string. The session date is sent as yyyy-MM-dd text, and the reply is
    ''' shown before it is returned.
    ''' </summary>
    Public Function UpdateOP(ByVal SpRctObj As ClassGRct) As String
        Dim Ser As New XmlSerializer(GetType(ClassGRct))
        UpdateOP = ""
        Dim Sw = New StringWriter()
        Ser.Serialize(Sw, SpRctObj)
        ' Closing a StringWriter keeps its text, so Sw.ToString below still returns the serialized
        ' XML.
        Sw.Close()
        Srv.Url = m_URL
        UpdateOP = Srv.fsUpdateOp(Sw.ToString, m_Constring, m_LogedinUser, Format(m_Date, "yyyy-MM-dd").ToString, "YOUR_CLIENT_NAME", "YOUR_SERVICE_PASSWORD")
        MessageBox.Show(UpdateOP)
        Return UpdateOP
    End Function
    ''' <summary>
    ''' Tdet is sent as its own argument alongside the XML.
    ''' </summary>
    Public Sub InsertdataOp(ByVal SpRctObj As ClassGRct)
        Dim Ser As New XmlSerializer(GetType(ClassGRct))
        Dim Vno As Double
        Dim Sw = New StringWriter()
        Ser.Serialize(Sw, SpRctObj)
        Sw.Close()
        Srv.Url = m_URL
        Vno = Srv.fbAddOp(Sw.ToString, m_Constring, "YOUR_CLIENT_NAME", "YOUR_SERVICE_PASSWORD", SpRctObj.Tdet)
        ' A returned number of 0 means the add failed. Trhvn is still overwritten below, so after
        ' a failure the object holds 0 as its voucher number.
        If Vno = 0 Then
            MessageBox.Show("not added")
        End If
        SpRctObj.Trhvn = Vno
    End Sub
    ''' <summary>
    ''' Returns the opening voucher number that the service reports. It has no handler, so a service
    ''' failure reaches the caller.
    ''' </summary>
    Public Function GetOpVouno() As Double
        Dim Vou As Integer
        Srv.Url = m_URL
        Vou = Srv.fDGetTOpVou(m_Constring, "YOUR_CLIENT_NAME", "YOUR_SERVICE_PASSWORD")
        Return Vou
    End Function
    ''' <summary>
    ''' Sends both Tdet and Adjdet with the XML to the import add endpoint. The 0-means-failed rule
    ''' and the Trhvn write-back work the same way as in InsertdataOp.
    ''' </summary>
    Public Sub Insertdata(ByVal SpRctObj As ClassGRct)
        Dim Ser As New XmlSerializer(GetType(ClassGRct))
        Dim Vno As Double
        Dim Sw = New StringWriter()
        Ser.Serialize(Sw, SpRctObj)
        Sw.Close()
        Srv.Url = m_URL
        Vno = Srv.fbAddRctIMPORT(Sw.ToString, m_Constring, SpRctObj.Tdet, SpRctObj.Adjdet, "YOUR_CLIENT_NAME", "YOUR_SERVICE_PASSWORD")
        If Vno = 0 Then
            MessageBox.Show("not added")
        End If
        SpRctObj.Trhvn = Vno
    End Sub
    ''' <summary>
    ''' Job inward add. It uses the same XML-plus-Tdet pattern, and the returned number goes into
    ''' Trhvn even when it is 0.
    ''' </summary>
    Public Sub InsertJobinward(ByVal SpRctObj As ClassGRct)
        Dim Ser As New XmlSerializer(GetType(ClassGRct))
        Dim Vno As Double
        Dim Sw = New StringWriter()
        Ser.Serialize(Sw, SpRctObj)
        Sw.Close()
        Srv.Url = m_URL
        Vno = Srv.fbAddTjobinward(Sw.ToString, m_Constring, SpRctObj.Tdet, "YOUR_CLIENT_NAME", "YOUR_SERVICE_PASSWORD")
        If Vno = 0 Then
            MessageBox.Show("not added")
        End If
        SpRctObj.Trhvn = Vno
    End Sub
    ''' <summary>
    ''' Job production add. Pmcod and Pmid go as separate arguments, next to the XML and Tdet.
    ''' </summary>
    Public Sub InsertJobpRODUCTION(ByVal SpRctObj As ClassGRct, ByVal Pmcod As String, ByVal Pmid As Double)
        Dim Ser As New XmlSerializer(GetType(ClassGRct))
        Dim Vno As Double
        Dim Sw = New StringWriter()
        Ser.Serialize(Sw, SpRctObj)
        Sw.Close()
        Srv.Url = m_URL
        Vno = Srv.fbAddTjobPRODUCION(Sw.ToString, m_Constring, Pmcod, Pmid, SpRctObj.Tdet, "YOUR_CLIENT_NAME", "YOUR_SERVICE_PASSWORD")
        If Vno = 0 Then
            MessageBox.Show("not added")
        End If
        SpRctObj.Trhvn = Vno
    End Sub
    ''' <summary>
    ''' Job outward add. It follows the same pattern as the inward and production adds.
    ''' </summary>
    Public Sub InsertJobOUTWARD(ByVal SpRctObj As ClassGRct)
        Dim Ser As New XmlSerializer(GetType(ClassGRct))
        Dim Vno As Double
        Dim Sw = New StringWriter()
        Ser.Serialize(Sw, SpRctObj)
        Sw.Close()
        Srv.Url = m_URL
        Vno = Srv.fbAddTjobOUTWARD(Sw.ToString, m_Constring, SpRctObj.Tdet, "YOUR_CLIENT_NAME", "YOUR_SERVICE_PASSWORD")
        If Vno = 0 Then
            MessageBox.Show("not added")
        End If
        SpRctObj.Trhvn = Vno
    End Sub
    ''' <summary>
    ''' Only dts supplies the result. Dt is its first table after the call, and Vn goes unchanged to
    ''' the service.
    ''' </summary>
    Public Sub GetAcctemp(ByRef Vn As Double, ByRef Dt As DataTable)
        Dim Ds As New DataSet : Dim dts As New DataSet
        Try
            Srv.Url = m_URL
            Ds = Srv.fvGetacctemp(m_Constring, Vn, dts, "YOUR_CLIENT_NAME", "YOUR_SERVICE_PASSWORD")
            Dt = dts.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub
    ''' <summary>
    ''' Also sends the decimal-position setting and two procedure names built on m_sAcbase. For
    ''' example, an m_sAcbase of "ACC" gives "ACC.dbo.get_puvou" and "ACC.dbo.add_ledger". Acpostdet
    ''' is sent as its own argument.
    ''' </summary>
    Public Function UpdatePurchase(ByVal SpRctObj As ClassGRct) As String
        Dim Ser As New XmlSerializer(GetType(ClassGRct))
        UpdatePurchase = ""
        Dim Sw = New StringWriter()
        Ser.Serialize(Sw, SpRctObj)
        Sw.Close()
        Srv.Url = m_URL
        ' The session date goes as yyyy-MM-dd text. The reply string is shown to the user whatever
        ' it says.
        UpdatePurchase = Srv.fsUpdatePurchase(Sw.ToString, m_Constring, m_LogedinUser, m_IDecpos, Format(m_Date, "yyyy-MM-dd").ToString, m_sAcbase & ".dbo.get_puvou" _
                                              , m_sAcbase & ".dbo.add_ledger", SpRctObj.Acpostdet, "YOUR_CLIENT_NAME", "YOUR_SERVICE_PASSWORD")
        MessageBox.Show(UpdatePurchase)
        Return UpdatePurchase
    End Function
    ''' <summary>
    ''' Same as UpdatePurchase but without the procedure names or posting details; an empty string
    ''' fills that argument slot.
    ''' </summary>
    Public Function UpdateJOBINWARD(ByVal SpRctObj As ClassGRct) As String
        Dim Ser As New XmlSerializer(GetType(ClassGRct))
        UpdateJOBINWARD = ""
        Dim Sw = New StringWriter()
        Ser.Serialize(Sw, SpRctObj)
        Sw.Close()
        Srv.Url = m_URL
        UpdateJOBINWARD = Srv.fsUpdateJOBINWARD(Sw.ToString, m_Constring, m_LogedinUser, m_IDecpos, Format(m_Date, "yyyy-MM-dd").ToString, "", "YOUR_CLIENT_NAME", "YOUR_SERVICE_PASSWORD")
        MessageBox.Show(UpdateJOBINWARD)
        Return UpdateJOBINWARD
    End Function
    ''' <summary>
    ''' Uses the caller's Dt string instead of the session date. PMCOD and PMID are sent separately
    ''' from the XML.
    ''' </summary>
    Public Function UpdateJOBPRODUCTION(ByVal SpRctObj As ClassGRct, ByVal Dt As String, ByVal PMCOD As String, ByVal PMID As Double) As String
        Dim Ser As New XmlSerializer(GetType(ClassGRct))
        UpdateJOBPRODUCTION = ""
        Dim Sw = New StringWriter()
        Ser.Serialize(Sw, SpRctObj)
        Sw.Close()
        Srv.Url = m_URL
        UpdateJOBPRODUCTION = Srv.fsUpdateJOBPRODUCTION(Sw.ToString, m_Constring, PMCOD, PMID, m_LogedinUser, m_IDecpos, Dt, "", "YOUR_CLIENT_NAME", "YOUR_SERVICE_PASSWORD")
        MessageBox.Show(UpdateJOBPRODUCTION)
        Return UpdateJOBPRODUCTION
    End Function
    ''' <summary>
    ''' EDBILLNO is the second argument, ahead of the connection string.
    ''' </summary>
    Public Function UpdateJOBOUTWARD(ByVal SpRctObj As ClassGRct, ByVal Dt As String, ByVal EDBILLNO As String) As String
        Dim Ser As New XmlSerializer(GetType(ClassGRct))
        UpdateJOBOUTWARD = ""
        Dim Sw = New StringWriter()
        Ser.Serialize(Sw, SpRctObj)
        Sw.Close()
        Srv.Url = m_URL
        UpdateJOBOUTWARD = Srv.fsUpdateJOBOUTWARD(Sw.ToString, EDBILLNO, m_Constring, m_LogedinUser, m_IDecpos, Dt, "", "YOUR_CLIENT_NAME", "YOUR_SERVICE_PASSWORD")
        ' Mid(…, 1, 5) takes the first five characters, so a reply such as "Error: no stock" is
        ' shown. Any other reply is returned silently, unlike the other update methods, which
        ' always show their reply.
        If Mid(UpdateJOBOUTWARD, 1, 5) = "Error" Then
            MessageBox.Show(UpdateJOBOUTWARD)
        End If

        Return UpdateJOBOUTWARD
    End Function
    Public Function UpdateDumPurchase(ByVal SpRctObj As ClassGRct, ByVal Dt As String) As String
        Dim Ser As New XmlSerializer(GetType(ClassGRct))
        UpdateDumPurchase = ""
        Dim Sw = New StringWriter()
        Ser.Serialize(Sw, SpRctObj)
        Sw.Close()
        Srv.Url = m_URL
        MessageBox.Show(UpdateDumPurchase)
        Return UpdateDumPurchase
    End Function
    Public Sub UpdateAddadhoctemp(ByVal Vno As Double, ByVal Stid As Double, ByVal Slno As Integer)
        Srv.Url = m_URL
    End Sub
    ''' <summary>
    ''' Expects three tables, mapped in order to Dt, Exdt and Adt.
    ''' </summary>
    Public Sub RptTrct(ByRef Dt As DataTable, ByRef Exdt As DataTable, ByRef Adt As DataTable, ByVal Vno As Double, ByVal Brcod As String)
        Dim Ds As New DataSet
        Try
            Srv.Url = m_URL
            Ds = Srv.RPT_TRct(m_Constring, Vno, Brcod, "YOUR_REPORT_CLIENT", "YOUR_REPORT_KEY")
            ' Assignments run left to right. If the DataSet has fewer tables, the earlier outputs
            ' are set, the missing index throws, and the handler shows the message.
            Dt = Ds.Tables(0) : Exdt = Ds.Tables(1) : Adt = Ds.Tables(2)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub
    ''' <summary>
    ''' Receipt voucher number from the service; this one does not filter by branch.
    ''' </summary>
    Public Function GetVouno() As Double
        Dim Vou As Integer
        Srv.Url = m_URL
        Vou = Srv.fDGetTRctVou(m_Constring, "YOUR_CLIENT_NAME", "YOUR_SERVICE_PASSWORD")
        Return Vou
    End Function
    ''' <summary>
    ''' Job inward voucher number for the given branch.
    ''' </summary>
    Public Function GetJobInwardVouno(ByVal Brcod As String) As Double
        Dim Vou As Integer
        Srv.Url = m_URL
        Vou = Srv.fDGetTJINWARDVou(m_Constring, Brcod, "YOUR_CLIENT_NAME", "YOUR_SERVICE_PASSWORD")
        Return Vou
    End Function
    ''' <summary>
    ''' Job outward voucher number for the given branch.
    ''' </summary>
    Public Function GetJobOutwardVouno(ByVal Brcod As String) As Double
        Dim Vou As Integer
        Srv.Url = m_URL
        Vou = Srv.fDGetTJOUTWARDVou(m_Constring, Brcod, "YOUR_CLIENT_NAME", "YOUR_SERVICE_PASSWORD")
        Return Vou
    End Function
    ''' <summary>
    ''' Job production voucher number for the given branch.
    ''' </summary>
    Public Function GetJobProductionVouno(ByVal Brcod As String) As Double
        Dim Vou As Integer
        Srv.Url = m_URL
        Vou = Srv.fDGetTJPRODUCTIONVou(m_Constring, Brcod, "YOUR_CLIENT_NAME", "YOUR_SERVICE_PASSWORD")
        Return Vou
    End Function
   
    ''' <summary>
    ''' Loads the full receipt header from row 0 into Rctdata, and puts the detail rows in Dt
    ''' through dts. TrhBrnm is cleared rather than read.
    ''' </summary>
    Public Sub GetTRct(ByRef Vn As Double, ByVal Rctdata As ClassGRct, ByRef Dt As DataTable)
        Dim Ds As New DataSet : Dim dts As New DataSet
        Try
            Srv.Url = m_URL
            Ds = Srv.fvGetTRct(m_Constring, Vn, dts, "YOUR_CLIENT_NAME", "YOUR_SERVICE_PASSWORD")
            If Ds.Tables(0).Rows.Count > 0 Then
                Rctdata.Trhbc = RnullS(Ds.Tables(0).Rows(0)("Trh_brcod"))
                Rctdata.Trhbilldt = Ds.Tables(0).Rows(0)("Trh_bdt")
                Rctdata.Trhbillno = RnullS(Ds.Tables(0).Rows(0)("Trh_rn"))
                Rctdata.Trhsucod = RnullS(Ds.Tables(0).Rows(0)("Trh_sup"))
                Rctdata.Trhtyp = rnull(Ds.Tables(0).Rows(0)("Trh_typ"))
                Rctdata.TrhFri = rnull(Ds.Tables(0).Rows(0)("Trh_FRI"))
                Rctdata.Odisper = rnull(Ds.Tables(0).Rows(0)("Trh_odis"))
                Rctdata.TrhExp = rnull(Ds.Tables(0).Rows(0)("Trh_exp"))
                Rctdata.TrhOrdNo = RnullS(Ds.Tables(0).Rows(0)("Trh_ordno"))
                Rctdata.Trhvn = rnull(Ds.Tables(0).Rows(0)("Trh_Vn"))
                Rctdata.TrhAdd = rnull(Ds.Tables(0).Rows(0)("Trh_add"))
                Rctdata.TrhTaxamt = rnull(Ds.Tables(0).Rows(0)("Trh_TAXAMT"))
                Rctdata.Trhless = rnull(Ds.Tables(0).Rows(0)("Trh_less"))
                Rctdata.TrhBrnm = ""
                Rctdata.TrhSupnm = RnullS(Ds.Tables(0).Rows(0)("su_nm"))
                Rctdata.CrAcCode = RnullS(Ds.Tables(0).Rows(0)("Trh_craccode"))
                Rctdata.TrhRemark = RnullS(Ds.Tables(0).Rows(0)("Trh_Remark"))
                Rctdata.TrhCurrate = rnull(Ds.Tables(0).Rows(0)("Trh_CURRATE"))
                Rctdata.TrhCurcod = rnull(Ds.Tables(0).Rows(0)("Trh_CURCOD"))
                Rctdata.ImportId = rnull(Ds.Tables(0).Rows(0)("Trh_importid"))
                Rctdata.ImportType = rnull(Ds.Tables(0).Rows(0)("Trh_importtype"))
                ' TrhImport is derived from the type. For example, Trh_typ 2 gives TrhImport 1,
                ' and any other type such as 1 gives 0.
                If Rctdata.Trhtyp = 2 Then
                    Rctdata.TrhImport = 1
                Else
                    Rctdata.TrhImport = 0
                End If
                Rctdata.TrhExists = True
            Else
                Rctdata.TrhExists = False
            End If
            Dt = dts.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub
    ''' <summary>
    ''' Same load pattern as GetTRct, but reads jh_ columns, scopes the lookup by branch, and copies
    ''' only the main header fields.
    ''' </summary>
    Public Sub GetTJobwinward(ByRef Vn As Double, ByVal Brcod As String, ByVal Rctdata As ClassGRct, ByRef Dt As DataTable)
        Dim Ds As New DataSet : Dim dts As New DataSet
        Try
            Srv.Url = m_URL
            Ds = Srv.fvGetTjobinward(m_Constring, Vn, Brcod, dts, "YOUR_CLIENT_NAME", "YOUR_SERVICE_PASSWORD")
                If Ds.Tables(0).Rows.Count > 0 Then
                    Rctdata.Trhbc = RnullS(Ds.Tables(0).Rows(0)("jh_brcod"))
                    Rctdata.Trhbilldt = Ds.Tables(0).Rows(0)("jh_bdt")
                    Rctdata.Trhbillno = RnullS(Ds.Tables(0).Rows(0)("jh_rn"))
                    Rctdata.Trhsucod = RnullS(Ds.Tables(0).Rows(0)("jh_sucod"))
                    Rctdata.Trhvn = rnull(Ds.Tables(0).Rows(0)("jh_Vn"))
                    Rctdata.TrhSupnm = RnullS(Ds.Tables(0).Rows(0)("su_nm"))
                    Rctdata.TrhExists = True
                Else
                    Rctdata.TrhExists = False
                End If
            Dt = dts.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub
    ''' <summary>
    ''' TrhOrdNo, TrhFri and Adjdet hold JPH_PMCOD, JPH_PMID and PM_nm here. These match the Pmcod
    ''' and Pmid that InsertJobpRODUCTION and UpdateJOBPRODUCTION take as separate arguments.
    ''' </summary>
    Public Sub GetTJobproduction(ByRef Vn As Double, ByVal Brcod As String, ByVal Rctdata As ClassGRct, ByRef Dt As DataTable)
        Dim Ds As New DataSet : Dim dts As New DataSet
        Try
            Srv.Url = m_URL
            Ds = Srv.fvGetTjobPRODUCTION(m_Constring, Vn, Brcod, dts, "YOUR_CLIENT_NAME", "YOUR_SERVICE_PASSWORD")
            If Ds.Tables(0).Rows.Count > 0 Then
                Rctdata.Trhbc = RnullS(Ds.Tables(0).Rows(0)("jph_brcod"))
                ' The bill date comes from jph_dt, since this header has no separate bill date
                ' column.
                Rctdata.Trhbilldt = Ds.Tables(0).Rows(0)("jph_dt")
                Rctdata.Trhsucod = RnullS(Ds.Tables(0).Rows(0)("jph_sucod"))
                Rctdata.Trhvn = rnull(Ds.Tables(0).Rows(0)("jph_Vn"))
                Rctdata.TrhSupnm = RnullS(Ds.Tables(0).Rows(0)("su_nm"))
                Rctdata.TrhOrdNo = RnullS(Ds.Tables(0).Rows(0)("JPH_PMCOD"))
                Rctdata.TrhFri = rnull(Ds.Tables(0).Rows(0)("JPH_PMID"))
                Rctdata.Adjdet = RnullS(Ds.Tables(0).Rows(0)("PM_nm"))
                Rctdata.TrhExists = True
            Else
                Rctdata.TrhExists = False
            End If
            Dt = dts.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub
    ''' <summary>
    ''' Reads joh_ columns. The bill date comes from joh_dt, and there is no bill number.
    ''' </summary>
    Public Sub GetTJobOutward(ByRef Vn As Double, ByVal Brcod As String, ByVal Rctdata As ClassGRct, ByRef Dt As DataTable)
        Dim Ds As New DataSet : Dim dts As New DataSet
        Try
            Srv.Url = m_URL
            Ds = Srv.fvGetTjoboutward(m_Constring, Vn, Brcod, dts, "YOUR_CLIENT_NAME", "YOUR_SERVICE_PASSWORD")
                If Ds.Tables(0).Rows.Count > 0 Then
                    Rctdata.Trhbc = RnullS(Ds.Tables(0).Rows(0)("jOh_brcod"))
                    Rctdata.Trhbilldt = Ds.Tables(0).Rows(0)("joh_dt")
                    Rctdata.Trhsucod = RnullS(Ds.Tables(0).Rows(0)("joh_sucod"))
                    Rctdata.Trhvn = rnull(Ds.Tables(0).Rows(0)("joh_Vn"))
                    Rctdata.TrhSupnm = RnullS(Ds.Tables(0).Rows(0)("su_nm"))
                    Rctdata.TrhExists = True
                Else
                    Rctdata.TrhExists = False
                End If
            Dt = dts.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub
    ''' <summary>
    ''' Returns st_vn from the first matching purchase. It returns an empty string when nothing
    ''' matches or when the call throws.
    ''' </summary>
    Public Function CheckDuplicate(ByVal Sup As String, ByVal Billno As String, ByVal Bdt As String) As String
        Dim Ds As New DataSet
        CheckDuplicate = ""
        Try
            Srv.Url = m_URL
            ' The service takes the bill date before the bill number, the reverse of this method's
            ' parameter order.
            Ds = Srv.fvCHECKDUPPURCHASE(m_Constring, Sup, Bdt, Billno, "YOUR_CLIENT_NAME", "YOUR_SERVICE_PASSWORD")
            If Ds.Tables(0).Rows.Count > 0 Then
                CheckDuplicate = RnullS(Ds.Tables(0).Rows(0)("st_vn"))
            Else
                CheckDuplicate = ""
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
        Return CheckDuplicate
    End Function
    ''' <summary>
    ''' Fills only Dt from the first returned table. Rctdata and Vn are not changed.
    ''' </summary>
    Public Sub GetRctAdj(ByRef Vn As Double, ByVal Rctdata As ClassGRct, ByRef Dt As DataTable)
        Dim Ds As New DataSet
        Try
            Srv.Url = m_URL
            Ds = Srv.fvGetRctAdj(m_Constring, Vn, "YOUR_CLIENT_NAME", "YOUR_SERVICE_PASSWORD")
            Dt = Ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub
    ''' <summary>
    ''' Srv.Url is set outside the Try, so only the service call and the table access are covered by
    ''' the handler.
    ''' </summary>
    Function GET_TFRBILL(ByVal Billno As String, ByVal Brcod As String, ByVal Typ As Integer, ByVal BrAcCode As String, ByVal Rctdata As ClassGRct) As DataTable
        Dim Ds As New DataSet
        Srv.Url = m_URL
        Try
            Ds = Srv.fvImportBill(m_Constring, Billno, Brcod, Typ, BrAcCode)
            ' Importexist tells the caller whether any rows came back. On exception it keeps its
            ' old value.
            If Ds.Tables(0).Rows.Count > 0 Then
                Rctdata.Importexist = True
            Else
                Rctdata.Importexist = False
            End If
            GET_TFRBILL = Ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
            ' Callers get Nothing instead of a table after a failure, so they need to check before
            ' using the result.
            GET_TFRBILL = Nothing
        End Try
        Return GET_TFRBILL
    End Function
    ''' <summary>
    ''' Returns the first table of import bill heads for the account code. After an exception the
    ''' message is shown and the result is Nothing.
    ''' </summary>
    Function GET_TFRBILLPENDING(ByVal BrAcCode As String) As DataTable
        Dim Ds As New DataSet
        Srv.Url = m_URL
        Try
            Ds = Srv.fvImportBillHEAD(m_Constring, BrAcCode)
            GET_TFRBILLPENDING = Ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
            GET_TFRBILLPENDING = Nothing
        End Try
    End Function

End Class
End Namespace
