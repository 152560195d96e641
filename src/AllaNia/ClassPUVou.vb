' Holds the values of one record and has no behaviour of its own. Each property reads and writes
' its own private field directly, with no validation, defaults or rules linking one field to
' another. The only conversion is in editdata. Nothing here loads or saves data: callers fill the
' properties and read them back, and the order of sets and gets does not change the result.
' Because the class is marked Serializable, its private fields form the serialized state, so
' renaming or retyping a field changes that form.
Imports System.Data.SqlClient
Namespace allaNia
''' <summary>
''' Serializable acts on fields, not properties, so every mvar field below travels with a serialized
''' instance. A field added later is serialized too unless it is marked NonSerialized.
''' </summary>
<Serializable()> Public Class ClassPUVou
    Private mvarAccod As String 'local copy
    Private mvarBrCod As String
    Private mvarRemark As String
    Private mvarNar As String 'local copy
    Private mvarVouno As Double
    Private mvarDet As String
    ''' <summary>
    ''' The field is stored as Integer, but the editdata property exposes Short. The Short setter is
    ''' the only writer, so the field stays within Short's range and the getter narrows it back
    ''' without overflow.
    ''' </summary>
    Private mvareditdata As Integer
    Private mvarVouExists As Boolean
    Private mvarLern As String
    ''' <summary>
    ''' A Date field that is never set holds Date's default of 1 January 0001 at midnight, not
    ''' Nothing. A caller therefore cannot tell an unset date from one set to that value.
    ''' </summary>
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
    ''' <summary>
    ''' These ids are Double, not an integer type. Whole numbers up to 2^53 are stored exactly;
    ''' above that, neighbouring integers can collapse to the same value.
    ''' </summary>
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
    Public Property Bdt() As String
        Get
            Bdt = mvarBdt
        End Get
        Set(ByVal Value As String)
            mvarBdt = Value
        End Set
    End Property
    Public Property Rc() As String
        Get
            Rc = mvarRc
        End Get
        Set(ByVal Value As String)
            mvarRc = Value
        End Set
    End Property
    Public Property Ledt() As Date
        'ledt means live entry date
        Get
            Ledt = mvarLeDt
        End Get
        Set(ByVal Value As Date)
            mvarLeDt = Value
        End Set
    End Property
    Public Property LeCldt() As Date
        Get
            LeCldt = mvarLeCldt
        End Get
        Set(ByVal Value As Date)
            mvarLeCldt = Value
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
    Public Property Acnm() As String
        Get
            Acnm = mvarAcnm
        End Get
        Set(ByVal Value As String)
            mvarAcnm = Value
        End Set
    End Property
    Public Property Acuntyp() As String
        Get
            Acuntyp = mvarAcuntyp
        End Get
        Set(ByVal Value As String)
            mvarAcuntyp = Value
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
    Public Property Lern() As String
        'lern means live entry reference
        Get
            Lern = mvarLern
        End Get
        Set(ByVal Value As String)
            mvarLern = Value
        End Set
    End Property
    Public Property Leflg() As String
        'leflg means live entry flag
        Get
            Leflg = mvarLeFlg
        End Get
        Set(ByVal Value As String)
            mvarLeFlg = Value
        End Set
    End Property
    Public Property Leopc() As String
        'leopc means live entry option
        Get
            Leopc = mvarLeOpc
        End Get
        Set(ByVal Value As String)
            mvarLeOpc = Value
        End Set
    End Property
    ''' <summary>
    ''' On set, a Short widens into the Integer field, and the getter narrows it back. For example,
    ''' setting -5 stores -5 and reading returns -5.
    ''' </summary>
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
    Public Property LeAmt() As Double
        Get
            LeAmt = mvarLeAmt
        End Get
        Set(ByVal Value As Double)
            mvarLeAmt = Value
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
    Public Property Remark() As String
        Get
            Remark = mvarRemark
        End Get
        Set(ByVal Value As String)
            mvarRemark = Value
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
    Public Property Accod() As String
        Get
            Accod = mvarAccod
        End Get
        Set(ByVal Value As String)
            mvarAccod = Value
        End Set
    End Property
    ''' <summary>
    ''' This is a plain flag with no link to Vouno or any other field, so it holds only whatever a
    ''' caller last assigned to it.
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
