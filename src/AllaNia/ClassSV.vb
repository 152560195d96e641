Imports allaNia.DBService.DBService
Imports System.Xml.Serialization
Imports System.IO
Imports System.Data.SqlClient
Namespace allaNia
''' <summary>
''' Instances are the payload sent to the service: ClassSVFn turns one into XML with XmlSerializer,
''' which writes only public read/write properties. A new private field therefore reaches the
''' service only once it has such a property. The Get methods fill the same kind of instance from a
''' returned row.
''' </summary>
<Serializable()>
Public Class ClassSV
    Private mvarBrCod As String
    Private mvarNar As String

    Private mvarVouno As Double
    Private mvarDet As String
    ''' <summary>
    ''' Stored as Integer but exposed through the Int16 editdata property, so every value it holds
    ''' came in through an Int16 setter and fits back into Int16 on read.
    ''' </summary>
    Private mvareditdata As Integer
    ''' <summary>
    ''' Set by GetSv, GetSevou and GetRevou: True when the lookup returned at least one row, False
    ''' when it returned none. If the lookup throws, it keeps its earlier value.
    ''' </summary>
    Private mvarVouExists As Boolean

    Private mvarLeDt As Date
    Private mvarBrnm As String
    Private mvarColdet As String
    Private mvarLern As String
    Private mvarAcid As Double
    Private mvarBrid As Double
    Private mvarOpcid As Double
    Public Property Opcid() As Double
        Get
            Return Me.mvarOpcid
        End Get
        Set(value As Double)
            Me.mvarOpcid = value
        End Set
    End Property
    Public Property Brid() As Double
        Get
            Brid = mvarBrid
        End Get
        Set(ByVal value As Double)
            mvarBrid = value
        End Set
    End Property

    Public Property Acid() As Double
        Get
            Acid = mvarAcid
        End Get
        Set(ByVal value As Double)
            mvarAcid = value
        End Set
    End Property
    Public Property Lern() As String
        Get
            Lern = mvarLern
        End Get
        Set(ByVal value As String)
            mvarLern = value
        End Set
    End Property
    Public Property Ledt() As Date
        Get
            Ledt = mvarLeDt
        End Get
        Set(ByVal value As Date)
            mvarLeDt = value
        End Set
    End Property
    Public Property Coldet() As String
        Get
            Coldet = mvarColdet
        End Get
        Set(ByVal value As String)
            mvarColdet = value
        End Set
    End Property
   
    Public Property Brnm() As String
        Get
            Brnm = mvarBrnm
        End Get
        Set(ByVal value As String)
            mvarBrnm = value
        End Set
    End Property
  
    Public Property editdata() As Int16
        Get
            editdata = mvareditdata
        End Get
        Set(ByVal Val As Int16)
            mvareditdata = Val
        End Set
    End Property

    Public Property Det() As String
        Get
            Det = mvarDet
        End Get
        Set(ByVal value As String)
            mvarDet = value
        End Set
    End Property


    Public Property Nar() As String
        Get
            Nar = mvarNar
        End Get
        Set(ByVal value As String)
            mvarNar = value
        End Set
    End Property


    Public Property Vouno() As Double
        Get
            Vouno = mvarVouno
        End Get
        Set(ByVal value As Double)
            mvarVouno = value
        End Set
    End Property
    Public Property Brcod() As String
        Get
            Brcod = mvarBrCod
        End Get
        Set(ByVal value As String)
            mvarBrCod = value
        End Set
    End Property

    Public Property VouExists() As Boolean
        Get
            VouExists = mvarVouExists
        End Get
        Set(ByVal value As Boolean)
            mvarVouExists = value
        End Set
    End Property
End Class
Public Class ClassSVFn

    ''' <summary>
    ''' Serializes the whole object to an XML string and hands it to the service's fbAddSV call,
    ''' together with Det, the connection string and the machine name. A False reply shows "Not
    ''' Saved" and is returned as is.
    ''' </summary>
    Public Function AddSv(ByVal tblDataObj As ClassSV, ByVal Det As String, ByVal Srv As DBService.DBService) As Boolean
        Try
            Dim Serializer As New XmlSerializer(GetType(ClassSV))
            Dim stbuilder As New System.IO.StringWriter()
            Serializer.Serialize(stbuilder, tblDataObj)
            ' StringWriter keeps its text after Close, so ToString still yields the XML on the
            ' following call.
            stbuilder.Close()
            Dim blnCheck As Boolean
            blnCheck = Srv.fbAddSV(stbuilder.ToString, Det, m_Constring, ComputerName)
            If blnCheck = False Then
                MessageBox.Show("Not Saved")
            End If
            Return blnCheck
        Catch
            ' No value is returned on this path, so after the message the caller gets False, the
            ' Boolean default.
            MsgBox(Err.Description)
        End Try
    End Function
    ''' <summary>
    ''' Same steps as AddSv, but the XML goes to fbAddSeVou.
    ''' </summary>
    Public Function AddSevou(ByVal tblDataObj As ClassSV, ByVal Det As String, ByVal Srv As DBService.DBService) As Boolean
        Try
            Dim Serializer As New XmlSerializer(GetType(ClassSV))
            Dim stbuilder As New System.IO.StringWriter()
            Serializer.Serialize(stbuilder, tblDataObj)
            stbuilder.Close()
            Dim blnCheck As Boolean
            blnCheck = Srv.fbAddSeVou(stbuilder.ToString, Det, m_Constring, ComputerName)
            If blnCheck = False Then
                MessageBox.Show("Not Saved")
            End If
            Return blnCheck
        Catch
            MsgBox(Err.Description)
        End Try
    End Function


    ''' <summary>
    ''' Vn is passed ByRef but only read. Header values come from the first returned row only; the
    ''' full table goes back through Dt so the caller sees every row.
    ''' </summary>
    Public Sub GetSv(ByRef Vn As Double, ByVal Rctdata As ClassSV, ByRef Dt As DataTable, ByVal Srv As DBService.DBService)
        Dim Dtset As New DataSet
        Try
            Dtset = Srv.fvGetSV(m_Constring, Vn, ComputerName)
            If Dtset.Tables(0).Rows.Count > 0 Then
                Rctdata.Brcod = RnullS(Dtset.Tables(0).Rows(0)!le_bc)
                Rctdata.Nar = RnullS(Dtset.Tables(0).Rows(0)!na_nar)
                ' Unlike the other columns, le_dt is not passed through RnullS. A DBNull here
                ' makes the assignment throw and the catch shows the message. Brcod and Nar stay
                ' set, while Brnm, Lern, VouExists and Dt keep their earlier values.
                Rctdata.Ledt = Dtset.Tables(0).Rows(0)!le_dt
                Rctdata.Brnm = RnullS(Dtset.Tables(0).Rows(0)!br_nm)
                Rctdata.Lern = RnullS(Dtset.Tables(0).Rows(0)!le_rn)

                Rctdata.VouExists = True
            Else
                Rctdata.VouExists = False
            End If
            ' Assigned even when the table is empty, so the caller gets a zero-row table rather
            ' than the previous one.
            Dt = Dtset.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the same header fields as GetSv, but builds the SQL text here and sends it through
    ''' fvGetAQUERY instead of a dedicated service call.
    ''' </summary>
    Public Sub GetSevou(ByRef Vn As Double, ByVal Rctdata As ClassSV, ByRef Dt As DataTable, ByVal Srv As DBService.DBService)
        Dim Dtset As New DataSet
        Dim Qrystring As String = ""
        Try
            ' Splits le_amt into two columns by le_tc. A row with le_tc '1' and le_amt 500 gives
            ' le_DRamt 500 and le_CRamt 0, while le_tc '2' gives 0 and 500; any other le_tc gives
            ' 0 in both.
            Qrystring = "select le_sn,le_cod,ac_nm,le_rn,case when le_tc='1' then le_amt else 0 end as le_DRamt,case when le_tc='2' then le_amt else 0 end as le_CRamt,"
            Qrystring = Qrystring & " le_rem,le_cdt,le_flg,le_pc,pr_nm,ac_untyp,le_dt,le_bc,na_nar,le_rc,br_nm,LE_ACID,LE_PRID from acmas with (nolock),brmas with (nolock),ledger with (nolock) "
            ' The left joins keep ledger rows that have no profit or NAR match, leaving pr_nm and
            ' na_nar as DBNull for them.
            Qrystring = Qrystring & "left join profit with (nolock) on (le_prid=pr_id) LEFT JOIN NAR WITH (NOLOCK) ON (na_vn=le_vn and na_vtyp='Se')"
            ' Only rows of voucher type 'Se' with the requested number come back, ordered by
            ' le_sn. Vn enters the text through VB's Double-to-String conversion.
            Qrystring = Qrystring & "where le_brid=br_id and le_ACid=ac_id and le_vtyp='Se' and le_vn=" & Vn & " order by le_sn"

            Dtset = Srv.fvGetAQUERY(m_Constring, Qrystring, "SERVICE_USER", "QUERY_SERVICE_KEY")
            If Dtset.Tables(0).Rows.Count > 0 Then
                Rctdata.Brcod = RnullS(Dtset.Tables(0).Rows(0)!le_bc)
                Rctdata.Nar = RnullS(Dtset.Tables(0).Rows(0)!na_nar)
                Rctdata.Ledt = Dtset.Tables(0).Rows(0)!le_dt
                Rctdata.Brnm = RnullS(Dtset.Tables(0).Rows(0)!br_nm)
                Rctdata.Lern = RnullS(Dtset.Tables(0).Rows(0)!le_rn)

                Rctdata.VouExists = True
            Else
                Rctdata.VouExists = False
            End If
            Dt = Dtset.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike AddSv and AddSevou, this points Srv at m_URL before the call, so it uses that address
    ''' whatever Url the proxy held; the other two use the proxy's current Url.
    ''' </summary>
    Public Function AddRevou(ByVal tblDataObj As ClassSV, ByVal Det As String, ByVal Srv As DBService.DBService) As Boolean
        Try
            Dim Serializer As New XmlSerializer(GetType(ClassSV))
            Dim stbuilder As New System.IO.StringWriter()
            Serializer.Serialize(stbuilder, tblDataObj)
            stbuilder.Close()
            Dim blnCheck As Boolean
            Srv.Url = m_URL
            blnCheck = Srv.fbAddRevou(stbuilder.ToString, Det, m_Constring, ComputerName)
            If blnCheck = False Then
                MessageBox.Show("Not Saved")
            End If
            Return blnCheck
        Catch
            MsgBox(Err.Description)
        End Try
    End Function

    ''' <summary>
    ''' Same row handling as GetSv, but it calls fvGetReVou after pointing Srv at m_URL.
    ''' </summary>
    Public Sub GetRevou(ByRef Vn As Double, ByVal Rctdata As ClassSV, ByRef Dt As DataTable, ByVal Srv As DBService.DBService)
        Dim Dtset As New DataSet
        Try
            Srv.Url = m_URL
            Dtset = Srv.fvGetReVou(m_Constring, Vn, ComputerName)
            If Dtset.Tables(0).Rows.Count > 0 Then
                Rctdata.Brcod = RnullS(Dtset.Tables(0).Rows(0)!le_bc)
                Rctdata.Nar = RnullS(Dtset.Tables(0).Rows(0)!na_nar)
                Rctdata.Ledt = Dtset.Tables(0).Rows(0)!le_dt
                Rctdata.Brnm = RnullS(Dtset.Tables(0).Rows(0)!br_nm)
                Rctdata.Lern = RnullS(Dtset.Tables(0).Rows(0)!le_rn)

                Rctdata.VouExists = True
            Else
                Rctdata.VouExists = False
            End If
            Dt = Dtset.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Returns whatever fvGetLastSV reports. There is no Try here, so a service failure reaches the
    ''' caller as an exception.
    ''' </summary>
    Function Get_Vou(ByVal Srv As DBService.DBService) As Double
        Dim vouno As Double
        vouno = Srv.fvGetLastSV(m_Constring)
        Return vouno
    End Function
End Class

End Namespace
