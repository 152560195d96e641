Imports System.IO
Imports System.Xml.Serialization
Namespace allaNia
''' <summary>
''' Account group master. AddGrmas sends it to the service as XML, and the public properties form
''' the elements.
''' </summary>
<Serializable()> _
Public Class ClassGrmas
    ''' <summary>
    ''' Grid and Grsn are Doubles and GetGrmas assigns them straight from rnull. Grtyp is an Integer
    ''' and goes through CInt.
    ''' </summary>
    Public Property Grid As Double
    Public Property Grcod As String
    Public Property Grnm As String
    Public Property Grsn As Double
    Public Property Grsf As String
    Public Property Grund As String
    Public Property Grtyp As Integer
    ''' <summary>
    ''' GetGrmas never sets Greditdata. AddGrmas still serializes it with whatever value the caller
    ''' gave it.
    ''' </summary>
    Public Property Greditdata As Integer
    ''' <summary>
    ''' Because it is a public property, XmlSerializer also writes GrExists into the XML that
    ''' AddGrmas sends.
    ''' </summary>
    Public Property GrExists As Boolean
End Class

''' <summary>
''' AddGrmas, GetGrmas and DeleteGrmas use the caller's service instance and change its Url.
''' GetGroupall creates its own instance.
''' </summary>
Public Class ClassGrmasFn

    Public Sub AddGrmas(ByVal tblDataObj As ClassGrmas, ByVal Srv As DBService.DBService)
        Dim x As New XmlSerializer(GetType(ClassGrmas))
        Dim strm As New StringWriter
        Dim b As Boolean
        x.Serialize(strm, tblDataObj)
        ' Closing a StringWriter keeps its text, so the ToString call below still returns the
        ' whole XML.
        strm.Close()
        Srv.Url = m_URL
        b = Srv.fbAddGroupmas(strm.ToString(), m_Constring)
        ' Only a False reply is reported. An exception from Serialize or from the service is not
        ' caught and reaches the caller.
        If b = False Then
            MessageBox.Show("not added")
        End If
    End Sub

    ''' <summary>
    ''' Only the first row is read. On an exception Grdata keeps its earlier values, GrExists
    ''' included.
    ''' </summary>
    Public Sub GetGrmas(ByVal Grcod As String, ByVal Grdata As ClassGrmas, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetGrmas(m_Constring, Grcod)
            ' Only the first row is read, even if the service returns several rows for one code.
            If ds.Tables(0).Rows.Count > 0 Then
                Grdata.Grid = rnull(ds.Tables(0).Rows(0)("gr_id"))
                Grdata.Grcod = Trim(RnullS(ds.Tables(0).Rows(0)("gr_cod")))
                Grdata.Grnm = Trim(RnullS(ds.Tables(0).Rows(0)("gr_nm")))
                Grdata.Grsn = rnull(ds.Tables(0).Rows(0)("gr_sn"))
                Grdata.Grsf = Trim(RnullS(ds.Tables(0).Rows(0)("gr_sf")))
                Grdata.Grund = Trim(RnullS(ds.Tables(0).Rows(0)("gr_und")))
                Grdata.Grtyp = CInt(rnull(ds.Tables(0).Rows(0)("gr_typ")))
                ' GrExists is set after the seven fields, so a missing column leaves it at its
                ' earlier value.
                Grdata.GrExists = True
            Else
                Grdata.GrExists = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Makes its own service instance. On failure Dt keeps the value it came in with.
    ''' </summary>
    Public Sub GetGroupall(ByRef Dt As DataTable)
        Dim ds As New DataSet
        Dim Srv As New DBService.DBService
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetgroupall(m_Constring, "SERVICE_USER", "SERVICE_PASSWORD")
            ' Dt is ByRef, so the caller's variable is replaced by the first table; any other
            ' tables are ignored.
            Dt = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub

    Public Function DeleteGrmas(ByVal Cod As String, ByVal Srv As DBService.DBService) As Boolean
        Dim a As Integer
        Srv.Url = m_URL
        a = Srv.fiDeleteGrmas(m_Constring, Cod)
        ' Any other reply gives False, for example 0 or 2. Exceptions from the service are not
        ' caught here.
        If a = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
End Class

End Namespace
