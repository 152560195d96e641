Namespace allaNia
Partial Class Mainform
    Inherits System.Windows.Forms.Form

    Friend WithEvents DeliveryEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LocationMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LocationIssueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LocationIssueToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RentalIssueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RentalReturnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProductInfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BarcodeFormatToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BarcodePrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PDTConversionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockDifferenceListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockAdjustmentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComboPackEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RateContractToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PackChangeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RateAndRackUpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BillEditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MinusAdjustmentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JobInwardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProductionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JobOutwardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JobStockStatementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JobImportStockInToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JobImportStockOutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DashMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IncomeExpprofit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QtnDetReg As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Purchase_Return As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TypewiseSalesReg As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurchaseApprovalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BusinessUnitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MtyUnitTb As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MPnl As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnalysisReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesFlashToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockMovementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BranchWiseStockToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PendingTransferToUpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BranchwiseVoucherMCR As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
