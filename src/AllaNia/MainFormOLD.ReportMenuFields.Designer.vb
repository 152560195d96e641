Namespace allaNia
Partial Class MainFormOLD
    Inherits System.Windows.Forms.Form

    Friend WithEvents Expiry_List As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Balance_Transfer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Transaction_List As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Quotation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GRN_Entry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LBLSTATUS2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents LPO As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Product_Info As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeliveryDispatch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Delivery_Master As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Delivery_Entry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Agewise_Outstanding As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Bill_Wise_Purchase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sales_Man_Details As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Quotation_Register As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Adhoc_Pending_Register As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Pack_Change As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Bill_Wise_GP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Customer_Wise_Sales As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Purchase_Return_Register As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Transfer_Register As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Non_Moving_Items As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Rep_Wise_Customer_Wise_Product_WiseSales As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Interest_Calculation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Entry_Period_Settings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AcSales_Register As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AcSales_Return_Register As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ac_Purchase_Register As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AcPurchase_Return_Register As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Location_Master As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Location_Issue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Location_Return As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Barcode_Format As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Barcode_Print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Narration_Ledger As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IssueForRentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RentalReturnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Account_Extract As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Month_Wise_Sales As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ledger_Outstanding As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Job_Work As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JobInwardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProductionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JobOutwardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JobToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Branchwise_Journal_Voucher_MDR As ToolStripMenuItem
    Friend WithEvents Rate_Contract As ToolStripMenuItem
End Class
End Namespace
