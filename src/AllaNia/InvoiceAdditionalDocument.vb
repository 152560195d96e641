Namespace allaNia
''' <summary>
''' Plain auto-implemented String properties with no logic; each starts as Nothing until set, and
''' nothing here validates values.
''' </summary>
Public Class InvoiceAdditionalDocument
	Public Property purchase_order_id As String
	Public Property contract_id As String
	Public Property doc_payment_account As String
	Public Property doc_payment_terms As String
	''' <summary>
	''' Supply dates are kept as strings, so any date format checks or parsing fall to the code that
	''' reads or writes them.
	''' </summary>
	Public Property doc_supply_date As String
	Public Property doc_supply_end_date As String
	Public Property doc_inv_notes As String
	''' <summary>
	''' Twenty numbered reference slots, doc_reference_1 through doc_reference_20; a twenty-first
	''' value has no slot here.
	''' </summary>
	Public Property doc_reference_1 As String
	Public Property doc_reference_2 As String
	Public Property doc_reference_3 As String
	Public Property doc_reference_4 As String
	Public Property doc_reference_5 As String
	Public Property doc_reference_6 As String
	Public Property doc_reference_7 As String
	Public Property doc_reference_8 As String
	Public Property doc_reference_9 As String
	Public Property doc_reference_10 As String
	Public Property doc_reference_11 As String
	Public Property doc_reference_12 As String
	Public Property doc_reference_13 As String
	Public Property doc_reference_14 As String
	Public Property doc_reference_15 As String
	Public Property doc_reference_16 As String
	Public Property doc_reference_17 As String
	Public Property doc_reference_18 As String
	Public Property doc_reference_19 As String
	Public Property doc_reference_20 As String
End Class
End Namespace
