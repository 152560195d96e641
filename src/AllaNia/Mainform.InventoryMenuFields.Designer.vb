Namespace allaNia
Partial Class Mainform
    Inherits System.Windows.Forms.Form

    Friend WithEvents Narled As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents accextract As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Intsta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PDCINRegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PDCOutRegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PDCRealisationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeliveryMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InvToolsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProductMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JobWorkMenu As ToolStripMenuItem
    Friend WithEvents SubGroupMasterToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SubCategoryMasterToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CompanyMasterToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CustomerMasterToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SupplierMasterToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SalesmanMasterToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TaxFileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GRNEntryToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BillingToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DCToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DCReturnToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DCToInvoiceToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BranchTransfer As ToolStripMenuItem
    Friend WithEvents SalesReturnToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PurchaseReturnToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LPOToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BranchIndentToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents QuotationToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BillCopyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BillCancelToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TransferCopyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TransferCancelToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents InvMasterList As ToolStripMenuItem
    Friend WithEvents InvSalesReports As ToolStripMenuItem
    Friend WithEvents InvPurchaseReports As ToolStripMenuItem
    Friend WithEvents InvStockReports As ToolStripMenuItem
    Friend WithEvents InvGPReports As ToolStripMenuItem
    Friend WithEvents ItemListToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CustomerListToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SupplierListToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CompanyGroupSubGroupListToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ComboListToolStripMenuItem As ToolStripMenuItem
End Class
End Namespace
