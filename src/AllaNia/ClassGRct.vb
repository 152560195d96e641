' Holds the values of one record as properties, with no validation, calculation or data access of
' its own; callers fill it and read it back. Some properties are auto-implemented and the rest
' wrap private fields declared further down, but both kinds act the same: the setter stores the
' value as given and the getter returns it. No property depends on another, so they can be set in
' any order and a change to one never alters the rest.
Option Explicit On
Namespace allaNia
Public Class ClassGRct
    ''' <summary>
    ''' Auto-implemented: the language supplies a hidden backing field, so the class holds no
    ''' separate field for it and nothing else in the class reads it.
    ''' </summary>
    Property TrhImport As Integer
  
    Property TrhCurcod As Integer

   
    ''' <summary>
    ''' Kept as a Double with no rounding, so fractional values carry binary floating-point
    ''' precision into any later arithmetic.
    ''' </summary>
    Property TrhCurrate As Double

   
    Property TrhRemark As String

  
    ''' <summary>
    ''' An unset Date reads as Date.MinValue rather than Nothing, so a caller cannot tell an unset
    ''' value from that one; the same holds for Trhbilldt below.
    ''' </summary>
    Property TrhDt As Date

   
    ''' <summary>
    ''' Independent of TrhExists and Importexist; setting one flag leaves the others unchanged.
    ''' </summary>
    Property GrnExists As Boolean

 
    ''' <summary>
    ''' Class-level Dim fields are Private, so each is reachable only through its explicit property
    ''' below. Until set, numeric fields read as 0, Booleans as False and Strings as Nothing.
    ''' </summary>
    Dim M_Trhtyp As Integer
    Dim M_Trhbilldt As Date
    Dim M_Trhvn As Double
    Dim M_Trhsucod As String
    Dim M_Trhbc As String
    Dim M_Trhbillno As String
    Dim M_Tdet As String
    Dim M_TrhExists As Boolean
    Dim M_TrhAdd As Double
    Dim M_TrhLess As Double
    Dim M_TrhTot As Double
    Dim M_TrhCrp As Integer
    Dim M_TrhRtyp As Boolean
    Dim M_TrhOrdno As String
    Dim M_Supnm As String
    Dim M_Brnm As String
    Dim M_TrhDisamt As Double
    Dim M_TrhTaxamt As Double
    Dim M_TrhFri As Double
    Dim M_TrhExp As Double
    Dim M_odisper As Double
    Dim M_Coi As Double
    Dim M_Adjdet As String
    ''' <summary>
    ''' Backs OldGrn, not Trhvn: this one is a String while Trhvn wraps a Double field, and no code
    ''' here keeps the two in step.
    ''' </summary>
    Dim M_OldVn As String
    Dim m_Acpostdet As String
    Dim m_ImportExist As Boolean
    Dim m_CrAcCode As String
    Public Property CrAcCode() As String
        Get
            Return m_CrAcCode
        End Get
        Set(value As String)
            m_CrAcCode = value
        End Set
    End Property
    Public Property Importexist() As Boolean
        Get
            Return m_ImportExist
        End Get
        Set(value As Boolean)
            m_ImportExist = value
        End Set
    End Property
    Public Property Acpostdet() As String
        Get
            Return m_Acpostdet
        End Get
        Set(ByVal value As String)
            m_Acpostdet = value
        End Set
    End Property
    ''' <summary>
    ''' Named differently from its field M_OldVn; renaming either side must keep this pairing
    ''' intact.
    ''' </summary>
    Public Property OldGrn() As String

        Get
            Return M_OldVn
        End Get
        Set(ByVal value As String)
            M_OldVn = value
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

    
    ''' <summary>
    ''' Backed by M_Brnm, whose name lacks the Trh prefix; TrhSupnm below follows the same pattern
    ''' with M_Supnm.
    ''' </summary>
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


    ''' <summary>
    ''' Held as a Boolean, whereas Trhtyp below is an Integer; the two share no field.
    ''' </summary>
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

 
    ''' <summary>
    ''' Stored as given: nothing here sums TrhAdd, Trhless, TrhTaxamt, TrhDisamt, TrhFri or TrhExp
    ''' into it, so any agreement with those values is up to the caller.
    ''' </summary>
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

 
    ''' <summary>
    ''' Typed Double while ImportType is Integer; whole numbers round-trip exactly only up to 2^53,
    ''' beyond which a Double cannot hold every integer.
    ''' </summary>
    Property ImportId As Double


    Property ImportType As Integer


End Class
End Namespace
