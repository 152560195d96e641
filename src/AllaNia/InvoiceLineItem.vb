' Holds one flat record that mixes document-level invoice data with the fields of a single item
' line: header identifiers, seller and buyer parties, document totals, one VAT category breakdown,
' document allowances and charges, references, line pricing and prepayment details. Every member
' is an auto-implemented property with no constructor, method or validation, so each field is set
' and read on its own and comes back exactly as stored. Value-typed properties (Decimal, DateTime,
' Boolean, Integer) cannot be Nothing and default to zero, DateTime.MinValue or False. As a
' result, a reader cannot tell an unset amount from a real zero.
Namespace allaNia
Public Class InvoiceLineItem

    Public Property doc_counter_val As String
    Public Property doc_no As String
    ''' <summary>
    ''' The document date is a DateTime, but its time on the next line is a String. The time's
    ''' format is whatever the producer writes, and nothing combines the two.
    ''' </summary>
    Public Property doc_date As DateTime
    Public Property doc_time As String
    Public Property doc_type_code As String
    Public Property sh_typ As String
    Public Property ad_stno As String
    Public Property doc_cur As String


    Public Property doc_tax_cur As String
    Public Property dt As DateTime
    ''' <summary>
    ''' The Object-typed seller fields here and below (state, district, email) accept any value,
    ''' including Nothing. Readers must convert or cast them before using them as text.
    ''' </summary>
    Public Property seller_other_id As Object

    Public Property seller_adrs_line1 As String
    Public Property seller_adrs_line2 As String
    Public Property seller_bldg_number As String
    Public Property seller_adrs_number As String
    Public Property seller_city As String
    Public Property seller_postal_code As String
    Public Property seller_state As Object
    Public Property seller_district As Object
    Public Property seller_country_code As String
    Public Property seller_vat_number As String
    Public Property seller_name As String
    Public Property seller_email As Object
    Public Property seller_phone As String
    Public Property other_buyer_id As String
    Public Property buyer_adrs_line1 As String
    Public Property buyer_adrs_line2 As String
    Public Property buyer_bldg_number As String
    Public Property buyer_adrs_number As String
    Public Property buyer_city As String
    Public Property buyer_postal_code As String
    Public Property buyer_state As String
    Public Property buyer_district As String
    Public Property buyer_country_code As String
    Public Property buyer_vat_number As String
    Public Property buyer_name As String
    Public Property buyer_email As String
    Public Property buyer_phone As String

    ''' <summary>
    ''' Document totals follow, each as a Decimal amount next to its own currency-code String.
    ''' Nothing in the class checks that the currencies agree, and an unset amount reads back as 0
    ''' rather than as missing.
    ''' </summary>
    Public Property doc_adv_paid_cur As String
    Public Property doc_adv_paid_with_vat_amt As Decimal
    Public Property doc_charge_sum_cur As String
    Public Property doc_charge_sum As Decimal
    Public Property doc_net_cur As String
    Public Property doc_net_amt_bfr_vat As Decimal
    Public Property doc_net_dis_cur As String
    Public Property doc_net_dis_amt As Decimal
    Public Property doc_outstanding_cur As String
    Public Property doc_outstanding_amt As Decimal
    Public Property doc_rounding_cur As String
    Public Property doc_rounding_amt As Decimal
    Public Property doc_ttl_wo_vat_cur As String
    Public Property doc_ttl_wo_vat_amt As Decimal
    Public Property doc_ttl_with_vat_cur As String
    Public Property doc_ttl_with_vat_amt As Decimal
    Public Property doc_ttl_vat_acct_cur As String
    Public Property doc_ttl_vat_acct_amt As Decimal
    Public Property doc_ttl_vat_cur As String
    Public Property doc_ttl_vat_amt As Decimal
    ''' <summary>
    ''' Only one VAT category code, rate, taxable amount and tax amount fit in a record. A breakdown
    ''' with more categories cannot be held in a single instance.
    ''' </summary>
    Public Property vat_ctg_code As String
    Public Property vat_ctg_rate As Decimal

    Public Property vat_ctg_tax_cur As String
    Public Property vat_ctg_tax_amt As Decimal
    Public Property vat_ctg_taxable_cur As String
    Public Property vat_ctg_taxable_amt As Decimal
    Public Property vat_exmp_reason_code As String
    Public Property vat_exmp_reason_text As String
    ''' <summary>
    ''' Allowances and charges each carry a reason code and text, an amount, a base amount, a
    ''' percent, a VAT category and rate, and a Boolean indicator. An unset indicator reads as False
    ''' and an unset percent as 0, the same as values that were explicitly set that way.
    ''' </summary>
    Public Property reason_doc_alwc_code As String
    Public Property reason_doc_alwc As String
    Public Property reason_doc_charge_code As String
    Public Property reason_doc_charge As String
    Public Property doc_alwc_cur As String
    Public Property doc_alwc_amt As Decimal
    Public Property doc_alwc_base_amt As Decimal
    Public Property doc_alwc_base_cur As String
    Public Property doc_alwc_indicator As Boolean
    Public Property doc_alwc_percent As Decimal
    Public Property doc_alwc_vat_ctg As String
    Public Property doc_alwc_vat_rate As Decimal
    Public Property doc_charge_cur As String
    Public Property doc_charge_amt As Decimal
    Public Property doc_charge_base_cur As String
    Public Property doc_charge_base_amt As Decimal
    Public Property doc_charge_indicator As Boolean
    Public Property doc_charge_percent As Decimal

    Public Property doc_charge_vat_ctg As String
    Public Property doc_charge_vat_rate As Decimal
    Public Property purchase_order_id As String
    Public Property contract_id As String
    Public Property doc_payment_account As String
    Public Property doc_payment_terms As String
    ''' <summary>
    ''' Unset supply dates read back as DateTime.MinValue, not Nothing. Code that needs to know
    ''' whether a supply period was given must compare against that value.
    ''' </summary>
    Public Property doc_supply_date As DateTime
    Public Property doc_supply_end_date As DateTime
    Public Property doc_inv_notes As String


    ''' <summary>
    ''' References use twenty fixed numbered slots rather than a collection. Unused slots stay
    ''' Nothing, and holding more references means adding properties.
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

    ''' <summary>
    ''' An unset line_id reads back as 0.
    ''' </summary>
    Public Property line_id As Integer
    Public Property line_quantity As Decimal
    Public Property line_unit As String
    Public Property line_vat_amt As Decimal
    Public Property line_vat_cur As String
    Public Property item_identity_by_buyer As String
    Public Property item_identity_by_seller As String
    Public Property item_name As String
    Public Property item_grs_price_cur As String
    Public Property item_grs_price_bfr_vat_bfr_dis As Decimal
    Public Property item_net_price_cur As String
    Public Property item_net_price_aft_dis_bfr_vat As Decimal
    Public Property item_price_alwc_indicator As Boolean
    ''' <summary>
    ''' These quantity, free-quantity, unit and unit-price fields sit alongside line_quantity,
    ''' line_unit and the item price fields. No code here keeps the overlapping values in step, so
    ''' each must be set on its own.
    ''' </summary>
    Public Property qty As Decimal
    Public Property freeQty As Decimal
    Public Property unit As String
    Public Property unitPrice As Decimal
    Public Property item_price_base_qty As Decimal
    Public Property item_price_base_unit As String
    Public Property item_price_dis_cur As String
    Public Property item_price_dis_amt As Decimal
    Public Property item_std_identity As String
    Public Property item_vat_ctg_code As String
    Public Property item_vat_rate As Decimal
    Public Property item_line_alwc_cur As String
    Public Property item_line_alwc_amt As Decimal
    Public Property item_line_alwc_base_amt As Decimal
    Public Property item_line_alwc_base_cur As String
    ''' <summary>
    ''' The line allowance indicator is a Boolean that defaults to False.
    ''' </summary>
    Public Property item_line_alwc_indicator As Boolean
    Public Property item_line_alwc_percentage As Decimal
    Public Property item_line_alwc_reason_charge_code As String
    Public Property item_line_alwc_reason_charge As String

    Public Property item_line_charge_cur As String
    Public Property item_line_charge_amt As Decimal
    Public Property item_line_charge_base_cur As String
    Public Property item_line_charge_base_amt As Decimal
    ''' <summary>
    ''' Unlike the line allowance indicator and the document-level indicators, which are Boolean,
    ''' the line charge indicator is a String. Readers must compare its text rather than test a
    ''' flag, and it reads as Nothing when unset.
    ''' </summary>
    Public Property item_line_charge_indicator As String
    Public Property item_line_charge_percent As Decimal
    Public Property item_line_charge_reason_code As String
    Public Property item_line_charge_reason As String
    Public Property item_line_incl_vat_cur As String
    Public Property item_line_incl_vat_amt As Decimal
    Public Property item_line_net_cur_incl_alwc As String
    Public Property item_line_net_amt_incl_alwc As Decimal

    Public Property prepayment_doc_type_code As String
    Public Property prepayment_id As String
    ''' <summary>
    ''' The prepayment issue date and time are both Strings, unlike doc_date. They are neither
    ''' parsed nor checked, so their format depends on the producer.
    ''' </summary>
    Public Property prepayment_issue_date As String
    Public Property prepayment_issue_time As String
    Public Property prepayment_uuid As String
    Public Property prepayment_vat_ctg As String
    Public Property prepayment_vat_rate As Decimal
    Public Property prepayment_vat_tax_cur As String
    Public Property prepayment_vat_tax_amt As Decimal
    Public Property prepayment_vat_taxable_cur As String
    Public Property prepayment_vat_taxable_amt As Decimal
    Public Property payment_type_code As String
    Public Property reasons_for_issuance As String
    Public Property billing_reference_id As String
    ''' <summary>
    ''' Item references follow the same fixed-slot pattern with ten numbered properties. A slot that
    ''' was never assigned is Nothing.
    ''' </summary>
    Public Property doc_item_reference_1 As String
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
End Namespace
