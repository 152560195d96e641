' Carries one record's values between other code through properties that do no validation,
' conversion or computation, so each getter returns exactly what its setter last stored. Some
' properties are auto-implemented, and the rest read and write private backing fields declared
' with Dim. No member depends on another, so properties can be set in any order. Unset values keep
' their .NET defaults.
Namespace allaNia
Public Class ClassReord
    ''' <summary>
    ''' Fields declared with Dim at class level are Private, so code outside the class reaches them
    ''' only through the matching public properties further down.
    ''' </summary>
    Dim M_Trhbilldt As Date
    Dim M_Trhvn As Double
    Dim M_Trhsucod As String
    Dim M_Trhbc As String
    Dim M_Tdet As String
    Dim M_TrhExists As Boolean

    ''' <summary>
    ''' These backing fields do not all share their property's name: M_Supnm backs TrhSupnm, M_Brnm
    ''' backs TrhBrnm and M_Ohid backs TrhOhid, so search by field when tracing a value.
    ''' </summary>
    Dim M_Supnm As String
    Dim M_Brnm As String
    Dim M_Flg As String
    Dim M_Into As Double
    Dim M_Range As Integer
    Dim M_Lev As Integer
    Dim M_Ohid As Double

    Dim M_Trhtyp As Integer

    ''' <summary>
    ''' These five auto-implemented properties have no declared backing field, and each starts as
    ''' Nothing until it is assigned.
    ''' </summary>
    Public Property Ref As String
    Public Property Cperson As String
    Public Property Notes As String
    Public Property Remark As String
    Public Property LPONo As String


    ''' <summary>
    ''' TrhTyp and TrhRTyp are separate Integer fields, so setting one leaves the other unchanged.
    ''' </summary>
    Public Property TrhTyp As Integer
        Get
            Return M_Trhtyp
        End Get
        Set(ByVal value As Integer)
            M_Trhtyp = value
        End Set
    End Property
    Dim M_TrhRtyp As Integer
    Public Property TrhRTyp As Integer
        Get
            Return M_TrhRtyp
        End Get
        Set(ByVal value As Integer)
            M_TrhRtyp = value
        End Set
    End Property
    Dim M_TrhBillno As String
    Public Property TrhBillno As String
        Get
            Return M_TrhBillno
        End Get
        Set(ByVal value As String)
            M_TrhBillno = value
        End Set
    End Property
    Dim M_TrhTot As Double
    Public Property TrhTot As Double
        Get
            Return M_TrhTot
        End Get
        Set(ByVal value As Double)
            M_TrhTot = value
        End Set
    End Property
    ''' <summary>
    ''' Stores into M_Ohid, which was declared near the top of the class rather than beside this
    ''' property.
    ''' </summary>
    Public Property TrhOhid As Double
        Get
            Return M_Ohid
        End Get
        Set(ByVal value As Double)
            M_Ohid = value
        End Set
    End Property
    Public Property Lev As Integer
        Get
            Return M_Lev
        End Get
        Set(ByVal value As Integer)
            M_Lev = value
        End Set
    End Property
    Public Property Range As Integer
        Get
            Return M_Range
        End Get
        Set(ByVal value As Integer)
            M_Range = value
        End Set
    End Property

    Public Property Into As Double
        Get
            Return M_Into
        End Get
        Set(ByVal value As Double)
            M_Into = value
        End Set
    End Property
    ''' <summary>
    ''' Flg is a String, unlike the Integer and Double properties around it, so callers compare it
    ''' as text, and it is Nothing until set.
    ''' </summary>
    Public Property Flg As String
        Get
            Return M_Flg
        End Get
        Set(ByVal value As String)
            M_Flg = value
        End Set
    End Property
    Public Property TrhBrnm As String
        Get
            Return M_Brnm
        End Get
        Set(ByVal value As String)
            M_Brnm = value
        End Set
    End Property
    Public Property TrhSupnm As String
        Get
            Return M_Supnm
        End Get
        Set(ByVal value As String)
            M_Supnm = value
        End Set
    End Property
    Public Property Tdet As String
        Get
            Return M_Tdet
        End Get
        Set(ByVal value As String)
            M_Tdet = value
        End Set
    End Property
    ''' <summary>
    ''' Starts as False on a new instance and changes only when a caller assigns it.
    ''' </summary>
    Public Property TrhExists As Boolean
        Get
            Return M_TrhExists
        End Get
        Set(ByVal value As Boolean)
            M_TrhExists = value
        End Set
    End Property
    ''' <summary>
    ''' An unassigned Trhbilldt returns Date.MinValue rather than Nothing, because Date is a value
    ''' type.
    ''' </summary>
    Public Property Trhbilldt As Date
        Get
            Return M_Trhbilldt
        End Get
        Set(ByVal value As Date)
            M_Trhbilldt = value
        End Set
    End Property
    Public Property Trhvn As Double
        Get
            Return M_Trhvn
        End Get
        Set(ByVal value As Double)
            M_Trhvn = value
        End Set
    End Property
    Public Property Trhsucod As String
        Get
            Return M_Trhsucod
        End Get
        Set(ByVal value As String)
            M_Trhsucod = value
        End Set
    End Property
    Public Property Trhbc As String
        Get
            Return M_Trhbc
        End Get
        Set(ByVal value As String)
            M_Trhbc = value
        End Set
    End Property
End Class
End Namespace
