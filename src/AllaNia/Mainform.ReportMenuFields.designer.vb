Namespace allaNia
Partial Class Mainform
    Inherits System.Windows.Forms.Form

    Friend WithEvents SubstituteListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesRegisterToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BillwiseSalesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesReturnRegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesReturnDetailedRegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancelledBillsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeptWiseSalesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PendingDCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DCRegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DCRegisterDetailedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesSummaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesManWiseSalesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuotationRegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuotationStatusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomerWiseSalesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransferRegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TfrRegDet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Repprosale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMthsale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuquotdetreg As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProductwiseCustomerwiseMonthwisesales As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurchaseRegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurchaseReturnRegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BillWisePurhaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdhocPendingRegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockStatementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockLedgerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComboLedgerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BranchWiseStockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpiryListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NonMovingItemsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdatedPDTStockReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DateWiseGPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProductWiseGPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BillWiseGPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomerWiseGPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeliveryMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
