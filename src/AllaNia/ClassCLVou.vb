' Defines ClassCLVou, a property bag of voucher, ledger, account and branch fields, and
' ClassCLVouFn, which moves it to and from a DBService. AddCLVou serializes the whole object to
' XML and sends it with a separate detail string. GetCLVou reads a voucher by number, copies three
' header fields and hands back the full row table. Get_Vou asks the service for the last voucher
' number. The service instance is passed in, so the caller must set its URL, and m_Constring
' selects the database.
Imports System.IO
Imports System.Xml.Serialization
Namespace allaNia
#Region "ClassCLVou "
''' <summary>
''' This class has no logic of its own. Until a caller or GetCLVou fills it, a new instance holds
''' Nothing strings, zero numbers and Date.MinValue dates.
''' </summary>
<Serializable()> _
Public Class ClassCLVou

    Private mvarAccod As String
    Private mvarBrCod As String
    Private mvarRemark As String
    Private mvarNar As String
    Private mvarVouno As Double
    Private mvarDet As String
    ''' <summary>
    ''' The field is stored as Integer but exposed as Int16 through editdata. Only that setter
    ''' writes it, so the value always fits when read back.
    ''' </summary>
    Private mvareditdata As Integer
    ''' <summary>
    ''' GetCLVou sets this to True when the service returned at least one row for the voucher
    ''' number, and to False otherwise.
    ''' </summary>
    Private mvarVouExists As Boolean
    Private mvarLern As String
    Private mvarLeCldt As Date
    Private mvarLeFlg As String
    Private mvarLeOpc As String
    Private mvarLeDt As Date
    Private mvarLeAmt As Double
    Private mvarAcnm As String
    Private mvarBrnm As String
    Private mvarColdet As String
    Private mvarAcuntyp As String
    Private mvarRc As String
    Private mvarBdt As String
    Private mvarAcid As Double
    Private mvarBrid As Double
    Private mvarOpcid As Double

    Public Property Opcid() As Double
        Get
            Opcid = mvarOpcid
        End Get
        Set(ByVal value As Double)
            mvarOpcid = value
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

    Public Property Bdt() As String
        Get
            Bdt = mvarBdt
        End Get
        Set(ByVal value As String)
            mvarBdt = value
        End Set
    End Property

    Public Property Rc() As String
        Get
            Rc = mvarRc
        End Get
        Set(ByVal value As String)
            mvarRc = value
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

    Public Property LeCldt() As Date
        Get
            LeCldt = mvarLeCldt
        End Get
        Set(ByVal value As Date)
            mvarLeCldt = value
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

    Public Property Acnm() As String
        Get
            Acnm = mvarAcnm
        End Get
        Set(ByVal value As String)
            mvarAcnm = value
        End Set
    End Property

    Public Property Acuntyp() As String
        Get
            Acuntyp = mvarAcuntyp
        End Get
        Set(ByVal value As String)
            mvarAcuntyp = value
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

    Public Property Lern() As String
        Get
            Lern = mvarLern
        End Get
        Set(ByVal value As String)
            mvarLern = value
        End Set
    End Property

    Public Property Leflg() As String
        Get
            Leflg = mvarLeFlg
        End Get
        Set(ByVal value As String)
            mvarLeFlg = value
        End Set
    End Property

    Public Property Leopc() As String
        Get
            Leopc = mvarLeOpc
        End Get
        Set(ByVal value As String)
            mvarLeOpc = value
        End Set
    End Property

    Public Property editdata() As Int16
        Get
            editdata = mvareditdata
        End Get
        Set(ByVal value As Int16)
            mvareditdata = value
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
    Public Property LeAmt() As Double
        Get
            LeAmt = mvarLeAmt
        End Get
        Set(ByVal value As Double)
            mvarLeAmt = value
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
    Public Property Remark() As String
        Get
            Remark = mvarRemark
        End Get
        Set(ByVal value As String)
            mvarRemark = value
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
    Public Property Accod() As String
        Get
            Accod = mvarAccod
        End Get
        Set(ByVal value As String)
            mvarAccod = value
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
#End Region
#Region "ClassCLVouFn "
Public Class ClassCLVouFn


    ''' <summary>
    ''' Returns the service's success flag and also shows a message when it is False, so callers
    ''' need not report the failure again.
    ''' </summary>
    Public Function AddCLVou(ByVal tblDataObj As ClassCLVou, ByVal Det As String, ByVal Srv As DBService.DBService) As Boolean
        Dim xs As New XmlSerializer(GetType(ClassCLVou))
        Dim sw As New StringWriter
        xs.Serialize(sw, tblDataObj)
        sw.Close()
        Dim bOk As Boolean
        ' Det is sent as a separate argument next to the XML, which also carries the object's own
        ' Det property.
        bOk = Srv.fbAddCLVou(sw.ToString(), Det, m_Constring)

        If bOk = False Then
            MessageBox.Show("Not Saved")
        End If
        Return bOk
    End Function

    ''' <summary>
    ''' Fills Rctdata from the first row only and returns the whole first table in Dt. A caller can
    ''' therefore list every line while reading header fields from Rctdata. Vn is ByRef but is never
    ''' reassigned here.
    ''' </summary>
    Public Sub GetCLVou(ByRef Vn As Double, ByVal Rctdata As ClassCLVou, ByRef Dt As DataTable, ByVal Srv As DBService.DBService)
        Dim Rctds As New DataSet
        Try
            Rctds = Srv.fvGetCLVou(m_Constring, Vn)
            If Rctds.Tables(0).Rows.Count > 0 Then
                ' le_dt is assigned directly, so a DBNull there throws. The Catch reports it, and
                ' Dt and VouExists keep their previous values.
                Rctdata.Ledt = Rctds.Tables(0).Rows(0)("le_dt")
                Rctdata.Brcod = RnullS(Rctds.Tables(0).Rows(0)("le_bc"))
                Rctdata.Brnm = RnullS(Rctds.Tables(0).Rows(0)("br_nm"))
                ' Only le_dt, le_bc and br_nm are copied; other properties such as Accod or LeAmt
                ' keep whatever the caller set.
                Rctdata.VouExists = True
            Else
                Rctdata.VouExists = False
            End If
            ' This runs in both branches, so with zero rows Dt is an empty table rather than
            ' Nothing.
            Dt = Rctds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the service's value unchanged; no increment happens here, so any next-number
    ''' arithmetic is left to the caller.
    ''' </summary>
    Public Function Get_Vou(ByVal Srv As DBService.DBService) As Double

        Get_Vou = Srv.fvGetLastCLVou(m_Constring)

    End Function
End Class
#End Region
End Namespace
