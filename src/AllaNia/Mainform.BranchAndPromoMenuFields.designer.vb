Namespace allaNia
Partial Class Mainform
    Inherits System.Windows.Forms.Form

    Friend WithEvents BranchwiseVoucher As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BranchwiseJournalVoucher As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockAdjustmentReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BatchwiseStockStatementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BranchwisePDCInToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BranchwisePDCOutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReceiptVocuherAdvanced As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PaymentvoucherADV As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CollectionStatementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Contravoucher As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DrNote As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Crnote As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BrwiseLedBal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JobToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JobEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JobIssueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JobBillingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JobRegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PendingPurchaseOrderToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PendingOrderDeletionToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GrnCancel As ToolStripMenuItem
    Friend WithEvents profitCentreReport As ToolStripMenuItem
    Friend WithEvents DailyTrn As ToolStripMenuItem
    Friend WithEvents PurchaseRegisterImportToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DocumentNoInitilizationToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents salesordrpt As ToolStripMenuItem
    Friend WithEvents IndentReportToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IndentDel As ToolStripMenuItem
    Friend WithEvents Brchnge As ToolStripMenuItem
    Friend WithEvents FirmwiseStock As ToolStripMenuItem
    Friend WithEvents ConsolidatedPOToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents POSBillingToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MacidSettingToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Uncleared As ToolStripMenuItem
    Friend WithEvents PromoMenu As ToolStripMenuItem
    Friend WithEvents OfferMasterToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OfferSettingsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ClosingEntryCreationToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DisagreedVoucherToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GSTMenu As ToolStripMenuItem
End Class
End Namespace
