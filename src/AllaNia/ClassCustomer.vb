' Holds one customer record in memory as a set of private fields, each exposed through a get/set
' property that reads or writes its backing field with no checks or conversion.
' ClassCustomerFn.GetCusmas fills part of these properties from the first row of a lookup and sets
' Cuexists to report whether a row was found. The properties that method does not touch are filled
' only by whatever caller sets them. On a new object, numeric fields start at 0, Boolean fields at
' False, the Date field at the Date type's minimum value, and strings at Nothing.
Namespace allaNia
''' <summary>
''' Marks the class for formatters that require the attribute; XmlSerializer does not need it and
''' writes public read/write properties only.
''' </summary>
<Serializable()>
Public Class ClassCustomer
    Private Srv As New DBService.DBService()


    Private MvarCODE As String
    Private MvarNAME As String
    Private MvarINSPRVNM As String
    Private Mvarac As String
    Private MvarGc As String
    Private Mvaradd3 As String
    Private MvarPoBox As String
    Private Mvarphone As String
    Private Mvarmob As String
    ''' <summary>
    ''' Discount percentage behind CuDISPER, stored exactly as given; no check keeps it within 0 to
    ''' 100.
    ''' </summary>
    Private Mvardisper As Double
    ''' <summary>
    ''' Backing field for CuInvLimit, which GetCusmas fills from the Cu_Lim column without rounding.
    ''' </summary>
    Private MvarInvLimit As Double
    Private MvarBankCharge As Double
    ''' <summary>
    ''' Held as Short, so any value from -32768 to 32767 is accepted; nothing here limits it to 0 or
    ''' 1.
    ''' </summary>
    Private MvarDisgross As Short
    ''' <summary>
    ''' A Date cannot be Nothing, so until it is assigned this reads as the Date type's minimum
    ''' value rather than as empty.
    ''' </summary>
    Private MvarInsuCardExpdt As Date
    Private MvarInsuranceProviderName As String
    ''' <summary>
    ''' Also a Short, with the same full range accepted as MvarDisgross.
    ''' </summary>
    Private MvarDiscountafterCopay As Short
    Private Mvaremail As String
    Private MvarEclmPairId As String
    Private MvarInsuranceCardNo As String
    Private Mvareditdata As Integer
    ''' <summary>
    ''' Set True by GetCusmas when a row came back and False when none did; it starts False on a new
    ''' object.
    ''' </summary>
    Private Mvarexist As Boolean
    ''' <summary>
    ''' Filled by GetCusmas from the cu_Btyp column through CInt, so a fractional value is rounded
    ''' to an integer.
    ''' </summary>
    Private MvarTyp As Integer
    Private MvarEclaimProviderId As String
    Private MvarFax As String
    Private MvarPrescriptiondays As Double

    Private Mvarclaim As Integer
    Private MvarEclaim As Integer

    Private MvarCuad1 As String
    Private MvarCuad2 As String
    Private MvarCuIdno As String
    ''' <summary>
    ''' Double, so fractional point balances keep their fraction; for example 12.5 stays 12.5.
    ''' </summary>
    Private MvarCuPoint As Double
    Private mvarCuTin As String

    ''' <summary>
    ''' Declared next to its property rather than with the other fields; GetCusmas fills it from the
    ''' Cu_ftyp column through CInt.
    ''' </summary>
    Private mvarCuFtyp As Integer
    ''' <summary>
    ''' Unlike the other customer properties, its name has no Cu prefix; callers must use Ftyp, not
    ''' CuFtyp.
    ''' </summary>
    Public Property Ftyp() As Integer
        Get
            Ftyp = mvarCuFtyp
        End Get
        Set(value As Integer)
            mvarCuFtyp = value
        End Set
    End Property

    Public Property CuTin() As String
        Get
            CuTin = mvarCuTin
        End Get
        Set(value As String)
            mvarCuTin = value
        End Set
    End Property
    ''' <summary>
    ''' GetCusmas assigns this from Cu_point with no Trim and no CInt, so the stored value keeps its
    ''' fraction.
    ''' </summary>
    Public Property CuPoint() As Double
        Get
            CuPoint = MvarCuPoint
        End Get
        Set(value As Double)
            MvarCuPoint = value
        End Set
    End Property
    Public Property CuIdno() As String
        Get
            CuIdno = MvarCuIdno
        End Get
        Set(value As String)
            MvarCuIdno = value
        End Set
    End Property
    Public Property Cuad2() As String
        Get
            Cuad2 = MvarCuad2
        End Get
        Set(value As String)
            MvarCuad2 = value
        End Set
    End Property
    Public Property CuAd1() As String
        Get
            CuAd1 = MvarCuad1
        End Get
        Set(value As String)
            MvarCuad1 = value
        End Set
    End Property
    ''' <summary>
    ''' Backed by MvarInsuranceProviderName, a separate field from the one behind
    ''' CuInsuranceProviderName; setting one property leaves the other unchanged.
    ''' </summary>
    Public Property InsuranceProvidername() As String
        Get
            InsuranceProvidername = MvarInsuranceProviderName
        End Get
        Set(value As String)
            MvarInsuranceProviderName = value
        End Set
    End Property


    Public Property CuPrescriptiondays() As Double
        Get
            CuPrescriptiondays = MvarPrescriptiondays
        End Get
        Set(value As Double)
            MvarPrescriptiondays = value
        End Set
    End Property

    Public Property CuEclaim() As Integer
        Get
            CuEclaim = MvarEclaim
        End Get
        Set(value As Integer)
            MvarEclaim = value
        End Set
    End Property

    Public Property CuClaim() As Integer
        Get
            CuClaim = Mvarclaim
        End Get
        Set(value As Integer)
            Mvarclaim = value
        End Set
    End Property
    Public Property CuType() As Integer
        Get
            CuType = MvarTyp
        End Get
        Set(value As Integer)
            MvarTyp = value
        End Set
    End Property
    Public Property CuFax() As String
        Get
            CuFax = MvarFax
        End Get
        Set(value As String)
            MvarFax = value
        End Set
    End Property

    Public Property CuEclaimProviderId() As String
        Get
            CuEclaimProviderId = MvarEclaimProviderId
        End Get
        Set(value As String)
            MvarEclaimProviderId = value
        End Set
    End Property


    ''' <summary>
    ''' GetCusmas overwrites this with the trimmed cu_code of the row it finds. A lookup by mobile
    ''' number therefore also fills in the code.
    ''' </summary>
    Public Property Cucode() As String
        Get
            Cucode = MvarCODE
        End Get
        Set(value As String)
            MvarCODE = value
        End Set
    End Property

    ''' <summary>
    ''' Read after GetCusmas. When it is False, the other properties still hold whatever they held
    ''' before, because the no-row branch clears nothing.
    ''' </summary>
    Public Property Cuexists() As Boolean
        Get
            Cuexists = Mvarexist
        End Get
        Set(value As Boolean)
            Mvarexist = value
        End Set
    End Property
    ''' <summary>
    ''' Plain Integer that holds any value it is given; no code shown here reads or sets it.
    ''' </summary>
    Public Property CuEDIT() As Integer
        Get
            CuEDIT = Mvareditdata
        End Get
        Set(value As Integer)
            Mvareditdata = value
        End Set
    End Property
    Public Property CuNM() As String
        Get
            CuNM = MvarNAME
        End Get
        Set(value As String)
            MvarNAME = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by MvarINSPRVNM, which is independent of the field behind InsuranceProvidername.
    ''' </summary>
    Public Property CuInsuranceProviderName() As String
        Get
            CuInsuranceProviderName = MvarINSPRVNM
        End Get
        Set(value As String)
            MvarINSPRVNM = value
        End Set
    End Property

    Public Property CuAc() As String
        Get
            CuAc = Mvarac
        End Get
        Set(value As String)
            Mvarac = value
        End Set
    End Property


    Public Property CuGc() As String
        Get
            CuGc = MvarGc
        End Get
        Set(value As String)
            MvarGc = value
        End Set
    End Property
    Public Property CuAD3() As String
        Get
            CuAD3 = Mvaradd3
        End Get
        Set(value As String)
            Mvaradd3 = value
        End Set
    End Property
    Public Property Cupobox() As String
        Get
            Cupobox = MvarPoBox
        End Get
        Set(value As String)
            MvarPoBox = value
        End Set
    End Property

    Public Property CuPHONE() As String
        Get
            CuPHONE = Mvarphone
        End Get
        Set(value As String)
            Mvarphone = value
        End Set
    End Property

    Public Property CuEMAIL() As String
        Get
            CuEMAIL = Mvaremail
        End Get
        Set(value As String)
            Mvaremail = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the raw stored value; any rounding or limit must be applied by the caller.
    ''' </summary>
    Public Property CuDISPER() As Double
        Get
            CuDISPER = Mvardisper
        End Get
        Set(value As Double)
            Mvardisper = value
        End Set
    End Property

    Public Property CuInvLimit() As Double
        Get
            CuInvLimit = MvarInvLimit
        End Get
        Set(value As Double)
            MvarInvLimit = value
        End Set
    End Property
    Public Property CuBankCharge() As Double
        Get
            CuBankCharge = MvarBankCharge
        End Get
        Set(value As Double)
            MvarBankCharge = value
        End Set
    End Property

    Public Property CuDisgross() As Short
        Get
            CuDisgross = MvarDisgross
        End Get
        Set(value As Short)
            MvarDisgross = value
        End Set
    End Property


    ''' <summary>
    ''' Never Nothing. An unset value reads as the Date minimum, so callers that test for a missing
    ''' expiry must compare against that value.
    ''' </summary>
    Public Property CuInsCardExpdt() As Date
        Get
            CuInsCardExpdt = MvarInsuCardExpdt
        End Get
        Set(value As Date)
            MvarInsuCardExpdt = value
        End Set
    End Property
    Public Property CuMob() As String
        Get
            CuMob = Mvarmob
        End Get
        Set(value As String)
            Mvarmob = value
        End Set
    End Property

    ''' <summary>
    ''' Short like CuDisgross; the value passes through unchanged in both directions.
    ''' </summary>
    Public Property CuDisAfterCopay() As Short
        Get
            CuDisAfterCopay = MvarDiscountafterCopay
        End Get
        Set(value As Short)
            MvarDiscountafterCopay = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by MvarEclmPairId; the property name and the field name differ, so search for both
    ''' when tracing uses.
    ''' </summary>
    Public Property CuEclaimPayerId() As String
        Get
            CuEclaimPayerId = MvarEclmPairId
        End Get
        Set(value As String)
            MvarEclmPairId = value
        End Set
    End Property
    ''' <summary>
    ''' Plain pass-through to MvarInsuranceCardNo; GetCusmas does not fill it.
    ''' </summary>
    Public Property CuINsuranceCardNo() As String
        Get
            CuINsuranceCardNo = MvarInsuranceCardNo
        End Get
        Set(value As String)
            MvarInsuranceCardNo = value
        End Set
    End Property
End Class
End Namespace
