Imports System.IO
Imports System.Xml.Serialization
Namespace allaNia
''' <summary>
''' Rental order calls for ClassRental. ClassRental goes to the service as XML, with the order lines
''' in CRH_ORDDET.
''' </summary>
Public Class ClassRentalFn

    ''' <summary>
    ''' Serializes the whole ClassRental into one XML string with XmlSerializer. AddRental and
    ''' UPDRental both send this string as the head, and the order lines go separately in Orddet.
    ''' </summary>
    Private Function RentXml(ByVal Rentdata As ClassRental) As String
        Dim x As New XmlSerializer(GetType(ClassRental))
        Dim strm As New StringWriter
        x.Serialize(strm, Rentdata)
        ' Closing the StringWriter keeps its buffer, so ToString below still returns the full XML.
        strm.Close()
        Return strm.ToString()
    End Function

    ''' <summary>
    ''' Saves a rental issue. The service's reply text is not used.
    ''' </summary>
    Public Sub AddRental(ByVal Rentdata As ClassRental, ByVal Orddet As String, ByVal Brcod As String, ByVal Rhid As Double, ByVal Rhno As String, ByVal Rhvn As Double, ByVal Locid As Double, ByVal Editdata As Integer, ByVal Srv As DBService.DBService)
        ' The caller supplies Srv, so its Url is reset to m_URL on every call rather than carried
        ' over from earlier use.
        Srv.Url = m_URL
        Srv.Add_Rental(RentXml(Rentdata), Orddet, Brcod, Rhid, Rhno, Rhvn, Locid, Editdata, "SERVICE_USER", "SERVICE_PASSWORD", m_Constring)
    End Sub

    ''' <summary>
    ''' Saves a rental return and bills it; CRH_BILLNO receives the bill number the service gave.
    ''' </summary>
    Public Sub UPDRental(ByVal Rentdata As ClassRental, ByVal Orddet As String, ByVal Brcod As String, ByVal Rhid As Double, ByVal Rhno As String, ByVal Rhvn As Double, ByVal Locid As Double, ByVal Editdata As Integer, ByVal Srv As DBService.DBService)
        Srv.Url = m_URL
        ' The XML is built before the service replies, so the sent head still carries the
        ' CRH_BILLNO held before this call. Only Rentdata holds the new bill number afterwards.
        Rentdata.CRH_BILLNO = Srv.UPD_Rental(RentXml(Rentdata), Orddet, Brcod, Rhid, Rhno, Rhvn, Locid, Editdata, "SERVICE_USER", "SERVICE_PASSWORD", m_Constring)
    End Sub

    ''' <summary>
    ''' Only the first row is read. On an exception Rentdata keeps its earlier values, CRH_EXIST
    ''' included.
    ''' </summary>
    Public Sub GetRenthead(ByVal No As String, ByVal Brcod As String, ByVal Rentdata As ClassRental, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Dim Dr As DataRow
        Try
            Srv.Url = m_URL
            ' Only Tables(0) is read. If the reply has no tables, the index throws, and the catch
            ' below shows the message.
            ds = Srv.fvGetRenthead(m_Constring, No, Brcod, "SERVICE_USER", "SERVICE_PASSWORD")
            If ds.Tables(0).Rows.Count > 0 Then
                Dr = ds.Tables(0).Rows(0)
                Rentdata.CRH_ID = rnull(Dr("crh_id"))
                Rentdata.CRH_BRCOD = RnullS(Dr("crh_brcod"))
                Rentdata.CRH_BRID = rnull(Dr("crh_brid"))
                Rentdata.CRH_VN = rnull(Dr("crh_vn"))
                Rentdata.CRH_NO = RnullS(Dr("crh_no"))
                Rentdata.CRH_DT = Rnulld(Dr("crh_dt"))
                Rentdata.CRH_NAME = RnullS(Dr("crh_name"))
                Rentdata.CRH_AD1 = RnullS(Dr("crh_ad1"))
                Rentdata.CRH_AD2 = RnullS(Dr("crh_ad2"))
                Rentdata.CRH_AD3 = RnullS(Dr("crh_ad3"))
                Rentdata.CRH_MOB = RnullS(Dr("crh_mob"))
                ' CInt rounds a fractional value to the nearest integer, and a tie goes to the
                ' even one: 2.5 becomes 2 and 3.5 becomes 4.
                Rentdata.CRH_FLG = CInt(rnull(Dr("crh_flg")))
                Rentdata.CRH_ADV = rnull(Dr("crh_adv"))
                Rentdata.CRH_TYP = CInt(rnull(Dr("crh_typ")))
                Rentdata.CRH_DURATION = CInt(rnull(Dr("crh_duration")))
                Rentdata.CRH_RDT = Rnulld(Dr("crh_rdt"))
                Rentdata.CRH_LOCID = rnull(Dr("crh_locid"))
                Rentdata.CRH_LOCNM = RnullS(Dr("crh_locnm"))
                Rentdata.CRH_LOCCOD = RnullS(Dr("crh_loccod"))
                Rentdata.CRH_ACCOD = RnullS(Dr("crh_accod"))
                Rentdata.CRH_ACID = rnull(Dr("crh_acid"))
                Rentdata.CRH_TOT = rnull(Dr("crh_tot"))
                Rentdata.CRH_TAXAMT = rnull(Dr("crh_taxamt"))
                Rentdata.CRH_BILLNO = RnullS(Dr("crh_billno"))
                ' CRH_EXIST is set to True only after every head field has been assigned.
                Rentdata.CRH_EXIST = True
            Else
                ' When no row matches, the other fields keep what they held before. Callers should
                ' check CRH_EXIST before reading them.
                Rentdata.CRH_EXIST = False
            End If
        Catch ex As Exception
            ' The error is shown and swallowed, so the caller gets no exception. It has only
            ' CRH_EXIST, left at its prior value.
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' There is no Try here, unlike GetRenthead, so service errors reach the caller. The DataSet is
    ''' returned whole, not just its first table.
    ''' </summary>
    Public Function GetRentDet(ByVal Id As Double, ByVal Brcod As String, ByVal Srv As DBService.DBService) As DataSet
        Srv.Url = m_URL
        Return Srv.fvGetRentdet(m_Constring, Id, Brcod, "SERVICE_USER", "SERVICE_PASSWORD")
    End Function

    Public Function GetPENDINGRentAL(ByVal Brcod As String, ByVal Srv As DBService.DBService) As DataSet
        Srv.Url = m_URL
        ' Only the connection string and the branch code are sent, without the two fixed strings
        ' the other calls in this class add.
        Return Srv.GetPENDINGRENTAL(m_Constring, Brcod)
    End Function

    Public Function RPT_RENTISSUE(ByVal Billno As String, ByVal Brcod As String, ByVal Srv As DBService.DBService) As DataTable
        Dim ds As New DataSet
        Srv.Url = m_URL
        ds = Srv.fvGetRPT_RENTISSUE(m_Constring, Billno, Brcod, "SERVICE_USER", "SERVICE_PASSWORD")
        ' Only the first table of the report set is returned. A reply with no tables throws here,
        ' and the exception goes to the caller.
        Return ds.Tables(0)
    End Function

    Public Function RPT_RENTBILL(ByVal Billno As String, ByVal Brcod As String, ByVal Srv As DBService.DBService) As DataTable
        Dim ds As New DataSet
        Srv.Url = m_URL
        ' Follows the same shape as RPT_RENTISSUE but asks for the bill report. Errors propagate
        ' in the same way.
        ds = Srv.RPT_RENTBILL(m_Constring, Billno, Brcod, "SERVICE_USER", "SERVICE_PASSWORD")
        Return ds.Tables(0)
    End Function
End Class
End Namespace
