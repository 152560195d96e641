Namespace allaNia
Partial Class Mainform
    Inherits System.Windows.Forms.Form

    Friend WithEvents ChangePasswordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Baltfr As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PDCMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Pdcset As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PDCIN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Cheque_clearing_entry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Pnl As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EclaimSubmissionAbudhabiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BranchwisePaymentvoucher As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Entryperioset As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsuranceBillingDxbToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents branchwisereceiptvoucher As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BranchwiseJvmcr As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pdcout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ledgerclosing As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolVersion As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents BranchwiseJvMdr As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Balancesheet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InvMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents INVMST As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents INVTRN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents INVRPT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AccPayMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OutstandingPaymentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PaymentStatementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnadjustedPaymentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AccRecMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OutstandingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AgewiseOutstandingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LedgerOutstandingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnadjustedReceiptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BankReconciliationReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mgmnrpt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BankPassBookToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CashFlowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FundFlowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SchedulesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransactionListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InterestCalculationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesRegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesreturnREgister As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Purchaseregsiter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurchaseRegturnREg As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
