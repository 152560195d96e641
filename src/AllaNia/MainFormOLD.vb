' Declares part of a designer-managed Windows Forms window class, holding a long set of menu item
' fields plus two class-level fields of the ClassUser and ClassUserFn types and an integer
' counter. The menu fields are declared WithEvents so that event handlers elsewhere in the partial
' class can attach to them with Handles clauses. Nothing here creates or wires the items. Each
' field stays Nothing until some code assigns an instance, so anything that reads a field must run
' after that assignment.
Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainFormOLD
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these items reachable from any code in the same assembly, not just this class.
    ''' WithEvents means reassigning a field detaches the old item's Handles-bound handlers and
    ''' attaches them to the new one, so replacing an item keeps its handlers working.
    ''' </summary>
    Friend WithEvents Ledger_Closing As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PDC_In As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PDC_Out As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PDC_IN_Register As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PDC_Out_Register As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PDC_Realisation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Job_Import_Stock_In As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Fund_Flow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Job_Import_Stock_Out As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Currency_Master As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Customer_Wise_GP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Branch_Transfer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sub_Category As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SupplierMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomerMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RateChange As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DctoInv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Passbook As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DashBoard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IncomeExpenditureProfitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Brstock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StkLed As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComboList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DcReturn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Comboledger As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuotStatus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BillEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PendingDc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dcreg As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Productwise_Customerwise_Monthwise_Sales As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Quotation_Register_Detailed As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DC_Register_Detailed As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Transfer_Register_Detailed As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PDT_Conversion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Stock_Difference_List As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Minus_Adjustment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Updated_PDT_Stock_Report As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Interest_Statement As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Item_List As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Customer_List As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Supplier_List As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Company_List As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Dim at class level is Private, so these two fields can only be reached from inside this
    ''' class, unlike the Friend menu fields. Both start as Nothing, so code that dereferences them
    ''' before assignment raises a NullReferenceException.
    ''' </summary>
    Dim Userdata As ClassUser
    Dim UserdataFn As ClassUserFn
    ''' <summary>
    ''' As an Integer field this starts at 0 and needs no explicit initialisation before its first
    ''' read.
    ''' </summary>
    Private m_ChildFormNumber As Integer
End Class

End Namespace
