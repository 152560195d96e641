Namespace allaNia
''' <summary>
''' Holds one stock line's values. Every property reads or writes its private field directly, with
''' no checks or conversion, so any value set here reaches the field exactly as given.
''' </summary>
<Serializable()> _
Public Class ClassStock
    Private Srv As allaNia.DBService.DBService = New allaNia.DBService.DBService()
    Private st_cod As String
    Private st_bn As String
    Private st_exp As String
    Private st_ptax As Double
    Private st_tps As Double
    Private st_mrp As Double
    Private st_qty As Double
    Private st_id As Integer
    ''' <summary>
    ''' Starts as False until a caller sets cst_exist.
    ''' </summary>
    Private st_exist As Boolean
    Private st_tstqty As Double

    Public Property Cst_Tstqty() As Double
        Get
            Return st_tstqty
        End Get
        Set(ByVal value As Double)
            st_tstqty = value
        End Set
    End Property

    Public Property cst_cod() As String
        Get
            Return st_cod
        End Get
        Set(ByVal value As String)
            st_cod = value
        End Set
    End Property
    Public Property cst_mrp() As Double
        Get
            Return st_mrp
        End Get
        Set(ByVal value As Double)
            st_mrp = value
        End Set
    End Property
    Public Property cst_qty() As Double
        Get
            Return st_qty
        End Get
        Set(ByVal value As Double)
            st_qty = value
        End Set
    End Property

    Public Property cst_tps() As Double
        Get
            Return st_tps
        End Get
        Set(ByVal value As Double)
            st_tps = value
        End Set
    End Property
    Public Property cst_ptax() As Double
        Get
            Return st_ptax
        End Get
        Set(ByVal value As Double)
            st_ptax = value
        End Set
    End Property

    Public Property cst_exp() As String
        Get
            Return st_exp
        End Get
        Set(ByVal value As String)
            st_exp = value
        End Set
    End Property

    Public Property cst_bn() As String
        Get
            Return st_bn
        End Get
        Set(ByVal value As String)
            st_bn = value
        End Set
    End Property

    Public Property cst_id() As Integer
        Get
            Return st_id
        End Get
        Set(ByVal value As Integer)
            st_id = value
        End Set
    End Property

    Public Property cst_exist() As Boolean
        Get
            Return st_exist
        End Get
        Set(ByVal value As Boolean)
            st_exist = value
        End Set
    End Property
End Class

''' <summary>
''' ClassStockEntryFn serializes this class with XmlSerializer through its public read/write
''' properties. Renaming a property therefore changes the element names in the XML sent to the
''' service. The class also relies on the implicit parameterless constructor that XmlSerializer
''' needs.
''' </summary>
Public Class ClassStockEntry
    Private M_Trhtyp As Integer
    Private M_Trhbilldt As Date
    ''' <summary>
    ''' Written back by Insertdata from the service's return value, and by GetTRct from the sh_Vn
    ''' column. When Insertdata's call returns 0, this also becomes 0.
    ''' </summary>
    Private M_Trhvn As Double
    Private M_Trhsucod As String
    Private M_Trhbc As String
    Private M_Trhbillno As String
    Private M_Tdet As String
    ''' <summary>
    ''' GetTRct sets this to True only when the lookup returns at least one row. It sets it to False
    ''' when there are no rows or the lookup throws.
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


    ''' <summary>
    ''' GetTRct fills this from sh_uflg and resets it to an empty string whenever no record is found
    ''' or the lookup fails.
    ''' </summary>
    Private M_Updflg As String

    Public Property UpdFlg() As String
        Get
            Return M_Updflg
        End Get
        Set(ByVal value As String)
            M_Updflg = value
        End Set
    End Property

    ''' <summary>
    ''' Besides going into the serialized XML, Insertdata also passes this value as its own argument
    ''' to fbAddStockEntry.
    ''' </summary>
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
    ''' <summary>
    ''' Like Adjdet, Insertdata passes this both inside the XML and as a separate argument.
    ''' </summary>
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
    ''' <summary>
    ''' Filled by GetTRct from the sh_DT column through Rnulld.
    ''' </summary>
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
''' <summary>
''' Every method here sets Srv.Url to m_URL before its service call and passes m_Constring with it.
''' A change to either global between calls takes effect on the next call.
''' </summary>
Public Class ClassStockEntryFn
    Private Srv As allaNia.DBService.DBService = New allaNia.DBService.DBService()
    ''' <summary>
    ''' Serializes the entry to XML, sends it with Tdet and Adjdet, and writes the returned number
    ''' into SpRctObj.Trhvn. The caller reads that property to learn the outcome.
    ''' </summary>
    Public Sub Insertdata(ByVal SpRctObj As ClassStockEntry)
        Dim arawMaterialIssueVno As Double
        Dim SCR As New Xml.Serialization.XmlSerializer(GetType(ClassStockEntry))
        Dim StrWriter As New System.IO.StringWriter
        'WRITING INTO XML
        SCR.Serialize(StrWriter, SpRctObj)

        ' The StringWriter keeps its buffer after Close, so StrWriter.ToString below still returns
        ' the full XML.
        StrWriter.Close()
        Srv.Url = m_URL
        arawMaterialIssueVno = Srv.fbAddStockEntry(StrWriter.ToString, m_Constring, m_LogedinUser, SpRctObj.Tdet, SpRctObj.Adjdet)
        ' A return of 0 is treated as failure and shown to the user. The method does not stop, so
        ' Trhvn is still overwritten with 0.
        If arawMaterialIssueVno = 0 Then
            MessageBox.Show("not added")
        End If
        SpRctObj.Trhvn = arawMaterialIssueVno
    End Sub
    ''' <summary>
    ''' Returns the service's string unchanged. The date goes as four-digit year, two-digit month
    ''' and two-digit day joined by dashes, and m_IDecpos is passed through.
    ''' </summary>
    Public Function Updatestock(ByVal SpRctObj As ClassStockEntry) As String
        Dim ISfuture As String
        Dim SCR As New Xml.Serialization.XmlSerializer(GetType(ClassStockEntry))
        Dim StrWriter As New System.IO.StringWriter
        'WRITING INTO XML
        SCR.Serialize(StrWriter, SpRctObj)

        StrWriter.Close()
        Srv.Url = m_URL
        ISfuture = Srv.fsUpdateStockentry(StrWriter.ToString, m_Constring, m_LogedinUser, m_IDecpos, Format(m_Date, "yyyy-MM-dd").ToString)
        Return ISfuture
    End Function
    ''' <summary>
    ''' CInt rounds the service result with banker's rounding before it is widened back to Double.
    ''' For example, "12.5" becomes 12 and "13.5" becomes 14. A non-numeric result throws, because
    ''' nothing here catches it.
    ''' </summary>
    Public Function GetVouno(ByVal brcod As String) As Double
        Dim Vn As Integer
        Srv.Url = m_URL
        Vn = CInt(Srv.fDGetStockEntryVou(m_Constring, brcod, "<service-user>", "<service-password>"))
        Return Vn
    End Function

    ''' <summary>
    ''' Loads one entry by Vn and BRCOD. It copies header columns from the first returned row into
    ''' Rctdata and replaces Dt and Udt with the first table of irs and upds. Errors are caught and
    ''' shown, not raised.
    ''' </summary>
    Public Sub GetTRct(ByRef Vn As Double, ByVal BRCOD As String, ByVal Rctdata As ClassStockEntry, ByRef Dt As DataTable, ByRef Udt As DataTable)
        Dim rs As New DataSet
        Dim irs As New DataSet

        Dim upds As New DataSet
        Try
            Srv.Url = m_URL

            rs = Srv.fvGetStockentry(m_Constring, Vn, BRCOD, irs, upds, "<service-user>", "<service-password>")

            ' Only row 0 is read; any further rows in the first table are ignored.
            If rs.Tables(0).Rows.Count > 0 Then

                Rctdata.Trhbc = RnullS(rs.Tables(0).Rows(0).Item("sh_brcod"))
                Rctdata.Trhvn = rnull(rs.Tables(0).Rows(0).Item("sh_Vn"))
                Rctdata.UpdFlg = RnullS(rs.Tables(0).Rows(0).Item("sh_uflg"))
                Rctdata.Trhbilldt = Rnulld(rs.Tables(0).Rows(0).Item("sh_DT"))

                Rctdata.TrhExists = True
            Else
                Rctdata.TrhExists = False
                Rctdata.UpdFlg = ""
            End If

            ' Assumes irs and upds each hold at least one table after the service call. If either
            ' is empty, Tables(0) throws and the catch block runs.
            Dt = irs.Tables(0)
            Udt = upds.Tables(0)

        Catch ex As Exception
            Rctdata.TrhExists = False
            Rctdata.UpdFlg = ""
            ' Dt and Udt are still the caller's tables at this point, because the reassignments
            ' above come after the call that can fail. Their rows are cleared here.
            Dt.Clear()
            Udt.Clear()
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try

    End Sub
    ''' <summary>
    ''' Replaces Dt with the first table returned by GetDiffListPre. On any exception Dt keeps
    ''' whatever the caller passed, and the message is shown instead.
    ''' </summary>
    Public Sub GetdiflistPre(ByRef Vn As Double, ByVal BRCOD As String, ByRef Dt As DataTable)
        Dim rs As New DataSet
        Dim irs As New DataSet
        Try
            Srv.Url = m_URL
            rs = Srv.GetDiffListPre(m_Constring, Vn, BRCOD)

            Dt = rs.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message + Environment.NewLine)
        End Try

    End Sub
    ''' <summary>
    ''' Runs the caller's query text unchanged. It returns the st_id column of the first row through
    ''' rnull, or 0 when no rows come back. The query must return a column named st_id, or Item
    ''' throws; exceptions are not caught here.
    ''' </summary>
    Public Function GetStid(ByVal qry As String) As Double
        Dim rs As New DataSet
        Srv.Url = m_URL
        rs = Srv.fvGetAQUERY(m_Constring, qry, "<service-user>", "<service-key>")
        If rs.Tables(0).Rows.Count > 0 Then
            Return rnull(rs.Tables(0).Rows(0).Item("st_id"))
        Else
            Return 0
        End If

    End Function
    ''' <summary>
    ''' Works like GetStid but reads a column named NOS, so the query must alias its result to NOS.
    ''' </summary>
    Public Function GetADHOC(ByVal qry As String) As Double
        Dim rs As New DataSet
        Srv.Url = m_URL
        rs = Srv.fvGetAQUERY(m_Constring, qry, "<service-user>", "<service-key>")
        If rs.Tables(0).Rows.Count > 0 Then
            Return rnull(rs.Tables(0).Rows(0).Item("NOS"))
        Else
            Return 0
        End If

    End Function

End Class
''' <summary>
''' Declares no members; it carries only the Serializable attribute.
''' </summary>
<Serializable()> _
Public Class ClassStockReport

End Class
End Namespace
