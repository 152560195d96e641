' A plain data holder made only of public read-write auto-properties, with no methods, validation
' or links between properties. Any property can be set in any order, and nothing keeps totals,
' balances, flags or ids consistent with each other.
Namespace allaNia
''' <summary>
''' Nothing is computed here, so every derived amount must be set by the caller that builds the
''' object.
''' </summary>
Public Class ClassBilling
    Public Property MobileNo As String
    Public Property MobileNm As String
    ''' <summary>
    ''' Boolean properties start as False until set, so an unset flag reads the same as a negative
    ''' result.
    ''' </summary>
    Public Property MobileExists As Boolean

    Public Property SRAccod As String
    Public Property Remark As String
    Public Property JobNo As String
    ''' <summary>
    ''' Ids are typed Double, which holds whole numbers exactly only up to 2^53. Comparing them with
    ''' = is only reliable while they stay whole.
    ''' </summary>
    Public Property JobId As Double
    ''' <summary>
    ''' Amounts are binary floating point, so 0.1 + 0.2 does not equal 0.3 exactly. Rounding before
    ''' display or comparison is left to callers.
    ''' </summary>
    Public Property Disvouamt As Double

    Public Property DisVouNo As String

    Public Property Lmcod As String
    Public Property Lmid As Double
    Public Property Pointamt As Double
    Public Property PointBillamt As Double
    Public Property Nar As String
    Public Property Addless As Double
    Public Property AddLessDet As String
    Public Property Cuid As Double
    Public Property Odis As Double
    Public Property Ohid As Double
    ''' <summary>
    ''' Order, reference and time values are plain strings with no format enforced, unlike BillDate,
    ''' which is a Date.
    ''' </summary>
    Public Property Orderdate As String
    Public Property Orderno As String
    Public Property Offerdet As String
    Public Property Offerdis As Double
    Public Property Ftyp As Integer
    Public Property Cess2 As Double
    Public Property Cess As Double
    Public Property Taxc As Integer
    Public Property Refdt As String
    Public Property Ship4 As String
    Public Property Ship3 As String
    Public Property Ship2 As String
    Public Property Ship1 As String
    Public Property RateType As Integer
    Public Property RedeemNo As String
    Public Property Redeemed As Double
    Public Property Cuname As String
    Public Property Sramt As Double
    Public Property Srno As String
    Public Property Paydet As String
    Public Property Taxamt As Double
    Public Property Salid As Double
    ''' <summary>
    ''' An unset Date holds Date.MinValue rather than Nothing.
    ''' </summary>
    Public Property BillDate As Date
    Public Property BillExists As Boolean
    Public Property ClinicianId As String
    Public Property Coiamt As Double
    Public Property Billtime As String
    Public Property DiagDet As String
    Public Property Curcode As String
    Public Property Currate As Double
    Public Property Curamt As Double
    Public Property Dosage As String
    ''' <summary>
    ''' Integer and Double properties start at 0, so an unset count or amount looks the same as a
    ''' real zero.
    ''' </summary>
    Public Property PresDays As Integer
    Public Property IcdCode As String
    Public Property Billno As String
    Public Property Coper As Double
    Public Property Orddet As String
    Public Property Mob As String
    Public Property CardPhone As String
    Public Property Asopno As String
    Public Property Cardno As String
    Public Property Cardname As String
    Public Property Policyno As String
    Public Property Insdisper As Double
    Public Property Inscod As String
    Public Property CashPartPay As Double
    Public Property Cramt As Double
    Public Property Crcode As String
    Public Property CashPaid As Double
    Public Property Balancetopay As Double
    Public Property Drname As String
    Public Property Patient As String
    Public Property Ref As String
    Public Property Cdisper As Double
    Public Property Cdisamt As Double
    Public Property Rc As String
    Public Property Tot As Double
    Public Property Netamt As Double
    Public Property Tdisamt As Double
    Public Property Drcode As String
    Public Property Billtype As Integer
    Public Property Adjust As Integer
    Public Property Mrp As Double
    Public Property Brcod As String
    Public Property APmcod As String
    Public Property Aref As String
    Public Property Aun As Double
    Public Property Aqty As Double
    Public Property Aexp As String
    ''' <summary>
    ''' String properties start as Nothing, not as an empty string, so callers that concatenate or
    ''' trim them must allow for that.
    ''' </summary>
    Public Property Abatchno As String

End Class
End Namespace
