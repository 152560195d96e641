' Two plain data holders, ClassSpAdj and ClassSR, each wrap private fields in get/set properties
' that store and return values unchanged. Neither class validates input or computes anything from
' its fields; callers fill them and read them back. Only ClassSR carries the Serializable
' attribute, so only it is marked for runtime serialization.
Namespace allaNia
''' <summary>
''' Until a property is set, its field keeps the .NET default: Nothing for strings, 0 for numbers,
''' False for SbhExists, and Date.MinValue for Sbdt.
''' </summary>
Public Class ClassSpAdj
    Private M_Sbdt As Date
    Private M_Sbhvn As Double
    Private M_Sbhbc As String
    Private M_Spdet As String
    ''' <summary>
    ''' SbhExists is only a stored flag, and nothing in this class sets it from the other fields.
    ''' </summary>
    Private M_SbhExists As Boolean
    ''' <summary>
    ''' StockQty and Sbhvn are Double, so whole numbers up to 2^53 round-trip exactly, while
    ''' fractional quantities follow floating-point rounding.
    ''' </summary>
    Private M_Stockqty As Double
    Private M_Billno As String
    Private M_Sbhstatus As Integer
    Private M_Sbhflg As String

    Public Property Sbhflg() As String
        Get
            Return M_Sbhflg
        End Get
        Set(ByVal Value As String)
            M_Sbhflg = Value
        End Set
    End Property
    Public Property Sbhstatus() As Integer
        Get
            Return M_Sbhstatus
        End Get
        Set(ByVal Value As Integer)
            M_Sbhstatus = Value
        End Set
    End Property
    Public Property Billno() As String
        Get
            Return M_Billno
        End Get
        Set(ByVal Value As String)
            M_Billno = Value
        End Set
    End Property
    Public Property Spdet() As String
        Get
            Return M_Spdet
        End Get
        Set(ByVal Value As String)
            M_Spdet = Value
        End Set
    End Property
    Public Property SbhExists() As Boolean
        Get
            Return M_SbhExists
        End Get
        Set(ByVal Value As Boolean)
            M_SbhExists = Value
        End Set
    End Property
    Public Property Sbdt() As Date
        Get
            Return M_Sbdt
        End Get
        Set(ByVal Value As Date)
            M_Sbdt = Value
        End Set
    End Property
    Public Property StockQty() As Double
        Get
            Return M_Stockqty
        End Get
        Set(ByVal Value As Double)
            M_Stockqty = Value
        End Set
    End Property

    Public Property Sbhvn() As Double
        Get
            Return M_Sbhvn
        End Get
        Set(ByVal Value As Double)
            M_Sbhvn = Value
        End Set
    End Property
    Public Property Sbhbc() As String
        Get
            Return M_Sbhbc
        End Get
        Set(ByVal Value As String)
            M_Sbhbc = Value
        End Set
    End Property

End Class

''' <summary>
''' Each getter assigns to the property's own name instead of using Return. In Visual Basic this has
''' the same effect and returns the backing field unchanged.
''' </summary>
<Serializable()> Public Class ClassSR
    Private mvarBrCod As String
    Private mvarNar As String
    ''' <summary>
    ''' Vouno, Acid, Brid and Opcid are Double, so identifiers pass through as floating-point
    ''' values; whole numbers stay exact only up to 2^53.
    ''' </summary>
    Private mvarVouno As Double
    Private mvarDet As String
    ''' <summary>
    ''' The backing field is Integer while editdata is Short. Because the setter accepts only Short,
    ''' the field always holds a value in Short range, and the narrowing conversion in the getter
    ''' cannot overflow.
    ''' </summary>
    Private mvareditdata As Integer
    Private mvarVouExists As Boolean
    ''' <summary>
    ''' Ledt is Date.MinValue until assigned, so callers cannot tell an unset date from a real one
    ''' without checking for that value.
    ''' </summary>
    Private mvarLeDt As Date
    Private mvarBrnm As String
    Private mvarColdet As String
    Private mvarAcid As Double
    Private mvarBrid As Double
    Private mvarOpcid As Double


    Public Property Opcid() As Double
        Get
            Opcid = mvarOpcid
        End Get
        Set(ByVal Value As Double)
            mvarOpcid = Value
        End Set
    End Property
    Public Property Brid() As Double
        Get
            Brid = mvarBrid
        End Get
        Set(ByVal Value As Double)
            mvarBrid = Value
        End Set
    End Property
    Public Property Acid() As Double
        Get
            Acid = mvarAcid
        End Get
        Set(ByVal Value As Double)
            mvarAcid = Value
        End Set
    End Property
    Public Property Ledt() As Date
        Get
            Ledt = mvarLeDt
        End Get
        Set(ByVal Value As Date)
            mvarLeDt = Value
        End Set
    End Property
    Public Property Coldet() As String
        Get
            Coldet = mvarColdet
        End Get
        Set(ByVal Value As String)
            mvarColdet = Value
        End Set
    End Property

    Public Property Brnm() As String
        Get
            Brnm = mvarBrnm
        End Get
        Set(ByVal Value As String)
            mvarBrnm = Value
        End Set
    End Property
    Public Property editdata() As Short
        Get
            editdata = mvareditdata
        End Get
        Set(ByVal Value As Short)
            mvareditdata = Value
        End Set
    End Property
    Public Property Det() As String
        Get
            Det = mvarDet
        End Get
        Set(ByVal Value As String)
            mvarDet = Value
        End Set
    End Property
    Public Property Nar() As String
        Get
            Nar = mvarNar
        End Get
        Set(ByVal Value As String)
            mvarNar = Value
        End Set
    End Property
    Public Property Vouno() As Double
        Get
            Vouno = mvarVouno
        End Get
        Set(ByVal Value As Double)
            mvarVouno = Value
        End Set
    End Property
    Public Property Brcod() As String
        Get
            Brcod = mvarBrCod
        End Get
        Set(ByVal Value As String)
            mvarBrCod = Value
        End Set
    End Property
    ''' <summary>
    ''' VouExists defaults to False and changes only when a caller sets it.
    ''' </summary>
    Public Property VouExists() As Boolean
        Get
            VouExists = mvarVouExists
        End Get
        Set(ByVal Value As Boolean)
            mvarVouExists = Value
        End Set
    End Property

End Class
End Namespace
