Namespace allaNia
''' <summary>
''' One invoice line. Every amount, quantity, rate and currency is held as text, so nothing here
''' parses, rounds or validates it, and an unset property stays Nothing.
''' </summary>
Public Class Item
    ''' Line identifier should be Seller's line no. If this is not available, a running no. or control no. can be used
    Public Property line_id As String
    ''' quantity
    Public Property line_quantity As String
    ''' Unit should be out of the UN/ECE Rec #20 Unit of quantity that is used in invoicing or can reported that way. 
    Public Property line_unit As String
    ''' VAT amount for a tax invoice/Tax abbreviated tax invoice. 
    Public Property line_vat_amt As String
    ''' VAT currency code for total VAT to be paid
    Public Property line_vat_cur As String
    ''' Item product code, SKU etc., deifnedn by the Buyer in accordance of the corresponding purchase order. 
    Public Property item_identity_by_buyer As String
    ''' Item identification code as set by the Seller - base for the digit. 
    Public Property item_identity_by_seller As String
    ''' This is the Item name. No description or abbreviation is allowed.
    Public Property item_name As String
    ''' Item's price including currency, VAT and discount for a quantity unit Item price after the net item price before the discounts and allowances. 
    Public Property item_grs_price_cur As String
    ''' Gross item price before VAT and discounts for the relevant quantities. 
    Public Property item_grs_price_bfr_vat_bfr_dis As String
    ''' Net item price under which is sold/purchased the Item, including currency, VAT and discount for a quantity unit. After all discounts and before VAT and allowancees for the relevant quantities.
    Public Property item_net_price_cur As String
    ''' Net item price after all discounts but before VAT and allowances exclusive of VAT in the currency of the invoice for this invoice line. 
    Public Property item_net_price_aft_dis_bfr_vat As String
    '' Indicates whether the item price includes allowances 
    Public Property item_price_alwc_indicator As Boolean
    ''' Base quantity to which any price allowance or charge applies 
    Public Property item_price_base_qty As String
    ''' Base unit (UN/ECE Rec 20) for base quantity in item price allowance
    Public Property item_price_base_unit As String
    ''' Currency code for item price discount 
    Public Property item_price_dis_cur As String
    ''' Item price discount
    Public Property item_price_dis_amt As String
    ''' Standard item identifier, EAN13, ISBN etc.  
    Public Property item_std_identity As String
    ''' VAT category code: 
    Public Property item_vat_ctg_code As String
    ''' VAT rate percentage 
    Public Property item_vat_rate As String
    ''' Currency code for invoice line allowance 
    Public Property item_line_alwc_cur As String
    ''' Invoice line allowance amount
    Public Property item_line_alwc_amt As String
    ''' Base amount that may be used, in conjunction with the base unit and allowance percentage, to calculate the allowance amount 
    Public Property item_line_alwc_base_amt As String
    ''' Currency code for base amount item line allowance 
    Public Property item_line_alwc_base_cur As String
    ''' Indicates whether invoice line allowance is applied
    Public Property item_line_alwc_indicator As Boolean
    ''' Item line allowance percentage
    Public Property item_line_alwc_percentage As String
    ''' Item line allowance reason code
    Public Property item_line_alwc_reason_charge_code As String
    ''' Item line allowance reason
    Public Property item_line_alwc_reason_charge As String
    ''' Currency code for invoice line charge 
    Public Property item_line_charge_cur As String
    ''' Invoice line charge amount
    Public Property item_line_charge_amt As String
    ''' Currency code for charge on item line
    Public Property item_line_charge_base_cur As String
    ''' Base amount that may be used, in conjunction with the charge percentage, to calculate the charge amount.
    Public Property item_line_charge_base_amt As String
    ''' Indicates whether invoice line charge is applied.
    Public Property item_line_charge_indicator As String
    ''' Item line charge percentage
    Public Property item_line_charge_percent As String
    ''' Item line cahrge reason code 
    Public Property item_line_charge_reason_code As String
    ''' Item line charge reason 
    Public Property item_line_charge_reason As String
    ''' Currency code of total amount of this invoice line, VAT inclusive in the currency of the invoice 
    Public Property item_line_incl_vat_cur As String
    ''' Total amount of this invoice line, VAT inclusive 
    Public Property item_line_incl_vat_amt As String
    ''' Currency code of net total amount for the invoice line: total payable
    Public Property item_line_net_cur_incl_alwc As String
    ''' Net total amount for the invoice line: total payable. 
    Public Property item_line_net_amt_incl_alwc As String
    ''' Additional data related to the line item.
    Public Property doc_item_reference_1 As String
    ''' <summary>
    ''' References 2 to 10 hold further data for the line, as reference 1 does. The number of slots
    ''' is fixed, so an eleventh reference needs a new property.
    ''' </summary>
    Public Property doc_item_reference_2 As String
    Public Property doc_item_reference_3 As String
    Public Property doc_item_reference_4 As String
    Public Property doc_item_reference_5 As String
    Public Property doc_item_reference_6 As String
    Public Property doc_item_reference_7 As String
    Public Property doc_item_reference_8 As String
    Public Property doc_item_reference_9 As String
    Public Property doc_item_reference_10 As String

End Class

''' <summary>
''' Details of a prepayment document that this invoice refers to. Each value is text, and its format
''' is whatever the caller supplies.
''' </summary>
Public Class PrepaymentDetails
    Public Property prepayment_doc_type_code As String

    Public Property prepayment_id As String

    ''' <summary>
    ''' Issue date and issue time are separate strings, so a caller that needs a timestamp has to
    ''' combine them.
    ''' </summary>
    Public Property prepayment_issue_date As String

    Public Property prepayment_issue_time As String

    Public Property prepayment_uuid As String

    ''' <summary>
    ''' The VAT category and rate apply to the taxable amount below. Nothing here checks that the
    ''' tax amount matches the rate: 100.00 taxable at 15 should give 15.00, but any pair is
    ''' accepted.
    ''' </summary>
    Public Property prepayment_vat_ctg As String

    Public Property prepayment_vat_rate As String

    ''' <summary>
    ''' The tax amount and the taxable amount each carry their own currency code, and the two codes
    ''' are not compared here.
    ''' </summary>
    Public Property prepayment_vat_tax_cur As String

    Public Property prepayment_vat_tax_amt As String

    Public Property prepayment_vat_taxable_cur As String

    Public Property prepayment_vat_taxable_amt As String
End Class

''' <summary>
''' The payment type code and the reason for issuing the document are kept together as free text.
''' </summary>
Public Class PaymentType
    Public Property payment_type_code As String
    Public Property reasons_for_issuance As String
End Class

''' <summary>
''' Holds one billing reference, so each referenced document needs its own instance.
''' </summary>
Public Class BillingReference
    Public Property billing_reference_id As String
End Class

End Namespace
