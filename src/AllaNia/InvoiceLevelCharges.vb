' Holds invoice-level money figures as one flat record of public auto-properties with no logic,
' validation or parsing. Amounts, rates and percentages are kept as String, so whoever reads or
' writes them handles number format and conversion. Most amounts have a sibling "_cur" property
' for their currency.
Namespace allaNia
Public Class InvoiceLevelCharges
    Public Property doc_adv_paid_cur As String
    Public Property doc_adv_paid_with_vat_amt As String
    Public Property doc_charge_sum_cur As String
    Public Property doc_charge_sum As String
    Public Property doc_net_cur As String
    Public Property doc_net_amt_bfr_vat As String
    Public Property doc_net_dis_cur As String
    Public Property doc_net_dis_amt As String
    Public Property doc_outstanding_cur As String
    Public Property doc_outstanding_amt As String
    Public Property doc_rounding_cur As String
    Public Property doc_rounding_amt As String
    Public Property doc_ttl_wo_vat_cur As String
    Public Property doc_ttl_wo_vat_amt As String
    Public Property doc_ttl_with_vat_cur As String
    Public Property doc_ttl_with_vat_amt As String
    Public Property doc_ttl_vat_acct_cur As String
    Public Property doc_ttl_vat_acct_amt As String
    Public Property doc_ttl_vat_cur As String
    Public Property doc_ttl_vat_amt As String
    ''' <summary>
    ''' These six properties describe one VAT category, so a single instance carries at most one
    ''' category breakdown.
    ''' </summary>
    Public Property vat_ctg_code As String
    Public Property vat_ctg_rate As String
    Public Property vat_ctg_tax_cur As String
    Public Property vat_ctg_tax_amt As String
    Public Property vat_ctg_taxable_cur As String
    Public Property vat_ctg_taxable_amt As String
    Public Property vat_exmp_reason_code As String
    Public Property vat_exmp_reason_text As String
    Public Property reason_doc_alwc_code As String
    Public Property reason_doc_alwc As String
    Public Property reason_doc_charge_code As String
    Public Property reason_doc_charge As String
    ''' <summary>
    ''' Allowance and charge figures use parallel property sets, so a change to one set likely needs
    ''' the same change in the other.
    ''' </summary>
    Public Property doc_alwc_cur As String
    Public Property doc_alwc_amt As String
    Public Property doc_alwc_base_amt As String
    Public Property doc_alwc_base_cur As String
    ''' <summary>
    ''' Boolean properties start as False when unset, while String properties start as Nothing.
    ''' </summary>
    Public Property doc_alwc_indicator As Boolean
    Public Property doc_alwc_percent As String
    Public Property doc_alwc_vat_ctg As String
    Public Property doc_alwc_vat_rate As String
    Public Property doc_charge_cur As String
    Public Property doc_charge_amt As String
    Public Property doc_charge_base_cur As String
    Public Property doc_charge_base_amt As String
    Public Property doc_charge_indicator As Boolean
    Public Property doc_charge_percent As String
    Public Property doc_charge_vat_ctg As String
    Public Property doc_charge_vat_rate As String
End Class
End Namespace
