' Carries one record between the forms and the database web service, turning it into XML for
' writes and filling it from DataSets on reads. ClassPret only holds values, and XmlSerializer
' writes every public read/write property as an XML element, including the auto-implemented
' TrhRemark. ClassPretFn keeps one DBService instance for its lifetime and sets its Url to m_URL
' before each call. Insertdata and UpdatePurchaseReurn send the serialized record along with
' separate detail strings. The read methods return the first table of the service's reply, either
' through a ByRef DataTable or as the return value.
Imports System.Xml.Serialization
Imports System.IO

Namespace allaNia
''' <summary>
''' XmlSerializer reads the public properties, not these private fields. It also needs the implicit
''' parameterless constructor, which this class keeps by declaring no constructor.
''' </summary>
Public Class ClassPret
    Private M_Trhtyp As Integer
    Private M_Trhbilldt As Date
    Private M_Trhvn As Double
    Private M_Trhsucod As String
    Private M_Trhbc As String
    Private M_Trhbillno As String
    Private M_Tdet As String
    ''' <summary>
    ''' GetTRct sets this to report whether a header row came back, and it is serialized along with
    ''' the rest of the record.
    ''' </summary>
    Private M_TrhExists As Boolean
    Private M_TrhAdd As Double
    Private M_TrhLess As Double
    Private M_TrhTot As Double
    Private M_TrhCrp As Integer
    Private M_TrhRtyp As Boolean
    Private M_TrhOrdno As String
    Private M_Supnm As String
    Private M_Brnm As String
    Private M_TrhDisamt As Double
    Private M_TrhTaxamt As Double
    Private M_TrhFri As Double
    Private M_TrhExp As Double
    Private M_odisper As Double
    Private M_Coi As Double
    Private M_Adjdet As String
    Private M_Acpostdet As String
    Private M_acid As Double
    Public Property TrhRemark() As String
    Public Property Acid() As Double
        Get
            Return M_acid
        End Get
        Set(ByVal value As Double)
            M_acid = value
        End Set
    End Property
    Public Property AcpostDet() As String
        Get
            Return M_Acpostdet
        End Get
        Set(ByVal value As String)
            M_Acpostdet = value
        End Set
    End Property

    Public Property Adjdet() As String
        Get
            Return M_Adjdet
        End Get
        Set(ByVal value As String)
            M_Adjdet = value
        End Set
    End Property


    Public Property Coi() As Double
        Get
            Return M_Coi
        End Get
        Set(ByVal value As Double)
            M_Coi = value
        End Set
    End Property

    Public Property Odisper() As Double
        Get
            Return M_odisper
        End Get
        Set(ByVal value As Double)
            M_odisper = value
        End Set
    End Property

    Public Property TrhExp() As Double
        Get
            Return M_TrhExp
        End Get
        Set(ByVal value As Double)
            M_TrhExp = value
        End Set
    End Property
    Public Property TrhFri() As Double
        Get
            Return M_TrhFri
        End Get
        Set(ByVal value As Double)
            M_TrhFri = value
        End Set
    End Property

    Public Property TrhTaxamt() As Double
        Get
            Return M_TrhTaxamt
        End Get
        Set(ByVal value As Double)
            M_TrhTaxamt = value
        End Set
    End Property


    Public Property TrhDisamt() As Double
        Get
            Return M_TrhDisamt
        End Get
        Set(ByVal value As Double)
            M_TrhDisamt = value
        End Set
    End Property
    Public Property TrhBrnm() As String
        Get
            Return M_Brnm
        End Get
        Set(ByVal value As String)
            M_Brnm = value
        End Set
    End Property

    Public Property TrhSupnm() As String
        Get
            Return M_Supnm
        End Get
        Set(ByVal value As String)
            M_Supnm = value
        End Set
    End Property

    Public Property TrhOrdNo() As String
        Get
            Return M_TrhOrdno
        End Get
        Set(ByVal value As String)
            M_TrhOrdno = value
        End Set
    End Property
    Public Property TrhRtyp() As Boolean
        Get
            Return M_TrhRtyp
        End Get
        Set(ByVal value As Boolean)
            M_TrhRtyp = value
        End Set
    End Property
    Public Property Tdet() As String
        Get
            Return M_Tdet
        End Get
        Set(ByVal value As String)
            M_Tdet = value
        End Set
    End Property

    Public Property TrhExists() As Boolean
        Get
            Return M_TrhExists
        End Get
        Set(ByVal value As Boolean)
            M_TrhExists = value
        End Set
    End Property


    Public Property Trhtyp() As Integer
        Get
            Return M_Trhtyp
        End Get
        Set(ByVal value As Integer)
            M_Trhtyp = value
        End Set
    End Property
    Public Property Trhbilldt() As Date
        Get
            Return M_Trhbilldt
        End Get
        Set(ByVal value As Date)
            M_Trhbilldt = value
        End Set
    End Property
    Public Property TrhCrp() As Integer
        Get
            Return M_TrhCrp
        End Get
        Set(ByVal value As Integer)
            M_TrhCrp = value
        End Set
    End Property

    Public Property TrhTot() As Double
        Get
            Return M_TrhTot
        End Get
        Set(ByVal value As Double)
            M_TrhTot = value
        End Set
    End Property

    Public Property TrhAdd() As Double
        Get
            Return M_TrhAdd
        End Get
        Set(ByVal value As Double)
            M_TrhAdd = value
        End Set
    End Property

    Public Property Trhless() As Double
        Get
            Return M_TrhLess
        End Get
        Set(ByVal value As Double)
            M_TrhLess = value
        End Set
    End Property

    Public Property Trhvn() As Double
        Get
            Return M_Trhvn
        End Get
        Set(ByVal value As Double)
            M_Trhvn = value
        End Set
    End Property


    Public Property Trhsucod() As String
        Get
            Return M_Trhsucod
        End Get
        Set(ByVal value As String)
            M_Trhsucod = value
        End Set
    End Property


    Public Property Trhbc() As String
        Get
            Return M_Trhbc
        End Get
        Set(ByVal value As String)
            M_Trhbc = value
        End Set
    End Property

    Public Property Trhbillno() As String
        Get
            Return M_Trhbillno
        End Get
        Set(ByVal value As String)
            M_Trhbillno = value
        End Set
    End Property

End Class
Public Class ClassPretFn
    ''' <summary>
    ''' One service proxy is shared by every method of an instance. Each method reassigns Url before
    ''' its call, so a change to m_URL takes effect on the next call.
    ''' </summary>
    Dim Srv As New DBService.DBService
    Public Sub Insertdata(ByVal SpRctObj As ClassPret)
        Dim x As XmlSerializer
        Dim strm As StringWriter
        Dim vn As Double
        x = New XmlSerializer(GetType(ClassPret))
        strm = New StringWriter
        ' The serializer writes into the StringWriter, which is then closed. StringWriter keeps
        ' its buffer after Close, so ToString below still returns the full XML.
        x.Serialize(strm, SpRctObj)
        strm.Close()
        Srv.Url = m_URL
        vn = Srv.fbAddPret(strm.ToString(), m_Constring, SpRctObj.Tdet, SpRctObj.Adjdet, "<SERVICE_USER>", "<SERVICE_PASSWORD>")
        ' A reply of 0 means the insert failed. vn is still copied into Trhvn on the next line, so
        ' after a failure Trhvn is 0.
        If vn = 0 Then
            MessageBox.Show("not added")
        End If
        SpRctObj.Trhvn = vn
    End Sub
    ''' <summary>
    ''' Dt receives the first table of the reply. If the call or the table lookup throws, the error
    ''' is shown and Dt keeps its previous value. Vn is passed ByRef but is never reassigned.
    ''' </summary>
    Public Sub GetGRNForPret(ByRef Vn As String, ByVal Brcod As String, ByRef Dt As DataTable)
        Dim Ds, ds1 As New DataSet
        Try
            Srv.Url = m_URL
            Ds = Srv.fvGetGRNForPret(m_Constring, Vn, Brcod, "<SERVICE_USER>", "<SERVICE_PASSWORD_2>")
            Dt = Ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)
        End Try
    End Sub
    Public Sub RptTrct(ByRef Dt As DataTable, ByVal Vno As Double, ByVal Brcod As String)
        Dim Ds, ds1 As New DataSet
        Try
            Srv.Url = m_URL
            ' Follows the same pattern as GetGRNForPret, keyed by the numeric Vno and by Brcod.
            Ds = Srv.RPT_TPRETDET(m_Constring, Vno, Brcod, "<SERVICE_ACCESS_CODE>", "<SERVICE_ACCESS_KEY>")
            Dt = Ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the Sub methods, this function shows no error. Any exception makes it return Nothing,
    ''' so callers must check for Nothing before using the table. The literal 1 is passed to the
    ''' service unchanged.
    ''' </summary>
    Function RPT_BILL(ByVal Billno As String, ByVal Brcod As String) As DataTable
        Dim ds, ds1 As New DataSet
        Dim dt As DataTable
        Try
            Srv.Url = m_URL
            ds = Srv.fvRptPurchaseReturnDebitnote(m_Constring, Billno, Brcod, 1, "<SERVICE_USER>", "<SERVICE_PASSWORD>")
            dt = ds.Tables(0)
        Catch ex As Exception
            dt = Nothing
        End Try
        Return dt
    End Function


    Public Function UpdatePurchaseReurn(ByVal SpRctObj As ClassPret) As String
        Dim x As XmlSerializer
        Dim strm As StringWriter
        Dim b As String = "0"
        x = New XmlSerializer(GetType(ClassPret))
        strm = New StringWriter
        x.Serialize(strm, SpRctObj)
        strm.Close()
        Srv.Url = m_URL
        ' m_Date is formatted as a four-digit year, two-digit month and two-digit day joined by
        ' hyphens. Two routine names are built by prefixing m_sDatabase: for m_sDatabase = "Acct"
        ' they become "Acct.dbo.get_prvou" and "Acct.dbo.add_ledger".
        b = Srv.fsUpdatePurchaseReturn(strm.ToString(), m_Constring, m_LogedinUser, m_IDecpos, Format(m_Date, "yyyy-MM-dd").ToString, m_sDatabase & ".dbo.get_prvou", m_sDatabase & ".dbo.add_ledger", m_sDatabase, "<SERVICE_USER>", SpRctObj.AcpostDet, "<SERVICE_PASSWORD>")
        ' The reply is always shown and then returned unchanged, so callers judge success from the
        ' string. Exceptions from the call are not caught and pass up to the caller.
        MessageBox.Show(b)
        Return b

    End Function
    ''' <summary>
    ''' The reply is stored in an Integer before being widened to the Double return type, so the
    ''' result is always a whole number.
    ''' </summary>
    Public Function GetVouno() As Double
        Dim vn As Integer
        Srv.Url = m_URL
        vn = Srv.fDGetTpretVou(m_Constring, "<SERVICE_USER>", "<SERVICE_PASSWORD>")
        Return vn
    End Function
    Public Sub GetAcctemp(ByRef Vn As Double, ByVal Acbase As String, ByRef Dt As DataTable)
        Dim ds As New DataSet
        Dim ds2 As New DataSet
        Try
            Srv.Url = m_URL
            ' Dt is taken from ds2, the DataSet handed to the service, not from the DataSet the
            ' call returns. If ds2 comes back without a table, indexing it throws, the catch shows
            ' the error, and Dt is left unchanged.
            ds = Srv.fvGetacctempPret(m_Constring, Vn, m_sDatabase, ds2, "<SERVICE_USER>", "<SERVICE_PASSWORD>")
            Dt = ds2.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)
        End Try
    End Sub

    Public Sub GetStockshow(ByRef Code As String, ByVal Sup As String, ByVal Opt As Integer, ByRef Dt As DataTable)
        Dim ds, ds1 As New DataSet

        Try
            Srv.Url = m_URL
            ' Code, Sup and Opt are passed to the service unchanged, and Dt receives the first
            ' table of the reply.
            ds = Srv.fvGetStockforPret(m_Constring, Code, Sup, Opt, "<SERVICE_USER>", "<SERVICE_PASSWORD>")
            Dt = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)
        End Try
    End Sub
    ''' <summary>
    ''' Fills Rctdata from the first row of the returned table, and Dt from the first table of ds2.
    ''' Properties read from no column here keep whatever value Rctdata already had: TrhTot, TrhCrp,
    ''' TrhRtyp, TrhDisamt, Coi, Tdet, Adjdet, AcpostDet and Acid.
    ''' </summary>
    Public Sub GetTRct(ByRef Vn As Double, ByVal Rctdata As ClassPret, ByRef Dt As DataTable)
        Dim ds As New DataSet
        Dim ds2 As New DataSet
        Try
            Srv.Url = m_URL
            ds = Srv.fvGetTpret(m_Constring, Vn, ds2, "<SERVICE_USER>", "<SERVICE_PASSWORD>")
            If ds.Tables(0).Rows.Count > 0 Then
                Rctdata.Trhbc = RnullS(ds.Tables(0).Rows(0).Item("Trh_brcod"))
                ' Unlike the lines around it, this column is assigned without rnull or RnullS. A
                ' DBNull value therefore fails to convert to Date and throws, and the catch
                ' reports it. Rctdata is left partly filled, with TrhExists unchanged.
                Rctdata.Trhbilldt = ds.Tables(0).Rows(0).Item("Trh_bdt")
                Rctdata.Trhbillno = RnullS(ds.Tables(0).Rows(0).Item("Trh_rn"))
                Rctdata.Trhsucod = RnullS(ds.Tables(0).Rows(0).Item("Trh_sup"))
                Rctdata.Trhtyp = rnull(ds.Tables(0).Rows(0).Item("Trh_typ"))
                Rctdata.TrhFri = rnull(ds.Tables(0).Rows(0).Item("Trh_FRI"))
                Rctdata.Odisper = rnull(ds.Tables(0).Rows(0).Item("Trh_odis"))
                Rctdata.TrhExp = rnull(ds.Tables(0).Rows(0).Item("Trh_exp"))
                Rctdata.TrhOrdNo = RnullS(ds.Tables(0).Rows(0).Item("Trh_ordno"))
                Rctdata.Trhvn = rnull(ds.Tables(0).Rows(0).Item("Trh_Vn"))
                Rctdata.TrhAdd = rnull(ds.Tables(0).Rows(0).Item("Trh_add"))
                Rctdata.TrhTaxamt = rnull(ds.Tables(0).Rows(0).Item("Trh_TAXAMT"))
                Rctdata.Trhless = rnull(ds.Tables(0).Rows(0).Item("Trh_less"))
                ' TrhBrnm is always reset to an empty string rather than read from the reply.
                Rctdata.TrhBrnm = ""
                Rctdata.TrhSupnm = RnullS(ds.Tables(0).Rows(0).Item("su_nm"))
                Rctdata.TrhRemark = RnullS(ds.Tables(0).Rows(0).Item("TRH_REM"))
                Rctdata.TrhExists = True
            Else
                Rctdata.TrhExists = False
            End If
            ' Dt is assigned whether or not a header row was found, so it can hold rows while
            ' TrhExists is False.
            Dt = ds2.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + System.Environment.NewLine)
        End Try
    End Sub
End Class
End Namespace
