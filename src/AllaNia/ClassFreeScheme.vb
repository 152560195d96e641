' Holds the data for three kinds of record that the service layer stores: a loyalty type, a
' loyalty member and a free-item offer, each as a group of read-write properties.
' ClassFreeSchemeFn fills each group from the first row a service query returns. It then sets
' LoyTypExist, LmExist or EXIST to show whether a row was found. To save, the whole object is
' turned into XML by XmlSerializer, so the public read-write properties of all three groups travel
' together in every insert, whichever record is being saved.
Imports allaNia.DBService
Namespace allaNia
Public Class ClassFreeScheme
    ''' <summary>
    ''' Declared with Dim, so it is private: XmlSerializer skips it and writes only the public
    ''' read-write properties.
    ''' </summary>
    Dim Srv As New DBService.DBService
    ''' <summary>
    ''' A loyalty type's discount lines with a group code (LTGpDet) or a category code (LTCatDet),
    ''' as DataTable.WriteXml writes them; a type's Xdet carries all of them.
    ''' </summary>
    Property LTGpDet As String
    Property LTCatDet As String
    ''' <summary>
    ''' GetLoyaltyType fills this from lt_id. InsertLOYALTYPE also passes it to fbAddLOYALTYTYPE as
    ''' a separate argument next to the XML.
    ''' </summary>
    Property LoyTypId As Integer
    ''' <summary>
    ''' True only after GetLoyaltyType finds a row and false when it finds none. If that call
    ''' throws, the flag keeps its earlier value.
    ''' </summary>
    Property LoyTypExist As Boolean
    Property LoyTypNm As String
    Property LoyTire As Integer
    Property Loyfreeze As Integer
    ''' <summary>
    ''' InsertLOYALTYPE and InsertLOYALTYMAS send this twice: inside the serialized object and again
    ''' as its own service argument.
    ''' </summary>
    Property Xdet As String
    Property FreeId As Double
    Property FsNm As String
    'loyalt mas
    Property LmCode As String
    Property LmNm As String
    Property LMUID As String
    Property LMBRCOD As String
    Property LMEMAIL As String
    Property LMMOBILE As String
    Property LMNAT As String
    Property LMCRDT As DateTime
    Property LMCRUSR As String
    Property LMINACTIVE As Integer
    Property LMEMPCOD As String
    ''' <summary>
    ''' InsertLOYALTYMAS turns this into 1 or 0 for the service. A member that GetLoyaltyMas found
    ''' is sent with 1. A member it did not find, or a fresh object, is sent with 0.
    ''' </summary>
    Property LmExist As Boolean
    Property LmLtyp As Double
    Property LmDob As DateTime
    ''' <summary>
    ''' Filled from the column lm_dow.
    ''' </summary>
    Property LmWob As DateTime
    Property LmGender As Integer
    Property LmMstatus As Integer
    'loyalty
    Property LoyCtyp As Integer

    ''' <summary>
    ''' Backing fields for the offer properties below. They reach the XML only through those
    ''' properties, so the property names, not these field names, become the element names.
    ''' </summary>
    Private mvarPmcode As String
    Private mvarexist As Boolean
    Private mvarFpmcod As String
    Private mvarDtf As String
    Private mvarDtt As String
    Private mvarQty As Double
    Private mvarEDIT As Integer
    Private mvarFqty As Double
    Private mvarInv As Integer
    Private mvarPer As Double
    Private mvarOmid As Double
    Private mvarname As String
    Private mvarType As Integer
    Private mvarLinkedTo As Integer
    Private mvaramt As Double
    Private mvarDis As Double
    Private mvarDet As String

    Public Property Det() As String
        Get
            Return mvarDet
        End Get
        Set(ByVal Value As String)
            mvarDet = Value
        End Set
    End Property

    Public Property Omdis() As Double
        Get
            Return mvarDis
        End Get
        Set(ByVal Value As Double)
            mvarDis = Value
        End Set
    End Property
    Public Property OmAmt() As Double
        Get
            Return mvaramt
        End Get
        Set(ByVal Value As Double)
            mvaramt = Value
        End Set
    End Property
    ''' <summary>
    ''' The backing field is mvarLinkedTo, and GetFREESCHEME fills it from om_ptyp.
    ''' </summary>
    Public Property OmPtyp() As Integer
        Get
            Return mvarLinkedTo
        End Get
        Set(ByVal Value As Integer)
            mvarLinkedTo = Value
        End Set
    End Property
    Public Property OMTyp() As Integer
        Get
            Return mvarType
        End Get
        Set(ByVal Value As Integer)
            mvarType = Value
        End Set
    End Property
    Public Property Omname() As String
        Get
            Return mvarname
        End Get
        Set(ByVal Value As String)
            mvarname = Value
        End Set
    End Property
    Public Property Omid() As Double
        Get
            Return mvarOmid
        End Get
        Set(ByVal Value As Double)
            mvarOmid = Value
        End Set
    End Property

    Public Property Per() As Double
        Get
            Return mvarPer
        End Get
        Set(ByVal Value As Double)
            mvarPer = Value
        End Set
    End Property

    Public Property Fqty() As Double
        Get
            Return mvarFqty
        End Get
        Set(ByVal Value As Double)
            mvarFqty = Value
        End Set
    End Property

    Public Property Inv() As Integer
        Get
            Return mvarInv
        End Get
        Set(ByVal Value As Integer)
            mvarInv = Value
        End Set
    End Property
    Public Property OmPmcod() As String
        Get
            Return mvarPmcode
        End Get
        Set(ByVal Value As String)
            mvarPmcode = Value
        End Set
    End Property

    Public Property Fpmcode() As String
        Get
            Return mvarFpmcod
        End Get

        Set(ByVal Value As String)
            mvarFpmcod = Value
        End Set
    End Property

    ''' <summary>
    ''' Offer start and end are kept as strings exactly as read from om_dtf and om_dtt; nothing here
    ''' parses them into dates.
    ''' </summary>
    Public Property OmDtf() As String
        Get
            Return mvarDtf
        End Get
        Set(ByVal Value As String)
            mvarDtf = Value
        End Set
    End Property

    Public Property OmDtt() As String
        Get
            Return mvarDtt
        End Get
        Set(ByVal Value As String)
            mvarDtt = Value
        End Set
    End Property

    Public Property OmQty() As Double
        Get
            Return mvarQty
        End Get
        Set(ByVal Value As Double)
            mvarQty = Value
        End Set
    End Property

    ''' <summary>
    ''' GetFREESCHEME sets this: true when fvGET_OFFER returned a row, false when the table was
    ''' empty.
    ''' </summary>
    Public Property EXIST() As Boolean
        Get
            Return mvarexist
        End Get
        Set(ByVal Value As Boolean)
            mvarexist = Value
        End Set
    End Property
    Public Property EDIT() As Integer
        Get
            Return mvarEDIT
        End Get
        Set(ByVal Value As Integer)
            mvarEDIT = Value
        End Set
    End Property

End Class
End Namespace
