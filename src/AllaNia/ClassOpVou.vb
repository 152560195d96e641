' Holds string, numeric, date, flag and edit values as serializable properties, each mapped
' one-to-one onto a private field. Callers fill it one property at a time and read back the same
' values. It does no checks, lookups or storage itself, and no property depends on another.
Namespace allaNia
<Serializable()> Public Class ClassOpVou
    Private mvarBrCod As String
    Private mvarNar As String
    Private mvarVouno As Double
    Private mvarDet As String
    ''' <summary>
    ''' The field is Integer but the editdata property is Int16. The setter widens the value, and
    ''' the getter narrows it back without overflow, because the setter is the only writer and
    ''' accepts only Int16 values.
    ''' </summary>
    Private mvareditdata As Integer
    Private mvarVouExists As Boolean
    Private mvarLeDt As Date
    Private mvarBrnm As String
    Private mvarColdet As String
    Private mvarAcid As Double
    Private mvarBrid As Double
    Private mvarOpcid As Double
    ''' <summary>
    ''' Opcid, Brid and Acid are Double, so whole-number ids stay exact only up to 2^53
    ''' (9007199254740992).
    ''' </summary>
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
    Public Property Ledt() As Date
        Get
            ' Ledt is backed by mvarLeDt and reads Date.MinValue until it is assigned.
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
    ''' <summary>
    ''' A caller passing an Integer outside -32768 through 32767 gets an OverflowException when the
    ''' value is converted to Int16 for this setter.
    ''' </summary>
    Public Property editdata() As Int16
        Get
            editdata = mvareditdata
        End Get
        Set(ByVal Value As Int16)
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
