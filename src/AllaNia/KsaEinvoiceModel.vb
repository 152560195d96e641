' Nested shape for an e-invoice document. RootObject holds one Docs, which groups the invoice, the
' parties, charges, prepayment and the lists item, payment_type and billing_reference. Invoice
' keeps every header value as a string, including the date and time.
Namespace allaNia
Public Class KsaEinvoiceModel

End Class
Public Class RootObject
    Public Property docs As Docs
End Class

Public Class Docs
    Public Property invoice As Invoice
    Public Property supplierparty As SupplierParty
    Public Property customerparty As CustomerParty
    Public Property invoice_level_charges As InvoiceLevelCharges
    Public Property invoiceadditionaldocument As InvoiceAdditionalDocument
    ''' <summary>
    ''' The three list properties start as Nothing, so a caller must assign a List before adding to
    ''' it.
    ''' </summary>
    Public Property item As List(Of Item)
    Public Property prepayment_details As PrepaymentDetails
    Public Property payment_type As List(Of PaymentType)
    Public Property billing_reference As List(Of BillingReference)
End Class

Public Class Invoice
    Public Property doc_counter_val As String
    Public Property doc_no As String
    Public Property doc_date As String
    Public Property doc_time As String
    Public Property doc_type_code As String
    Public Property doc_type_trans As String
    Public Property doc_cur As String
    Public Property doc_tax_cur As String
End Class

End Namespace
