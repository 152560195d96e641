' Plain data classes made only of auto-implemented properties, grouping the parts of one
' invoice-style record: export details, item lines, attributes, extra documents, references,
' document identity, and shipping and dispatch parties. RefDtlsModel is the only class that holds
' the others. Nothing here validates, converts or links values, so the code that fills and reads
' these objects owns every check.
Namespace allaNia
''' <summary>
''' Every field, ExpDuty included, is a String, so dates and amounts are kept as the given text with
''' no parsing or number check.
''' </summary>
Public Class ExpDtlsModel
    Public Property ExpDtls As String
    Public Property ShipBNo As String
    Public Property ShipBDt As String
    Public Property Port As String
    Public Property RefClm As String
    Public Property ForCur As String
    Public Property CntCode As String
    Public Property ExpDuty As String
End Class
''' <summary>
''' Quantities, rates and amounts are Double and read 0 when never set, while SlNo and IsServc stay
''' text. No property is computed from another, so a total such as TotItemVal is only as consistent
''' as the code that assigns it.
''' </summary>
Public Class ItemListModel
    Public Property SlNo As String
    Public Property PrdDesc As String
    Public Property IsServc As String
    Public Property HsnCd As String
    Public Property Barcde As String
    Public Property Qty As Double
    Public Property FreeQty As Double
    Public Property Unit As String
    Public Property UnitPrice As Double
    Public Property TotAmt As Double
    Public Property Discount As Double
    Public Property PreTaxVal As Double
    Public Property AssAmt As Double
    Public Property GstRt As Double
    Public Property IgstAmt As Double
    Public Property CgstAmt As Double
    Public Property SgstAmt As Double
    Public Property CesRt As Double
    Public Property CesAmt As Double
    Public Property CesNonAdvlAmt As Double
    Public Property StateCesRt As Double
    Public Property StateCesAmt As Double
    Public Property StateCesNonAdvlAmt As Double
    Public Property OthChrg As Double
    Public Property TotItemVal As Double
End Class
Public Class AttribDtlsModel
    Public Property Nm As String
    Public Property Val As String
End Class
Public Class AddlDocDtlsModel
    Public Property Url As String
    Public Property Docs As String
    Public Property Info As String
End Class
''' <summary>The document's period (the e-invoice's DocPerdDtls); nothing fills it yet.</summary>
Public Class DocPerdDtlsModel
End Class
Public Class PrecDocDtlsModel
    Public Property InvNo As String
    Public Property InvDt As String
    Public Property OthRefNo As String
End Class
''' <summary>
''' ExpDt and WrDt are text, so their date format is whatever the caller supplies.
''' </summary>
Public Class BchDtlsModel
    Public Property Nm As String
    Public Property ExpDt As String
    Public Property WrDt As String
End Class
Public Class ContrDtlsModel
    Public Property RecAdvRefr As String
    Public Property RecAdvDt As String
    Public Property TendRefr As String
    Public Property ContrRefr As String
    Public Property ExtRefr As String
    Public Property ProjRefr As String
    Public Property PORefr As String
    Public Property PORefDt As String
End Class
''' <summary>
''' The class creates neither DocPerdDtls nor the two lists, so each is Nothing until assigned; code
''' adding entries must create the list first.
''' </summary>
Public Class RefDtlsModel
    Public Property InvRm As String
    Public Property DocPerdDtls As DocPerdDtlsModel
    Public Property PrecDocDtls As List(Of PrecDocDtlsModel)
    Public Property ContrDtls As List(Of ContrDtlsModel)
End Class
Public Class DocDtlsModel
    Public Property Typ As String
    Public Property Dt As String
    Public Property No As String
End Class
Public Class ShipDtlsModel
    Public Property Gstin As String
    Public Property LglNm As String
    Public Property TrdNm As String
    Public Property Addr1 As String
    Public Property Addr2 As String
    Public Property Loc As String
    ''' <summary>
    ''' Pin and Stcd are strings, so leading zeros in the given text are kept.
    ''' </summary>
    Public Property Pin As String
    Public Property Stcd As String
End Class
''' <summary>
''' Unlike ShipDtlsModel, a dispatch party has one Nm and no Gstin or separate legal and trade
''' names.
''' </summary>
Public Class DispDtlsModel
    Public Property Nm As String
    Public Property Addr1 As String
    Public Property Addr2 As String
    Public Property Loc As String
    Public Property Pin As String
    Public Property Stcd As String
End Class
End Namespace
