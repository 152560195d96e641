' Holds values only: private CAT_ fields are exposed through properties with a C or c prefix,
' alongside the auto-implemented CSC_ properties and Sgid. None of the properties does more than
' store and return its value.
Imports System.Xml.Serialization

Namespace allaNia
<Serializable()> _
Public Class ClassProcat
    ''' <summary>
    ''' Created along with the instance, so every new ClassProcat also builds its own DBService
    ''' object.
    ''' </summary>
    Dim Srv As New DBService.DBService
    Private CAT_NM As String
    Private CAT_exist As Boolean
    Private CAT_COD As String
    ''' <summary>
    ''' Exposed as CEDIT. The four Double fields that follow are exposed as CCAT_WPER, CCAT_RPER,
    ''' CCAT_CPER and CCAT_NPER.
    ''' </summary>
    Private CAT_EDIT As Integer
    Private CAT_WPER As Double
    Private CAT_RPER As Double
    Private CAT_CPER As Double
    Private CAT_NPER As Double
    ''' <summary>
    ''' Backs Sgid and holds 0 until something assigns it.
    ''' </summary>
    Private mvarSgid As Double
    Public Property CSC_COD() As String
    Public Property CSC_NM() As String
    Public Property CSC_ID() As Double
    ''' <summary>
    ''' A plain auto-property that nothing in this class sets, so it stays False until a caller
    ''' assigns it.
    ''' </summary>
    Public Property CSCEXISTS() As Boolean
    Public Property CSCBS() As String
    Public Property Sgid() As Double
        Get
            Return mvarSgid
        End Get
        Set(ByVal Value As Double)
            mvarSgid = Value
        End Set
    End Property

    Public Property CCAT_CPER() As Double
        Get
            Return CAT_CPER
        End Get
        Set(ByVal Value As Double)

            CAT_CPER = Value

        End Set
    End Property

    Public Property CCAT_NPER() As Double
        Get
            Return CAT_NPER
        End Get
        Set(ByVal Value As Double)

            CAT_NPER = Value

        End Set
    End Property

    Public Property CCAT_RPER() As Double
        Get
            Return CAT_RPER
        End Get
        Set(ByVal Value As Double)

            CAT_RPER = Value

        End Set
    End Property

    Public Property CCAT_WPER() As Double
        Get
            Return CAT_WPER
        End Get
        Set(ByVal Value As Double)

            CAT_WPER = Value

        End Set
    End Property

    Public Property cCAT_cod() As String
        Get
            Return CAT_COD
        End Get
        Set(ByVal Value As String)

            CAT_COD = Value

        End Set
    End Property

    Public Property cCAT_nm() As String
        Get
            Return CAT_NM
        End Get
        Set(ByVal Value As String)

            CAT_NM = Value

        End Set
    End Property
    Public Property cCAT_exist() As Boolean
        Get
            Return CAT_exist
        End Get
        Set(ByVal Value As Boolean)

            CAT_exist = Value

        End Set
    End Property
    Public Property CEDIT() As Integer
        Get
            Return CAT_EDIT
        End Get
        Set(ByVal Value As Integer)

            CAT_EDIT = Value

        End Set
    End Property



End Class

End Namespace
