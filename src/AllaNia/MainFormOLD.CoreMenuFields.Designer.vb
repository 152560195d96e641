Namespace allaNia
Partial Class MainFormOLD
    Inherits System.Windows.Forms.Form

    Friend WithEvents ContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IndexToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArrangeIconsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewWindowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CascadeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileVerticalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileHorizontalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Unit_Selection As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintPreviewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents AremasToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents OpenToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Narration_Master As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Settings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Logout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Branch_Master As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Account_Master As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Group_Master As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Profit_Centre As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents TrnMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Receipt_Voucher As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Payment_Voucher As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Purchase_Voucher As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sales_Voucher As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Journal_Voucher As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Purchase_Return As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Account_Master_List As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Day_Book As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents User_Admin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChequeMnu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PDC_Setting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Opening_Voucher As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ledger As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Trial_Balance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sales_Return As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DbService1 As allaNia.DBService.DBService
    Friend WithEvents Change_Password As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Closing_Stock_Entry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Profit_And_Loss_Account As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
