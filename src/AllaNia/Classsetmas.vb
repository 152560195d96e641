' Holds a flat set of configuration values (strings, integer and Boolean flags, doubles and dates)
' for other code to fill in and read back. Nothing here computes, validates or persists them. Some
' values are auto-implemented properties and the rest are explicit properties over private fields.
' Both kinds just store and return whatever was last assigned. No property touches another's
' field, so there is no required call order, and until set each value holds its type's default.
Namespace allaNia
''' <summary>
''' Formatters that honor this attribute serialize every instance field, private ones and the hidden
''' backing fields of auto-properties included. Renaming a field or an auto-property therefore
''' changes the serialized shape, and data written before the rename may no longer load into the new
''' layout.
''' </summary>
<Serializable>
Public Class Classsetmas
    ''' <summary>
    ''' Auto-implemented properties like this one get a hidden backing field named after the
    ''' property with a leading underscore. Until assigned, String properties hold Nothing, Integer
    ''' ones 0 and Double ones 0.0, so readers should expect those defaults when setup has not run.
    ''' </summary>
    Public Property Flash As String
    Public Property RefMand As Integer
    Public Property RepinBill As Integer
    Public Property OpCode As String
    Public Property PnlCode As String
    Public Property ClCode As String
    Public Property PrnTyp As String
    Public Property Printoption As Integer
    Public Property PrintBillYesNo As Integer
    Public Property PoleTyp As String
    Public Property PoleDispPort As String
    Public Property PoleDisplayLoop As Integer
    Public Property DrawPort As String
    Public Property Curshift As Integer
    Public Property POValidity As Integer
    Public Property SupMust As Integer
    Public Property MultiCost As Integer
    Public Property CapitalGroup As String
    Public Property CuraAssetGroup As String
    Public Property CurLiabGroup As String
    Public Property Spos As Integer
    Public Property JobCod As String
    Public Property Autodate As Integer
    Public Property CashDraw As Integer
    Public Property CompName As String
    Public Property Couclose As Integer
    ''' <summary>
    ''' Double values are stored exactly as given, with no rounding, sign check or upper limit. Any
    ''' percentage or amount rules are left to the code that assigns or uses them.
    ''' </summary>
    Public Property Margper As Double
    Public Property SamedayRedeem As Integer
    Public Property CusLoylty As Integer
    Public Property MinRedeem As Double
    Public Property CusLoyltyProgPoints As Double
    Public Property LoyltyPointamt As Double
    ''' <summary>
    ''' From here the class mixes private fields with auto-properties. Each of these fields is
    ''' reached only through the matching explicit property further down. The field name, not the
    ''' property name, is what a field-based serializer records.
    ''' </summary>
    Private mvarCashGroup As String
    Private mvarChargesCode As String
    Private mvarDiscountCode As String
    ''' <summary>
    ''' A Short holds only -32768 to 32767. Assigning a larger Integer value through the property
    ''' overflows on the narrowing conversion instead of being clipped.
    ''' </summary>
    Private mvarMrpColumn As Short
    Private mvarTopMargin As Integer
    ''' <summary>
    ''' In Visual Basic the trailing As String applies to every name in the list, so both fields
    ''' here are Strings that start out as Nothing.
    ''' </summary>
    Private mvarTemPdir, mvarTemDbase As String
    Public Property Xdet As String
    Public Property Partno As Integer
    Public Property Syrouoff As Integer
    Public Property SYQrcode As Integer
    Public Property Backdatepurchase As Integer
    Public Property CashDiscountinBill As Integer
    Public Property MaxCashDisper As Double
    Public Property MaxCashDisAmt As Double
    Public Property SyLL As Integer
    ''' <summary>
    ''' Like mvarMrpColumn, this field is a Short, so its property accepts only values in the Short
    ''' range.
    ''' </summary>
    Private mvarPrintStyle As Short
    Private mvarMultiVoucher As Boolean
    Private mvarLinestobeprinted As Integer
    Private mvarTotalLines As Integer
    Private mvarSkipafterGrou As Boolean
    Private mvarSkipafterAc As Boolean
    Private mvarCustomcolor As Boolean
    Private mvarLineSpace As String
    Private mvarVouRef As String
    Private mvarSalesSummary As Boolean
    Private mvarCollectionsummary As Boolean
    ''' <summary>
    ''' Date fields default to Date.MinValue (midnight, 1 January of year 1) until assigned.
    ''' Comparisons against these dates before setup will treat that minimum as a real value.
    ''' </summary>
    Private mvarAcStartDate As Date
    Private mvarAcEndDate As Date
    Private mvarAcEntryStartDate As Date
    Private mvarAcEntryEndDate As Date
    Private mvarprofitcentre As Boolean
    Private mvarBranchAccounting As Boolean
    Private mvarDefaultBranch As String
    Private mvarBoutstanding As Boolean
    Private mvarBPayment As Boolean
    Private mvarCashCode As String
    Private mvarPurchaseGroup As String
    Private mvarSalesGroup As String
    Private mvarSundryDebtorsGroup As String
    Private mvarSundryCreditorsGroup As String
    Private mvarBankGroup As String
    Private mvarPrinterName As String
    ''' <summary>
    ''' Short field read and written only through the editdata property below.
    ''' </summary>
    Private mvareditdata As Short
    ''' <summary>
    ''' Only a stored flag. Neither it nor its property performs any lookup to decide whether
    ''' something exists.
    ''' </summary>
    Private mvarExists As Boolean
    Private mvarBackdays As Integer
    Private mvarDiscountinbilling As Boolean
    Private mvarFreeinBilling As Boolean
    Private mvarGodown As Integer
    Private mvarTax As Integer
    Private mvarClstk As Integer
    Private mvarAdhoc As Integer
    Private mvarRemarkinBilling As Boolean
    ''' <summary>
    ''' Inside a Get block, assigning to the property's own name sets the value that the getter
    ''' returns. It does not call the property again, so there is no recursion.
    ''' </summary>
    Public Property RemarkinBilling() As Boolean
        Get
            RemarkinBilling = mvarRemarkinBilling
        End Get
        Set(ByVal Value As Boolean)
            mvarRemarkinBilling = Value
        End Set
    End Property
    Public Property Adhoc() As Integer
        Get
            Adhoc = mvarAdhoc
        End Get
        Set(ByVal Value As Integer)
            mvarAdhoc = Value
        End Set
    End Property
    ''' <summary>
    ''' The property name differs from the field it wraps, mvarClstk. Code that finds fields by
    ''' reflection or reads serialized data sees mvarClstk, not ClstkCal.
    ''' </summary>
    Public Property ClstkCal() As Integer
        Get
            ClstkCal = mvarClstk
        End Get
        Set(ByVal Value As Integer)
            mvarClstk = Value
        End Set
    End Property
    Public Property Tax() As Integer
        Get
            Tax = mvarTax
        End Get
        Set(ByVal Value As Integer)
            mvarTax = Value
        End Set
    End Property
    Public Property Godown() As Integer
        Get
            Godown = mvarGodown
        End Get
        Set(ByVal Value As Integer)
            mvarGodown = Value
        End Set
    End Property
    Public Property FreeinBilling() As Boolean
        Get
            FreeinBilling = mvarFreeinBilling
        End Get
        Set(ByVal Value As Boolean)
            mvarFreeinBilling = Value
        End Set
    End Property
    Public Property Discountinbilling() As Boolean
        Get
            Discountinbilling = mvarDiscountinbilling
        End Get
        Set(ByVal Value As Boolean)
            mvarDiscountinbilling = Value
        End Set
    End Property
    Public Property Backdays() As Integer
        Get
            Backdays = mvarBackdays
        End Get
        Set(ByVal Value As Integer)
            mvarBackdays = Value
        End Set
    End Property
    Public Property Exists() As Boolean
        Get
            Exists = mvarExists
        End Get
        Set(ByVal Value As Boolean)
            mvarExists = Value
        End Set
    End Property
    ''' <summary>
    ''' Stores any Short as given; what each number stands for is decided by the code that sets and
    ''' reads it.
    ''' </summary>
    Public Property editdata() As Short
        Get
            editdata = mvareditdata
        End Get
        Set(ByVal Value As Short)
            mvareditdata = Value
        End Set
    End Property
    ''' <summary>
    ''' Backed by mvarTemDbase, which is declared together with mvarTemPdir in a single statement,
    ''' so the two share the String type.
    ''' </summary>
    Public Property TempDbase() As String
        Get
            TempDbase = mvarTemDbase
        End Get
        Set(value As String)
            mvarTemDbase = value
        End Set
    End Property
    Public Property CashGroup() As String
        Get
            CashGroup = mvarCashGroup
        End Get
        Set(value As String)
            mvarCashGroup = value
        End Set
    End Property
    Public Property ChargesCode() As String
        Get
            ChargesCode = mvarChargesCode
        End Get
        Set(value As String)
            mvarChargesCode = value
        End Set
    End Property
    Public Property DiscountCode() As String
        Get
            DiscountCode = mvarDiscountCode
        End Get
        Set(value As String)
            mvarDiscountCode = value
        End Set
    End Property
    ''' <summary>
    ''' The setter takes a Short directly, so an out-of-range Integer fails in the caller's
    ''' conversion before reaching the field.
    ''' </summary>
    Public Property MrpColumn() As Short
        Get
            MrpColumn = mvarMrpColumn
        End Get
        Set(value As Short)
            mvarMrpColumn = value
        End Set
    End Property
    Public Property TopMargin() As Integer
        Get
            TopMargin = mvarTopMargin
        End Get
        Set(value As Integer)
            mvarTopMargin = value
        End Set
    End Property
    Public Property TemPdir() As String
        Get
            TemPdir = mvarTemPdir
        End Get
        Set(value As String)
            mvarTemPdir = value
        End Set
    End Property
    ''' <summary>
    ''' With no access modifier, a property declared in a class is Public, so callers see it exactly
    ''' like the others.
    ''' </summary>
    Property PrintStyle() As Short
        Get
            PrintStyle = mvarPrintStyle
        End Get
        Set(value As Short)
            mvarPrintStyle = value
        End Set
    End Property
    Public Property MultiVoucher() As Boolean
        Get
            MultiVoucher = mvarMultiVoucher
        End Get
        Set(value As Boolean)
            mvarMultiVoucher = value
        End Set
    End Property
    Public Property Linestobeprinted() As Integer
        Get
            Linestobeprinted = mvarLinestobeprinted
        End Get
        Set(value As Integer)
            mvarLinestobeprinted = value
        End Set
    End Property
    Public Property TotalLines() As Integer
        Get
            TotalLines = mvarTotalLines
        End Get
        Set(value As Integer)
            mvarTotalLines = value
        End Set
    End Property
    Public Property SkipafterGrou() As Boolean
        Get
            SkipafterGrou = mvarSkipafterGrou
        End Get
        Set(ByVal Value As Boolean)
            mvarSkipafterGrou = Value
        End Set
    End Property
    Public Property SkipafterAc() As Boolean
        Get
            SkipafterAc = mvarSkipafterAc
        End Get
        Set(ByVal Value As Boolean)
            mvarSkipafterAc = Value
        End Set
    End Property
    Public Property Customcolor() As Boolean
        Get
            Customcolor = mvarCustomcolor
        End Get
        Set(ByVal Value As Boolean)
            mvarCustomcolor = Value
        End Set
    End Property
    Public Property LineSpace() As String
        Get
            LineSpace = mvarLineSpace
        End Get
        Set(ByVal Value As String)
            mvarLineSpace = Value
        End Set
    End Property
    Public Property VouRef() As String
        Get
            VouRef = mvarVouRef
        End Get
        Set(ByVal Value As String)
            mvarVouRef = Value
        End Set
    End Property
    Public Property SalesSummary() As Boolean
        Get
            SalesSummary = mvarSalesSummary
        End Get
        Set(ByVal Value As Boolean)
            mvarSalesSummary = Value
        End Set
    End Property
    Public Property Collectionsummary() As Boolean
        Get
            Collectionsummary = mvarCollectionsummary
        End Get
        Set(ByVal Value As Boolean)
            mvarCollectionsummary = Value
        End Set
    End Property
    ''' <summary>
    ''' The setter stores any Date. Nothing here makes the start precede AcEndDate, so any check on
    ''' the range belongs to the code that assigns both.
    ''' </summary>
    Public Property AcStartDate() As Date
        Get
            AcStartDate = mvarAcStartDate
        End Get
        Set(ByVal Value As Date)
            mvarAcStartDate = Value
        End Set
    End Property
    Public Property AcEndDate() As Date
        Get
            AcEndDate = mvarAcEndDate
        End Get
        Set(ByVal Value As Date)
            mvarAcEndDate = Value
        End Set
    End Property
    ''' <summary>
    ''' Declared before AcEntryStartDate. Declaration order has no effect on behavior, since each
    ''' property reads and writes only its own field.
    ''' </summary>
    Public Property AcEntryEndDate() As Date
        Get
            AcEntryEndDate = mvarAcEntryEndDate
        End Get
        Set(ByVal Value As Date)
            mvarAcEntryEndDate = Value
        End Set
    End Property
    Public Property AcEntryStartDate() As Date
        Get
            AcEntryStartDate = mvarAcEntryStartDate
        End Get
        Set(ByVal Value As Date)
            mvarAcEntryStartDate = Value
        End Set
    End Property
    Public Property Profitcentre() As Boolean
        Get
            Profitcentre = mvarprofitcentre
        End Get
        Set(ByVal Value As Boolean)
            mvarprofitcentre = Value
        End Set
    End Property
    Public Property BranchAccounting() As Boolean
        Get
            BranchAccounting = mvarBranchAccounting
        End Get
        Set(ByVal Value As Boolean)
            mvarBranchAccounting = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns Nothing until assigned, so callers that need a branch value must handle the unset
    ''' case themselves.
    ''' </summary>
    Public Property DefaultBranch() As String
        Get
            DefaultBranch = mvarDefaultBranch
        End Get
        Set(ByVal Value As String)
            mvarDefaultBranch = Value
        End Set
    End Property
    Public Property Boutstanding() As Boolean
        Get
            Boutstanding = mvarBoutstanding
        End Get
        Set(ByVal Value As Boolean)
            mvarBoutstanding = Value
        End Set
    End Property
    Public Property BPayment() As Boolean
        Get
            BPayment = mvarBPayment
        End Get
        Set(ByVal Value As Boolean)
            mvarBPayment = Value
        End Set
    End Property
    Public Property CashCode() As String
        Get
            CashCode = mvarCashCode
        End Get
        Set(ByVal Value As String)
            mvarCashCode = Value
        End Set
    End Property
    Public Property PurchaseGroup() As String
        Get
            PurchaseGroup = mvarPurchaseGroup
        End Get
        Set(ByVal Value As String)
            mvarPurchaseGroup = Value
        End Set
    End Property
    Public Property SalesGroup() As String
        Get
            SalesGroup = mvarSalesGroup
        End Get
        Set(ByVal Value As String)
            mvarSalesGroup = Value
        End Set
    End Property
    Public Property SundryDebtorsGroup() As String
        Get
            SundryDebtorsGroup = mvarSundryDebtorsGroup
        End Get
        Set(ByVal Value As String)
            mvarSundryDebtorsGroup = Value
        End Set
    End Property

    Public Property SundryCreditorsGroup() As String
        Get
            SundryCreditorsGroup = mvarSundryCreditorsGroup
        End Get
        Set(ByVal Value As String)
            mvarSundryCreditorsGroup = Value
        End Set
    End Property
    Public Property BankGroup() As String
        Get
            BankGroup = mvarBankGroup
        End Get
        Set(ByVal Value As String)
            mvarBankGroup = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns Nothing until set. Code that passes it on for printing gets no fallback here when it
    ''' has not been assigned.
    ''' </summary>
    Public Property PrinterName() As String
        Get
            PrinterName = mvarPrinterName
        End Get
        Set(ByVal Value As String)
            mvarPrinterName = Value
        End Set
    End Property
End Class
End Namespace
