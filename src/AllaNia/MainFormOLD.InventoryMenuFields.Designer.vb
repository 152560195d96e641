Namespace allaNia
Partial Class MainFormOLD
    Inherits System.Windows.Forms.Form

    Friend WithEvents Accounts_Payable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Un_Adjusted_Payments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Balance_Sheet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OutstandingPaymentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Cheque_Clearing_Entry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InventoryMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Accounts_Receivable As System.Windows.Forms.ToolStripMenuItem
    
    Friend WithEvents Outstanding As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Unadjusted_Receipt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PaymentStatementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Branchwise_Payment_Voucher As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Branchwise_Receipt_Voucher As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Bank_Reconciliation_Report As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Branchwise_Trial_Balance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Cash_Flow As System.Windows.Forms.ToolStripMenuItem
    
    Friend WithEvents Product_Master As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Company_Master As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Product_Groups As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sub_Groups As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tax_Details As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Billing As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InventoryReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Master_List As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Stock_Statement As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Datewise_GP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Productwise_GP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Cancelled_Bills As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Dept_Wise_Sales As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Purchase_Register As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sales_Return_Register As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Branchwise_Journal_Voucher_MCR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sales_Register As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BillCancelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BillCopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents PurchaseReturnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesSummaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockAdjustmentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesReturnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sales_Man_Wise_Details As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComboPackEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BillWiseSalesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProductInfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReorderingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Transfer_Bill_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Transfer_Bill_Cancel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Branch_Request As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Schedules As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
