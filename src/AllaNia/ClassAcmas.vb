Imports System.IO
Imports System.Xml.Serialization
Namespace allaNia
''' <summary>
''' Account master. AddAcmas sends it to the service as XML, and the public properties form the
''' elements. The Cu* properties and DECPOS are filled by GetCurrency.
''' </summary>
<Serializable()> _
Public Class ClassAcmas
    ''' <summary>
    ''' Screens keep this id in a control's Tag (see ChequeReal's TxtCode) and pass it where the
    ''' service wants an id rather than Accod.
    ''' </summary>
    Public Property Acid As Double
    Public Property Accod As String
    Public Property Acnm As String
    Public Property Acpl As String
    Public Property Actyp As String
    Public Property AcGc As String
    Public Property Acgrid As Double
    Public Property AcMainGc As String
    Public Property AcUntyp As String
    Public Property Acseq As Double
    Public Property AcVat As Integer
    Public Property Acgstper As Integer
    Public Property Acsgstac As String
    Public Property ACCgstac As String
    Public Property AcIgstac As String
    Public Property Adad1 As String
    Public Property Adad2 As String
    Public Property Adad3 As String
    Public Property AdPh As String
    Public Property Admail As String
    Public Property AdBank As String
    Public Property AdBranch As String
    Public Property Adstno As String
    Public Property Adcstno As String
    Public Property Adrc As String
    Public Property Adcrllimit As Double
    Public Property Adcrp As Double
    Public Property AdDis As Double
    Public Property Adftyp As Integer
    Public Property AdDeatyp As Integer
    Public Property AdState As String
    Public Property Aceditdata As Integer
    ''' <summary>
    ''' Set by GetAcmas and GetAcmasMOBILE: True only after a row was found and copied.
    ''' </summary>
    Public Property AcExists As Boolean
    Public Property Cunm As String
    Public Property Curate As String
    Public Property DECPOS As Integer
    ''' <summary>
    ''' Set by GetCurrency when a currency row is found. After an exception it keeps its earlier
    ''' value.
    ''' </summary>
    Public Property Cuexists As Boolean
End Class

Public Class ClassAcmasFn

    Public Sub AddAcmas(ByVal tblDataObj As ClassAcmas, ByVal Srv As DBService.DBService)
        ' XmlSerializer writes every public read/write property, so lookup results such as
        ' AcExists and the Cu* fields are also sent to the service.
        Dim x As New XmlSerializer(GetType(ClassAcmas))
        Dim strm As New StringWriter
        Dim b As Boolean
        x.Serialize(strm, tblDataObj)
        ' Closing the StringWriter keeps its text, so ToString below still returns the XML.
        strm.Close()
        Srv.Url = m_URL
        b = Srv.fbAddAcmas(m_Constring, strm.ToString())
        ' A False answer only shows a message and raises no exception, so the caller cannot tell
        ' from this Sub whether the save worked.
        If b = False Then
            MessageBox.Show("not added")
        End If
    End Sub

    ''' <summary>
    ''' Only the first row is read. On an exception Acdata keeps its earlier values, AcExists
    ''' included.
    ''' </summary>
    Public Sub GetAcmas(ByVal Accod As String, ByVal Acdata As ClassAcmas, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetAcmas(m_Constring, Accod)
            If ds.Tables(0).Rows.Count > 0 Then
                ' Only the first row is copied, so a code matching several rows takes whichever
                ' the service lists first.
                FillAcmas(ds.Tables(0).Rows(0), Acdata)
                Acdata.AcExists = True
            Else
                Acdata.AcExists = False
            End If
        Catch ex As Exception
            ' A failing call clears AcExists but leaves the other fields as they were, so callers
            ' treat it as not found.
            Acdata.AcExists = False
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    Public Sub GetAcmasMOBILE(ByVal Mob As String, ByVal Acdata As ClassAcmas, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ' Same flow as GetAcmas, looking the account up by mobile number instead of by code.
            ds = Srv.fvGetAcMOBILE(m_Constring, Mob)
            If ds.Tables(0).Rows.Count > 0 Then
                FillAcmas(ds.Tables(0).Rows(0), Acdata)
                Acdata.AcExists = True
            Else
                Acdata.AcExists = False
            End If
        Catch ex As Exception
            Acdata.AcExists = False
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    Private Sub FillAcmas(ByVal Dr As DataRow, ByVal Acdata As ClassAcmas)
        Acdata.Acid = rnull(Dr("ac_id"))
        ' Codes and names are trimmed, while address fields are copied as stored. AcVat, Acgstper,
        ' the GST account fields and Aceditdata are not set here and keep what the object already
        ' held.
        Acdata.Accod = Trim(RnullS(Dr("ac_cod")))
        Acdata.Acnm = Trim(RnullS(Dr("ac_nm")))
        Acdata.Acpl = Trim(RnullS(Dr("ac_pl")))
        Acdata.Actyp = Trim(RnullS(Dr("ac_typ")))
        Acdata.AcGc = Trim(RnullS(Dr("ac_gc")))
        Acdata.Acgrid = rnull(Dr("ac_grid"))
        Acdata.AcMainGc = Trim(RnullS(Dr("ac_maingc")))
        Acdata.AcUntyp = Trim(RnullS(Dr("ac_untyp")))
        Acdata.Acseq = rnull(Dr("ac_seq"))
        Acdata.Adad1 = RnullS(Dr("ad_ad1"))
        Acdata.Adad2 = RnullS(Dr("ad_ad2"))
        Acdata.Adad3 = RnullS(Dr("ad_ad3"))
        Acdata.AdPh = RnullS(Dr("ad_ph"))
        Acdata.Admail = RnullS(Dr("ad_mail"))
        Acdata.AdBank = RnullS(Dr("ad_bank"))
        Acdata.AdBranch = RnullS(Dr("ad_branch"))
        Acdata.Adstno = RnullS(Dr("ad_stno"))
        Acdata.Adcstno = RnullS(Dr("ad_cstno"))
        Acdata.Adrc = RnullS(Dr("ad_rc"))
        Acdata.Adcrllimit = rnull(Dr("ad_crllimit"))
        Acdata.Adcrp = rnull(Dr("ad_crp"))
        Acdata.AdDis = rnull(Dr("ad_dis"))
        ' CInt rounds to the nearest whole number, with halves going to even, so 2.5 becomes 2 and
        ' 3.5 becomes 4.
        Acdata.Adftyp = CInt(rnull(Dr("ad_ftyp")))
        Acdata.AdDeatyp = CInt(rnull(Dr("ad_deatyp")))
        Acdata.AdState = RnullS(Dr("ad_state"))
    End Sub

    ''' <summary>
    ''' True only when the service answers 1, i.e. Code2 is a parent group of Code1.
    ''' </summary>
    Public Function Isparent(ByVal Code1 As String, ByVal Code2 As String, ByVal Srv As DBService.DBService) As Boolean
        Dim a As Integer
        Srv.Url = m_URL
        ' Any answer other than 1 returns False; there is no Try, so a service exception reaches
        ' the caller.
        a = Srv.fiIsParent(m_Constring, Code1, Code2)
        If a = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Sub GetCurrency(ByVal Curcod As Integer, ByVal Acdata As ClassAcmas, ByVal Srv As DBService.DBService)
        Dim ds As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetCurrencyMas(m_Constring, Curcod)
            If ds.Tables(0).Rows.Count > 0 Then
                Acdata.Cunm = Trim(RnullS(ds.Tables(0).Rows(0)("c_nm")))
                ' The rate is kept as the text the service returned, not converted to a number.
                Acdata.Curate = RnullS(ds.Tables(0).Rows(0)("c_rate"))
                Acdata.DECPOS = CInt(rnull(ds.Tables(0).Rows(0)("c_decpos")))
                Acdata.Cuexists = True
            Else
                Acdata.Cuexists = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    Public Function DeleteAcmas(ByVal Cod As String, ByVal Srv As DBService.DBService) As Boolean
        Dim a As Integer
        Srv.Url = m_URL
        ' Returns True only for an answer of 1; as in Isparent, exceptions are not caught here.
        a = Srv.fiDeleteAcmas(m_Constring, Cod)
        If a = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
End Class

End Namespace
