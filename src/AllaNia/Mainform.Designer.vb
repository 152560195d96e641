Namespace allaNia
Partial Class Mainform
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
    Friend WithEvents Unitselection As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents Narration_Master As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Settings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Currency_Master As System.Windows.Forms.ToolStripMenuItem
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
    Friend WithEvents Sales_Return As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RptMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents daybook As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ledger As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserAdminToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EclaimMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BankMasterToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PostToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents DDCMasterToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DownloadDDCToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EclaimToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EclaimSubmissionToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Opening_Voucher As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Aclist As ToolStripMenuItem
    Friend WithEvents Trialbalance As ToolStripMenuItem
    Friend WithEvents Closing_Stoc_Entry As ToolStripMenuItem
End Class
End Namespace
