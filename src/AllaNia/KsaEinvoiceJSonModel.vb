' Party and transaction shapes for an e-invoice. BuyerDtlsModel and SellerDtlsModel share the same
' fields except Pos, which only the buyer has, and TranDtlsModel keeps flags such as RegRev and
' IgstOnIntra as strings.
Namespace allaNia
Public Class BuyerDtlsModel
    Public Property Gstin As String
    Public Property LglNm As String
    Public Property TrdNm As String
    Public Property Pos As String
    Public Property Addr1 As String
    Public Property Addr2 As String
    Public Property Loc As String
    ''' <summary>
    ''' Pin is an Integer, so an unset value reads 0 and a leading zero is not kept.
    ''' </summary>
    Public Property Pin As Integer
    Public Property Stcd As String
End Class
Public Class SellerDtlsModel
    Public Property Gstin As String
    Public Property LglNm As String
    Public Property TrdNm As String
    Public Property Addr1 As String
    Public Property Addr2 As String
    Public Property Loc As String
    Public Property Pin As Integer
    Public Property Stcd As String
End Class
Public Class TranDtlsModel
    Public Property TaxSch As String
    Public Property SupTyp As String
    Public Property RegRev As String
    Public Property EcmGstin As String
    Public Property IgstOnIntra As String
End Class


End Namespace
