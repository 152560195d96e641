Namespace allaNia
Partial Public Class Mainform
    Inherits System.Windows.Forms.Form

    'The main window's layout: the MDI container with the menu tree, whose captions are the names
    'UserMas's rights tree stores (DisplayMenu compares them), and the status strip.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Account_Master = New System.Windows.Forms.ToolStripMenuItem()
        Me.Group_Master = New System.Windows.Forms.ToolStripMenuItem()
        Me.Profit_Centre = New System.Windows.Forms.ToolStripMenuItem()
        Me.Branch_Master = New System.Windows.Forms.ToolStripMenuItem()
        Me.Settings = New System.Windows.Forms.ToolStripMenuItem()
        Me.Narration_Master = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserAdminToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Currency_Master = New System.Windows.Forms.ToolStripMenuItem()
        Me.BusinessUnitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Brchnge = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesmanMasterToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrnMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Receipt_Voucher = New System.Windows.Forms.ToolStripMenuItem()
        Me.Payment_Voucher = New System.Windows.Forms.ToolStripMenuItem()
        Me.Purchase_Voucher = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sales_Voucher = New System.Windows.Forms.ToolStripMenuItem()
        Me.Journal_Voucher = New System.Windows.Forms.ToolStripMenuItem()
        Me.Purchase_Return = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sales_Return = New System.Windows.Forms.ToolStripMenuItem()
        Me.Opening_Voucher = New System.Windows.Forms.ToolStripMenuItem()
        Me.Closing_Stoc_Entry = New System.Windows.Forms.ToolStripMenuItem()
        Me.Cheque_clearing_entry = New System.Windows.Forms.ToolStripMenuItem()
        Me.BranchwisePaymentvoucher = New System.Windows.Forms.ToolStripMenuItem()
        Me.branchwisereceiptvoucher = New System.Windows.Forms.ToolStripMenuItem()
        Me.BranchwiseJvmcr = New System.Windows.Forms.ToolStripMenuItem()
        Me.BranchwiseJvMdr = New System.Windows.Forms.ToolStripMenuItem()
        Me.BranchwiseVoucherMCR = New System.Windows.Forms.ToolStripMenuItem()
        Me.BranchwiseVoucher = New System.Windows.Forms.ToolStripMenuItem()
        Me.BranchwiseJournalVoucher = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReceiptVocuherAdvanced = New System.Windows.Forms.ToolStripMenuItem()
        Me.PaymentvoucherADV = New System.Windows.Forms.ToolStripMenuItem()
        Me.Contravoucher = New System.Windows.Forms.ToolStripMenuItem()
        Me.DrNote = New System.Windows.Forms.ToolStripMenuItem()
        Me.Crnote = New System.Windows.Forms.ToolStripMenuItem()
        Me.RptMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Aclist = New System.Windows.Forms.ToolStripMenuItem()
        Me.daybook = New System.Windows.Forms.ToolStripMenuItem()
        Me.Ledger = New System.Windows.Forms.ToolStripMenuItem()
        Me.Trialbalance = New System.Windows.Forms.ToolStripMenuItem()
        Me.Pnl = New System.Windows.Forms.ToolStripMenuItem()
        Me.Balancesheet = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccPayMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.OutstandingPaymentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PaymentStatementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnadjustedPaymentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccRecMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.OutstandingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AgewiseOutstandingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LedgerOutstandingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnadjustedReceiptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CollectionStatementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BankReconciliationReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mgmnrpt = New System.Windows.Forms.ToolStripMenuItem()
        Me.MtyUnitTb = New System.Windows.Forms.ToolStripMenuItem()
        Me.MPnl = New System.Windows.Forms.ToolStripMenuItem()
        Me.BalanceSheetConsolidatedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MonthwiseProfitAndLossToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BankPassBookToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CashFlowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FundFlowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SchedulesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransactionListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InterestCalculationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesreturnREgister = New System.Windows.Forms.ToolStripMenuItem()
        Me.Purchaseregsiter = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchaseRegturnREg = New System.Windows.Forms.ToolStripMenuItem()
        Me.Narled = New System.Windows.Forms.ToolStripMenuItem()
        Me.accextract = New System.Windows.Forms.ToolStripMenuItem()
        Me.Intsta = New System.Windows.Forms.ToolStripMenuItem()
        Me.DashMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncomeExpprofit = New System.Windows.Forms.ToolStripMenuItem()
        Me.BrwiseLedBal = New System.Windows.Forms.ToolStripMenuItem()
        Me.profitCentreReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.DailyTrn = New System.Windows.Forms.ToolStripMenuItem()
        Me.Uncleared = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Unitselection = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangePasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Baltfr = New System.Windows.Forms.ToolStripMenuItem()
        Me.Entryperioset = New System.Windows.Forms.ToolStripMenuItem()
        Me.Ledgerclosing = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocumentNoInitilizationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MacidSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClosingEntryCreationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisagreedVoucherToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PatchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDCMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Pdcset = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDCIN = New System.Windows.Forms.ToolStripMenuItem()
        Me.pdcout = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDCINRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDCOutRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDCRealisationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BranchwisePDCInToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BranchwisePDCOutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InvMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.INVMST = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProductMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SubGroupMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SubCategoryMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompanyMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomerMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SupplierMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesmanMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TaxFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.INVTRN = New System.Windows.Forms.ToolStripMenuItem()
        Me.GRNEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BillingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DCReturnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DCToInvoiceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BranchTransfer = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesReturnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchaseReturnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LPOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BranchIndentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuotationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BillCopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BillCancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransferCopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransferCancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.POSBillingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinvCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.Ecrncopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.INVRPT = New System.Windows.Forms.ToolStripMenuItem()
        Me.InvMasterList = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItemListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomerListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SupplierListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompanyGroupSubGroupListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComboListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SubstituteListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InvSalesReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesRegisterToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BillwiseSalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesReturnRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesReturnDetailedRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelledBillsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeptWiseSalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PendingDCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DCRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DCRegisterDetailedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesSummaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesManWiseSalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuotationRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuotationStatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuquotdetreg = New System.Windows.Forms.ToolStripMenuItem()
        Me.QtnDetReg = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomerWiseSalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransferRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TfrRegDet = New System.Windows.Forms.ToolStripMenuItem()
        Me.Repprosale = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMthsale = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProductwiseCustomerwiseMonthwisesales = New System.Windows.Forms.ToolStripMenuItem()
        Me.TypewiseSalesReg = New System.Windows.Forms.ToolStripMenuItem()
        Me.salesordrpt = New System.Windows.Forms.ToolStripMenuItem()
        Me.InvPurchaseReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchaseRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchaseReturnRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BillWisePurhaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdhocPendingRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PendingPurchaseOrderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchaseRegisterImportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndentReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PendingTransferToUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InvStockReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockStatementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockLedgerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComboLedgerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BranchWiseStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpiryListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NonMovingItemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdatedPDTStockReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockAdjustmentReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BatchwiseStockStatementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InvGPReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.DateWiseGPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProductWiseGPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BillWiseGPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomerWiseGPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnalysisReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesFlashToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockMovementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BranchWiseStockToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConsolidatedPOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeliveryMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeliveryMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeliveryEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LocationMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LocationIssueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LocationIssueToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RentalIssueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RentalReturnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InvToolsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProductInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BarcodeFormatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BarcodePrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDTConversionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockDifferenceListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockAdjustmentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComboPackEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RateContractToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PackChangeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RateAndRackUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BillEditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MinusAdjustmentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchaseApprovalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PendingOrderDeletionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GrnCancel = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndentDel = New System.Windows.Forms.ToolStripMenuItem()
        Me.ACPOSTPO = New System.Windows.Forms.ToolStripMenuItem()
        Me.FirmwiseStock = New System.Windows.Forms.ToolStripMenuItem()
        Me.JobWorkMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.JobEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JobIssueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JobBillingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JobRegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JobInwardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProductionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JobOutwardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JobStockStatementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JobImportStockInToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JobImportStockOutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PromoMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.OfferMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OfferSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GSTMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.GSTR1B2BToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GSTR1B2CSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GSTR1HSNToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Einv = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoyaltyMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoyaltyTypesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoyaltyMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoyaltyLedgerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoyaltyReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RedeemPointToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoyaltySumaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoyaltyMasterListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CascadeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileVerticalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileHorizontalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArrangeIconsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EclaimMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.EclaimToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EclaimSubmissionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EclaimSubmissionAbudhabiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsuranceBillingDxbToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DDCMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DownloadDDCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PostToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BankMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JobToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolVersion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.TrnMenu, Me.RptMenu, Me.ToolsMenu, Me.PDCMenu, Me.InvMenu, Me.LoyaltyMenu, Me.WindowsMenu, Me.HelpMenu})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.MdiWindowListItem = Me.WindowsMenu
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1067, 25)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Account_Master, Me.Group_Master, Me.Profit_Centre, Me.Branch_Master, Me.Settings, Me.Narration_Master, Me.UserAdminToolStripMenuItem, Me.Currency_Master, Me.BusinessUnitToolStripMenuItem, Me.Brchnge, Me.SalesmanMasterToolStripMenuItem1})
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Text = "&File"
        '
        'Account_Master
        '
        Me.Account_Master.Name = "Account_Master"
        Me.Account_Master.Text = "Account Master"
        '
        'Group_Master
        '
        Me.Group_Master.Name = "Group_Master"
        Me.Group_Master.Text = "Group Master"
        '
        'Profit_Centre
        '
        Me.Profit_Centre.Name = "Profit_Centre"
        Me.Profit_Centre.Text = "Profit Centre"
        '
        'Branch_Master
        '
        Me.Branch_Master.Name = "Branch_Master"
        Me.Branch_Master.Text = "Branch Master"
        '
        'Settings
        '
        Me.Settings.Name = "Settings"
        Me.Settings.Text = "Settings"
        '
        'Narration_Master
        '
        Me.Narration_Master.Name = "Narration_Master"
        Me.Narration_Master.Text = "Narration Master"
        '
        'UserAdminToolStripMenuItem
        '
        Me.UserAdminToolStripMenuItem.Name = "UserAdminToolStripMenuItem"
        Me.UserAdminToolStripMenuItem.Text = "User Admin"
        '
        'Currency_Master
        '
        Me.Currency_Master.Name = "Currency_Master"
        Me.Currency_Master.Text = "Currency Master"
        '
        'BusinessUnitToolStripMenuItem
        '
        Me.BusinessUnitToolStripMenuItem.Name = "BusinessUnitToolStripMenuItem"
        Me.BusinessUnitToolStripMenuItem.Text = "Business Unit"
        '
        'Brchnge
        '
        Me.Brchnge.Name = "Brchnge"
        Me.Brchnge.Text = "Branch Change"
        '
        'SalesmanMasterToolStripMenuItem1
        '
        Me.SalesmanMasterToolStripMenuItem1.Name = "SalesmanMasterToolStripMenuItem1"
        Me.SalesmanMasterToolStripMenuItem1.Text = "Salesman Master"
        '
        'TrnMenu
        '
        Me.TrnMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Receipt_Voucher, Me.Payment_Voucher, Me.Purchase_Voucher, Me.Sales_Voucher, Me.Journal_Voucher, Me.Purchase_Return, Me.Sales_Return, Me.Opening_Voucher, Me.Closing_Stoc_Entry, Me.Cheque_clearing_entry, Me.BranchwisePaymentvoucher, Me.branchwisereceiptvoucher, Me.BranchwiseJvmcr, Me.BranchwiseJvMdr, Me.BranchwiseVoucherMCR, Me.BranchwiseVoucher, Me.BranchwiseJournalVoucher, Me.ReceiptVocuherAdvanced, Me.PaymentvoucherADV, Me.Contravoucher, Me.DrNote, Me.Crnote})
        Me.TrnMenu.Name = "TrnMenu"
        Me.TrnMenu.Text = "&Transactions"
        '
        'Receipt_Voucher
        '
        Me.Receipt_Voucher.Name = "Receipt_Voucher"
        Me.Receipt_Voucher.Text = "Receipt Voucher"
        '
        'Payment_Voucher
        '
        Me.Payment_Voucher.Name = "Payment_Voucher"
        Me.Payment_Voucher.Text = "Payment Voucher"
        '
        'Purchase_Voucher
        '
        Me.Purchase_Voucher.Name = "Purchase_Voucher"
        Me.Purchase_Voucher.Text = "Purchase Voucher"
        '
        'Sales_Voucher
        '
        Me.Sales_Voucher.Name = "Sales_Voucher"
        Me.Sales_Voucher.Text = "Sales Voucher"
        '
        'Journal_Voucher
        '
        Me.Journal_Voucher.Name = "Journal_Voucher"
        Me.Journal_Voucher.Text = "Journal Voucher"
        '
        'Purchase_Return
        '
        Me.Purchase_Return.Name = "Purchase_Return"
        Me.Purchase_Return.Text = "Purchase Return"
        '
        'Sales_Return
        '
        Me.Sales_Return.Name = "Sales_Return"
        Me.Sales_Return.Text = "Sales Return"
        '
        'Opening_Voucher
        '
        Me.Opening_Voucher.Name = "Opening_Voucher"
        Me.Opening_Voucher.Text = "Opening Voucher"
        '
        'Closing_Stoc_Entry
        '
        Me.Closing_Stoc_Entry.Name = "Closing_Stoc_Entry"
        Me.Closing_Stoc_Entry.Text = "Closing Stock Entry"
        '
        'Cheque_clearing_entry
        '
        Me.Cheque_clearing_entry.Name = "Cheque_clearing_entry"
        Me.Cheque_clearing_entry.Text = "Cheque Clearing Entry"
        '
        'BranchwisePaymentvoucher
        '
        Me.BranchwisePaymentvoucher.Name = "BranchwisePaymentvoucher"
        Me.BranchwisePaymentvoucher.Text = "Branchwise Payment Voucher"
        '
        'branchwisereceiptvoucher
        '
        Me.branchwisereceiptvoucher.Name = "branchwisereceiptvoucher"
        Me.branchwisereceiptvoucher.Text = "Branchwise Receipt Voucher"
        '
        'BranchwiseJvmcr
        '
        Me.BranchwiseJvmcr.Name = "BranchwiseJvmcr"
        Me.BranchwiseJvmcr.Text = "Branchwise Journal Voucher MCR"
        '
        'BranchwiseJvMdr
        '
        Me.BranchwiseJvMdr.Name = "BranchwiseJvMdr"
        Me.BranchwiseJvMdr.Text = "Branchwise Journal Voucher MDR"
        '
        'BranchwiseVoucherMCR
        '
        Me.BranchwiseVoucherMCR.Name = "BranchwiseVoucherMCR"
        Me.BranchwiseVoucherMCR.Text = "Branchwise Voucher MCR"
        '
        'BranchwiseVoucher
        '
        Me.BranchwiseVoucher.Name = "BranchwiseVoucher"
        Me.BranchwiseVoucher.Text = "Branchwise Voucher MDR"
        '
        'BranchwiseJournalVoucher
        '
        Me.BranchwiseJournalVoucher.Name = "BranchwiseJournalVoucher"
        Me.BranchwiseJournalVoucher.Text = "Branchwise Journal Voucher"
        '
        'ReceiptVocuherAdvanced
        '
        Me.ReceiptVocuherAdvanced.Name = "ReceiptVocuherAdvanced"
        Me.ReceiptVocuherAdvanced.Text = "Receipt Voucher Advanced"
        '
        'PaymentvoucherADV
        '
        Me.PaymentvoucherADV.Name = "PaymentvoucherADV"
        Me.PaymentvoucherADV.Text = "Payment Voucher Advanced"
        '
        'Contravoucher
        '
        Me.Contravoucher.Name = "Contravoucher"
        Me.Contravoucher.Text = "Contra Voucher"
        '
        'DrNote
        '
        Me.DrNote.Name = "DrNote"
        Me.DrNote.Text = "Debit Note"
        '
        'Crnote
        '
        Me.Crnote.Name = "Crnote"
        Me.Crnote.Text = "Credit Note"
        '
        'RptMenu
        '
        Me.RptMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Aclist, Me.daybook, Me.Ledger, Me.Trialbalance, Me.Pnl, Me.Balancesheet, Me.AccPayMenu, Me.AccRecMenu, Me.BankReconciliationReportToolStripMenuItem, Me.Mgmnrpt, Me.BankPassBookToolStripMenuItem, Me.CashFlowToolStripMenuItem, Me.FundFlowToolStripMenuItem, Me.SchedulesToolStripMenuItem, Me.TransactionListToolStripMenuItem, Me.InterestCalculationToolStripMenuItem, Me.SalesRegisterToolStripMenuItem, Me.SalesreturnREgister, Me.Purchaseregsiter, Me.PurchaseRegturnREg, Me.Narled, Me.accextract, Me.Intsta, Me.DashMenu, Me.BrwiseLedBal, Me.profitCentreReport, Me.DailyTrn, Me.Uncleared})
        Me.RptMenu.Name = "RptMenu"
        Me.RptMenu.Text = "&Reports"
        '
        'Aclist
        '
        Me.Aclist.Name = "Aclist"
        Me.Aclist.Text = "Account Master List"
        '
        'daybook
        '
        Me.daybook.Name = "daybook"
        Me.daybook.Text = "Day Book"
        '
        'Ledger
        '
        Me.Ledger.Name = "Ledger"
        Me.Ledger.Text = "Ledger"
        '
        'Trialbalance
        '
        Me.Trialbalance.Name = "Trialbalance"
        Me.Trialbalance.Text = "Trial Balance"
        '
        'Pnl
        '
        Me.Pnl.Name = "Pnl"
        Me.Pnl.Text = "Profit And Loss Account"
        '
        'Balancesheet
        '
        Me.Balancesheet.Name = "Balancesheet"
        Me.Balancesheet.Text = "Balance Sheet"
        '
        'AccPayMenu
        '
        Me.AccPayMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OutstandingPaymentToolStripMenuItem, Me.PaymentStatementToolStripMenuItem, Me.UnadjustedPaymentToolStripMenuItem})
        Me.AccPayMenu.Name = "AccPayMenu"
        Me.AccPayMenu.Text = "Account Payable"
        '
        'OutstandingPaymentToolStripMenuItem
        '
        Me.OutstandingPaymentToolStripMenuItem.Name = "OutstandingPaymentToolStripMenuItem"
        Me.OutstandingPaymentToolStripMenuItem.Text = "Outstanding Payment"
        '
        'PaymentStatementToolStripMenuItem
        '
        Me.PaymentStatementToolStripMenuItem.Name = "PaymentStatementToolStripMenuItem"
        Me.PaymentStatementToolStripMenuItem.Text = "Payment Statement"
        '
        'UnadjustedPaymentToolStripMenuItem
        '
        Me.UnadjustedPaymentToolStripMenuItem.Name = "UnadjustedPaymentToolStripMenuItem"
        Me.UnadjustedPaymentToolStripMenuItem.Text = "Unadjusted Payment"
        '
        'AccRecMenu
        '
        Me.AccRecMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OutstandingToolStripMenuItem, Me.AgewiseOutstandingToolStripMenuItem, Me.LedgerOutstandingToolStripMenuItem, Me.UnadjustedReceiptToolStripMenuItem, Me.CollectionStatementToolStripMenuItem})
        Me.AccRecMenu.Name = "AccRecMenu"
        Me.AccRecMenu.Text = "Account Receivable"
        '
        'OutstandingToolStripMenuItem
        '
        Me.OutstandingToolStripMenuItem.Name = "OutstandingToolStripMenuItem"
        Me.OutstandingToolStripMenuItem.Text = "Outstanding"
        '
        'AgewiseOutstandingToolStripMenuItem
        '
        Me.AgewiseOutstandingToolStripMenuItem.Name = "AgewiseOutstandingToolStripMenuItem"
        Me.AgewiseOutstandingToolStripMenuItem.Text = "Agewise Outstanding"
        '
        'LedgerOutstandingToolStripMenuItem
        '
        Me.LedgerOutstandingToolStripMenuItem.Name = "LedgerOutstandingToolStripMenuItem"
        Me.LedgerOutstandingToolStripMenuItem.Text = "Ledger Outstanding"
        '
        'UnadjustedReceiptToolStripMenuItem
        '
        Me.UnadjustedReceiptToolStripMenuItem.Name = "UnadjustedReceiptToolStripMenuItem"
        Me.UnadjustedReceiptToolStripMenuItem.Text = "Unadjusted Receipt"
        '
        'CollectionStatementToolStripMenuItem
        '
        Me.CollectionStatementToolStripMenuItem.Name = "CollectionStatementToolStripMenuItem"
        Me.CollectionStatementToolStripMenuItem.Text = "Collection Statement"
        '
        'BankReconciliationReportToolStripMenuItem
        '
        Me.BankReconciliationReportToolStripMenuItem.Name = "BankReconciliationReportToolStripMenuItem"
        Me.BankReconciliationReportToolStripMenuItem.Text = "Bank Reconciliation Report"
        '
        'Mgmnrpt
        '
        Me.Mgmnrpt.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MtyUnitTb, Me.MPnl, Me.BalanceSheetConsolidatedToolStripMenuItem, Me.MonthwiseProfitAndLossToolStripMenuItem})
        Me.Mgmnrpt.Name = "Mgmnrpt"
        Me.Mgmnrpt.Text = "Management Reports"
        '
        'MtyUnitTb
        '
        Me.MtyUnitTb.Name = "MtyUnitTb"
        Me.MtyUnitTb.Text = "Multi Unit Trial Balance"
        '
        'MPnl
        '
        Me.MPnl.Name = "MPnl"
        Me.MPnl.Text = "Multi Unit Profit And Loss"
        '
        'BalanceSheetConsolidatedToolStripMenuItem
        '
        Me.BalanceSheetConsolidatedToolStripMenuItem.Name = "BalanceSheetConsolidatedToolStripMenuItem"
        Me.BalanceSheetConsolidatedToolStripMenuItem.Text = "Balance Sheet(Consolidated)"
        '
        'MonthwiseProfitAndLossToolStripMenuItem
        '
        Me.MonthwiseProfitAndLossToolStripMenuItem.Name = "MonthwiseProfitAndLossToolStripMenuItem"
        Me.MonthwiseProfitAndLossToolStripMenuItem.Text = "Monthwise Profit And Loss"
        '
        'BankPassBookToolStripMenuItem
        '
        Me.BankPassBookToolStripMenuItem.Name = "BankPassBookToolStripMenuItem"
        Me.BankPassBookToolStripMenuItem.Text = "Bank Pass Book"
        '
        'CashFlowToolStripMenuItem
        '
        Me.CashFlowToolStripMenuItem.Name = "CashFlowToolStripMenuItem"
        Me.CashFlowToolStripMenuItem.Text = "Cash Flow"
        '
        'FundFlowToolStripMenuItem
        '
        Me.FundFlowToolStripMenuItem.Name = "FundFlowToolStripMenuItem"
        Me.FundFlowToolStripMenuItem.Text = "Fund Flow"
        '
        'SchedulesToolStripMenuItem
        '
        Me.SchedulesToolStripMenuItem.Name = "SchedulesToolStripMenuItem"
        Me.SchedulesToolStripMenuItem.Text = "Schedules"
        '
        'TransactionListToolStripMenuItem
        '
        Me.TransactionListToolStripMenuItem.Name = "TransactionListToolStripMenuItem"
        Me.TransactionListToolStripMenuItem.Text = "Transaction List"
        '
        'InterestCalculationToolStripMenuItem
        '
        Me.InterestCalculationToolStripMenuItem.Name = "InterestCalculationToolStripMenuItem"
        Me.InterestCalculationToolStripMenuItem.Text = "Interest Calculation"
        '
        'SalesRegisterToolStripMenuItem
        '
        Me.SalesRegisterToolStripMenuItem.Name = "SalesRegisterToolStripMenuItem"
        Me.SalesRegisterToolStripMenuItem.Text = "Sales Register"
        '
        'SalesreturnREgister
        '
        Me.SalesreturnREgister.Name = "SalesreturnREgister"
        Me.SalesreturnREgister.Text = "Sales Return Register"
        '
        'Purchaseregsiter
        '
        Me.Purchaseregsiter.Name = "Purchaseregsiter"
        Me.Purchaseregsiter.Text = "Purchase Register"
        '
        'PurchaseRegturnREg
        '
        Me.PurchaseRegturnREg.Name = "PurchaseRegturnREg"
        Me.PurchaseRegturnREg.Text = "Purchase Return Register"
        '
        'Narled
        '
        Me.Narled.Name = "Narled"
        Me.Narled.Text = "Narration Ledger"
        '
        'accextract
        '
        Me.accextract.Name = "accextract"
        Me.accextract.Text = "Account Extract"
        '
        'Intsta
        '
        Me.Intsta.Name = "Intsta"
        Me.Intsta.Text = "Interest Statement"
        '
        'DashMenu
        '
        Me.DashMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IncomeExpprofit})
        Me.DashMenu.Name = "DashMenu"
        Me.DashMenu.Text = "Dash Board"
        '
        'IncomeExpprofit
        '
        Me.IncomeExpprofit.Name = "IncomeExpprofit"
        Me.IncomeExpprofit.Text = "Income Expenditure Profit"
        '
        'BrwiseLedBal
        '
        Me.BrwiseLedBal.Name = "BrwiseLedBal"
        Me.BrwiseLedBal.Text = "Branchwise Ledger Balance"
        '
        'profitCentreReport
        '
        Me.profitCentreReport.Name = "profitCentreReport"
        Me.profitCentreReport.Text = "Profit Centrewise Report"
        '
        'DailyTrn
        '
        Me.DailyTrn.Name = "DailyTrn"
        Me.DailyTrn.Text = "Daily Transaction Report"
        '
        'Uncleared
        '
        Me.Uncleared.Name = "Uncleared"
        Me.Uncleared.Text = "Uncleared Cheques"
        '
        'ToolsMenu
        '
        Me.ToolsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Unitselection, Me.ChangePasswordToolStripMenuItem, Me.Baltfr, Me.Entryperioset, Me.Ledgerclosing, Me.DocumentNoInitilizationToolStripMenuItem, Me.MacidSettingToolStripMenuItem, Me.ClosingEntryCreationToolStripMenuItem, Me.DisagreedVoucherToolStripMenuItem, Me.BackupToolStripMenuItem, Me.PatchToolStripMenuItem})
        Me.ToolsMenu.Name = "ToolsMenu"
        Me.ToolsMenu.Text = "&Tools"
        '
        'Unitselection
        '
        Me.Unitselection.Name = "Unitselection"
        Me.Unitselection.Text = "Unit Selection"
        '
        'ChangePasswordToolStripMenuItem
        '
        Me.ChangePasswordToolStripMenuItem.Name = "ChangePasswordToolStripMenuItem"
        Me.ChangePasswordToolStripMenuItem.Text = "Change Password"
        '
        'Baltfr
        '
        Me.Baltfr.Name = "Baltfr"
        Me.Baltfr.Text = "Balance Transfer"
        '
        'Entryperioset
        '
        Me.Entryperioset.Name = "Entryperioset"
        Me.Entryperioset.Text = "Entry Period Setting"
        '
        'Ledgerclosing
        '
        Me.Ledgerclosing.Name = "Ledgerclosing"
        Me.Ledgerclosing.Text = "Ledger Closing"
        '
        'DocumentNoInitilizationToolStripMenuItem
        '
        Me.DocumentNoInitilizationToolStripMenuItem.Name = "DocumentNoInitilizationToolStripMenuItem"
        Me.DocumentNoInitilizationToolStripMenuItem.Text = "Document No Initilization"
        '
        'MacidSettingToolStripMenuItem
        '
        Me.MacidSettingToolStripMenuItem.Name = "MacidSettingToolStripMenuItem"
        Me.MacidSettingToolStripMenuItem.Text = "Macid Setting"
        '
        'ClosingEntryCreationToolStripMenuItem
        '
        Me.ClosingEntryCreationToolStripMenuItem.Name = "ClosingEntryCreationToolStripMenuItem"
        Me.ClosingEntryCreationToolStripMenuItem.Text = "Closing Entry Creation"
        '
        'DisagreedVoucherToolStripMenuItem
        '
        Me.DisagreedVoucherToolStripMenuItem.Name = "DisagreedVoucherToolStripMenuItem"
        Me.DisagreedVoucherToolStripMenuItem.Text = "Disagreed Voucher"
        '
        'BackupToolStripMenuItem
        '
        Me.BackupToolStripMenuItem.Name = "BackupToolStripMenuItem"
        Me.BackupToolStripMenuItem.Text = "Backup"
        '
        'PatchToolStripMenuItem
        '
        Me.PatchToolStripMenuItem.Name = "PatchToolStripMenuItem"
        Me.PatchToolStripMenuItem.Text = "Patch"
        '
        'PDCMenu
        '
        Me.PDCMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Pdcset, Me.PDCIN, Me.pdcout, Me.PDCINRegisterToolStripMenuItem, Me.PDCOutRegisterToolStripMenuItem, Me.PDCRealisationToolStripMenuItem, Me.BranchwisePDCInToolStripMenuItem, Me.BranchwisePDCOutToolStripMenuItem})
        Me.PDCMenu.Name = "PDCMenu"
        Me.PDCMenu.Text = "&PDC"
        '
        'Pdcset
        '
        Me.Pdcset.Name = "Pdcset"
        Me.Pdcset.Text = "PDC Setting"
        '
        'PDCIN
        '
        Me.PDCIN.Name = "PDCIN"
        Me.PDCIN.Text = "PDC In"
        '
        'pdcout
        '
        Me.pdcout.Name = "pdcout"
        Me.pdcout.Text = "PDC Out"
        '
        'PDCINRegisterToolStripMenuItem
        '
        Me.PDCINRegisterToolStripMenuItem.Name = "PDCINRegisterToolStripMenuItem"
        Me.PDCINRegisterToolStripMenuItem.Text = "PDC IN Register"
        '
        'PDCOutRegisterToolStripMenuItem
        '
        Me.PDCOutRegisterToolStripMenuItem.Name = "PDCOutRegisterToolStripMenuItem"
        Me.PDCOutRegisterToolStripMenuItem.Text = "PDC Out Register"
        '
        'PDCRealisationToolStripMenuItem
        '
        Me.PDCRealisationToolStripMenuItem.Name = "PDCRealisationToolStripMenuItem"
        Me.PDCRealisationToolStripMenuItem.Text = "PDC Realisation"
        '
        'BranchwisePDCInToolStripMenuItem
        '
        Me.BranchwisePDCInToolStripMenuItem.Name = "BranchwisePDCInToolStripMenuItem"
        Me.BranchwisePDCInToolStripMenuItem.Text = "Branchwise PDC In"
        '
        'BranchwisePDCOutToolStripMenuItem
        '
        Me.BranchwisePDCOutToolStripMenuItem.Name = "BranchwisePDCOutToolStripMenuItem"
        Me.BranchwisePDCOutToolStripMenuItem.Text = "Branchwise PDC Out"
        '
        'InvMenu
        '
        Me.InvMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.INVMST, Me.INVTRN, Me.INVRPT, Me.DeliveryMenu, Me.InvToolsMenu, Me.JobWorkMenu, Me.PromoMenu, Me.GSTMenu})
        Me.InvMenu.Name = "InvMenu"
        Me.InvMenu.Text = "&Inventory"
        '
        'INVMST
        '
        Me.INVMST.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProductMasterToolStripMenuItem, Me.GroupMasterToolStripMenuItem, Me.SubGroupMasterToolStripMenuItem, Me.SubCategoryMasterToolStripMenuItem, Me.CompanyMasterToolStripMenuItem, Me.CustomerMasterToolStripMenuItem, Me.SupplierMasterToolStripMenuItem, Me.SalesmanMasterToolStripMenuItem, Me.TaxFileToolStripMenuItem})
        Me.INVMST.Name = "INVMST"
        Me.INVMST.Text = "Master Files"
        '
        'ProductMasterToolStripMenuItem
        '
        Me.ProductMasterToolStripMenuItem.Name = "ProductMasterToolStripMenuItem"
        Me.ProductMasterToolStripMenuItem.Text = "Product Master"
        '
        'GroupMasterToolStripMenuItem
        '
        Me.GroupMasterToolStripMenuItem.Name = "GroupMasterToolStripMenuItem"
        Me.GroupMasterToolStripMenuItem.Text = "Group Master"
        '
        'SubGroupMasterToolStripMenuItem
        '
        Me.SubGroupMasterToolStripMenuItem.Name = "SubGroupMasterToolStripMenuItem"
        Me.SubGroupMasterToolStripMenuItem.Text = "Sub Group Master"
        '
        'SubCategoryMasterToolStripMenuItem
        '
        Me.SubCategoryMasterToolStripMenuItem.Name = "SubCategoryMasterToolStripMenuItem"
        Me.SubCategoryMasterToolStripMenuItem.Text = "Sub Category Master"
        '
        'CompanyMasterToolStripMenuItem
        '
        Me.CompanyMasterToolStripMenuItem.Name = "CompanyMasterToolStripMenuItem"
        Me.CompanyMasterToolStripMenuItem.Text = "Company Master"
        '
        'CustomerMasterToolStripMenuItem
        '
        Me.CustomerMasterToolStripMenuItem.Name = "CustomerMasterToolStripMenuItem"
        Me.CustomerMasterToolStripMenuItem.Text = "Customer Master"
        '
        'SupplierMasterToolStripMenuItem
        '
        Me.SupplierMasterToolStripMenuItem.Name = "SupplierMasterToolStripMenuItem"
        Me.SupplierMasterToolStripMenuItem.Text = "Supplier Master"
        '
        'SalesmanMasterToolStripMenuItem
        '
        Me.SalesmanMasterToolStripMenuItem.Name = "SalesmanMasterToolStripMenuItem"
        Me.SalesmanMasterToolStripMenuItem.Text = "Sales Man Master"
        '
        'TaxFileToolStripMenuItem
        '
        Me.TaxFileToolStripMenuItem.Name = "TaxFileToolStripMenuItem"
        Me.TaxFileToolStripMenuItem.Text = "Tax File"
        '
        'INVTRN
        '
        Me.INVTRN.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GRNEntryToolStripMenuItem, Me.BillingToolStripMenuItem, Me.DCToolStripMenuItem, Me.DCReturnToolStripMenuItem, Me.DCToInvoiceToolStripMenuItem, Me.BranchTransfer, Me.SalesReturnToolStripMenuItem, Me.PurchaseReturnToolStripMenuItem, Me.LPOToolStripMenuItem, Me.BranchIndentToolStripMenuItem, Me.QuotationToolStripMenuItem, Me.BillCopyToolStripMenuItem, Me.BillCancelToolStripMenuItem, Me.TransferCopyToolStripMenuItem, Me.TransferCancelToolStripMenuItem, Me.ReToolStripMenuItem, Me.POSBillingToolStripMenuItem, Me.EinvCopy, Me.Ecrncopy})
        Me.INVTRN.Name = "INVTRN"
        Me.INVTRN.Text = "Transactions"
        '
        'GRNEntryToolStripMenuItem
        '
        Me.GRNEntryToolStripMenuItem.Name = "GRNEntryToolStripMenuItem"
        Me.GRNEntryToolStripMenuItem.Text = "GRN Entry"
        '
        'BillingToolStripMenuItem
        '
        Me.BillingToolStripMenuItem.Name = "BillingToolStripMenuItem"
        Me.BillingToolStripMenuItem.Text = "Billing"
        '
        'DCToolStripMenuItem
        '
        Me.DCToolStripMenuItem.Name = "DCToolStripMenuItem"
        Me.DCToolStripMenuItem.Text = "DC"
        '
        'DCReturnToolStripMenuItem
        '
        Me.DCReturnToolStripMenuItem.Name = "DCReturnToolStripMenuItem"
        Me.DCReturnToolStripMenuItem.Text = "DC Return"
        '
        'DCToInvoiceToolStripMenuItem
        '
        Me.DCToInvoiceToolStripMenuItem.Name = "DCToInvoiceToolStripMenuItem"
        Me.DCToInvoiceToolStripMenuItem.Text = "DC To Invoice"
        '
        'BranchTransfer
        '
        Me.BranchTransfer.Name = "BranchTransfer"
        Me.BranchTransfer.Text = "Branch Transfer"
        '
        'SalesReturnToolStripMenuItem
        '
        Me.SalesReturnToolStripMenuItem.Name = "SalesReturnToolStripMenuItem"
        Me.SalesReturnToolStripMenuItem.Text = "Sales Return"
        '
        'PurchaseReturnToolStripMenuItem
        '
        Me.PurchaseReturnToolStripMenuItem.Name = "PurchaseReturnToolStripMenuItem"
        Me.PurchaseReturnToolStripMenuItem.Text = "Purchase Return"
        '
        'LPOToolStripMenuItem
        '
        Me.LPOToolStripMenuItem.Name = "LPOToolStripMenuItem"
        Me.LPOToolStripMenuItem.Text = "LPO"
        '
        'BranchIndentToolStripMenuItem
        '
        Me.BranchIndentToolStripMenuItem.Name = "BranchIndentToolStripMenuItem"
        Me.BranchIndentToolStripMenuItem.Text = "Branch Indent"
        '
        'QuotationToolStripMenuItem
        '
        Me.QuotationToolStripMenuItem.Name = "QuotationToolStripMenuItem"
        Me.QuotationToolStripMenuItem.Text = "Quotation"
        '
        'BillCopyToolStripMenuItem
        '
        Me.BillCopyToolStripMenuItem.Name = "BillCopyToolStripMenuItem"
        Me.BillCopyToolStripMenuItem.Text = "Bill Copy"
        '
        'BillCancelToolStripMenuItem
        '
        Me.BillCancelToolStripMenuItem.Name = "BillCancelToolStripMenuItem"
        Me.BillCancelToolStripMenuItem.Text = "Bill Cancel"
        '
        'TransferCopyToolStripMenuItem
        '
        Me.TransferCopyToolStripMenuItem.Name = "TransferCopyToolStripMenuItem"
        Me.TransferCopyToolStripMenuItem.Text = "Transfer Copy"
        '
        'TransferCancelToolStripMenuItem
        '
        Me.TransferCancelToolStripMenuItem.Name = "TransferCancelToolStripMenuItem"
        Me.TransferCancelToolStripMenuItem.Text = "Transfer Cancel"
        '
        'ReToolStripMenuItem
        '
        Me.ReToolStripMenuItem.Name = "ReToolStripMenuItem"
        Me.ReToolStripMenuItem.Text = "Request For Proposal"
        '
        'POSBillingToolStripMenuItem
        '
        Me.POSBillingToolStripMenuItem.Name = "POSBillingToolStripMenuItem"
        Me.POSBillingToolStripMenuItem.Text = "POS Billing"
        '
        'EinvCopy
        '
        Me.EinvCopy.Name = "EinvCopy"
        Me.EinvCopy.Text = "EInvoice Copy"
        '
        'Ecrncopy
        '
        Me.Ecrncopy.Name = "Ecrncopy"
        Me.Ecrncopy.Text = "E-Creditnote Copy"
        '
        'INVRPT
        '
        Me.INVRPT.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InvMasterList, Me.InvSalesReports, Me.InvPurchaseReports, Me.InvStockReports, Me.InvGPReports, Me.AnalysisReports})
        Me.INVRPT.Name = "INVRPT"
        Me.INVRPT.Text = "Reports"
        '
        'InvMasterList
        '
        Me.InvMasterList.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ItemListToolStripMenuItem, Me.CustomerListToolStripMenuItem, Me.SupplierListToolStripMenuItem, Me.CompanyGroupSubGroupListToolStripMenuItem, Me.ComboListToolStripMenuItem, Me.SubstituteListToolStripMenuItem})
        Me.InvMasterList.Name = "InvMasterList"
        Me.InvMasterList.Text = "Master List"
        '
        'ItemListToolStripMenuItem
        '
        Me.ItemListToolStripMenuItem.Name = "ItemListToolStripMenuItem"
        Me.ItemListToolStripMenuItem.Text = "Item List"
        '
        'CustomerListToolStripMenuItem
        '
        Me.CustomerListToolStripMenuItem.Name = "CustomerListToolStripMenuItem"
        Me.CustomerListToolStripMenuItem.Text = "Customer List"
        '
        'SupplierListToolStripMenuItem
        '
        Me.SupplierListToolStripMenuItem.Name = "SupplierListToolStripMenuItem"
        Me.SupplierListToolStripMenuItem.Text = "Supplier List"
        '
        'CompanyGroupSubGroupListToolStripMenuItem
        '
        Me.CompanyGroupSubGroupListToolStripMenuItem.Name = "CompanyGroupSubGroupListToolStripMenuItem"
        Me.CompanyGroupSubGroupListToolStripMenuItem.Text = "Company Group Sub Group List"
        '
        'ComboListToolStripMenuItem
        '
        Me.ComboListToolStripMenuItem.Name = "ComboListToolStripMenuItem"
        Me.ComboListToolStripMenuItem.Text = "Combo List"
        '
        'SubstituteListToolStripMenuItem
        '
        Me.SubstituteListToolStripMenuItem.Name = "SubstituteListToolStripMenuItem"
        Me.SubstituteListToolStripMenuItem.Text = "Substitute List"
        '
        'InvSalesReports
        '
        Me.InvSalesReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SalesRegisterToolStripMenuItem1, Me.BillwiseSalesToolStripMenuItem, Me.SalesReturnRegisterToolStripMenuItem, Me.SalesReturnDetailedRegisterToolStripMenuItem, Me.CancelledBillsToolStripMenuItem, Me.DeptWiseSalesToolStripMenuItem, Me.PendingDCToolStripMenuItem, Me.DCRegisterToolStripMenuItem, Me.DCRegisterDetailedToolStripMenuItem, Me.SalesSummaryToolStripMenuItem, Me.SalesManWiseSalesToolStripMenuItem, Me.QuotationRegisterToolStripMenuItem, Me.QuotationStatusToolStripMenuItem, Me.ToolStripMenuquotdetreg, Me.QtnDetReg, Me.CustomerWiseSalesToolStripMenuItem, Me.TransferRegisterToolStripMenuItem, Me.TfrRegDet, Me.Repprosale, Me.ToolStripMthsale, Me.ProductwiseCustomerwiseMonthwisesales, Me.TypewiseSalesReg, Me.salesordrpt})
        Me.InvSalesReports.Name = "InvSalesReports"
        Me.InvSalesReports.Text = "Sales Reports"
        '
        'SalesRegisterToolStripMenuItem1
        '
        Me.SalesRegisterToolStripMenuItem1.Name = "SalesRegisterToolStripMenuItem1"
        Me.SalesRegisterToolStripMenuItem1.Text = "Sales Register"
        '
        'BillwiseSalesToolStripMenuItem
        '
        Me.BillwiseSalesToolStripMenuItem.Name = "BillwiseSalesToolStripMenuItem"
        Me.BillwiseSalesToolStripMenuItem.Text = "Billwise Sales"
        '
        'SalesReturnRegisterToolStripMenuItem
        '
        Me.SalesReturnRegisterToolStripMenuItem.Name = "SalesReturnRegisterToolStripMenuItem"
        Me.SalesReturnRegisterToolStripMenuItem.Text = "Sales Return Register"
        '
        'SalesReturnDetailedRegisterToolStripMenuItem
        '
        Me.SalesReturnDetailedRegisterToolStripMenuItem.Name = "SalesReturnDetailedRegisterToolStripMenuItem"
        Me.SalesReturnDetailedRegisterToolStripMenuItem.Text = "Sales Return Detailed Register"
        '
        'CancelledBillsToolStripMenuItem
        '
        Me.CancelledBillsToolStripMenuItem.Name = "CancelledBillsToolStripMenuItem"
        Me.CancelledBillsToolStripMenuItem.Text = "Cancelled Bills"
        '
        'DeptWiseSalesToolStripMenuItem
        '
        Me.DeptWiseSalesToolStripMenuItem.Name = "DeptWiseSalesToolStripMenuItem"
        Me.DeptWiseSalesToolStripMenuItem.Text = "Dept.Wise Sales"
        '
        'PendingDCToolStripMenuItem
        '
        Me.PendingDCToolStripMenuItem.Name = "PendingDCToolStripMenuItem"
        Me.PendingDCToolStripMenuItem.Text = "Pending DC"
        '
        'DCRegisterToolStripMenuItem
        '
        Me.DCRegisterToolStripMenuItem.Name = "DCRegisterToolStripMenuItem"
        Me.DCRegisterToolStripMenuItem.Text = "DC Register"
        '
        'DCRegisterDetailedToolStripMenuItem
        '
        Me.DCRegisterDetailedToolStripMenuItem.Name = "DCRegisterDetailedToolStripMenuItem"
        Me.DCRegisterDetailedToolStripMenuItem.Text = "DC Register Detailed"
        '
        'SalesSummaryToolStripMenuItem
        '
        Me.SalesSummaryToolStripMenuItem.Name = "SalesSummaryToolStripMenuItem"
        Me.SalesSummaryToolStripMenuItem.Text = "Sales Summary"
        '
        'SalesManWiseSalesToolStripMenuItem
        '
        Me.SalesManWiseSalesToolStripMenuItem.Name = "SalesManWiseSalesToolStripMenuItem"
        Me.SalesManWiseSalesToolStripMenuItem.Text = "Sales Man Wise Sales"
        '
        'QuotationRegisterToolStripMenuItem
        '
        Me.QuotationRegisterToolStripMenuItem.Name = "QuotationRegisterToolStripMenuItem"
        Me.QuotationRegisterToolStripMenuItem.Text = "Quotation Register"
        '
        'QuotationStatusToolStripMenuItem
        '
        Me.QuotationStatusToolStripMenuItem.Name = "QuotationStatusToolStripMenuItem"
        Me.QuotationStatusToolStripMenuItem.Text = "Quotation Status"
        '
        'ToolStripMenuquotdetreg
        '
        Me.ToolStripMenuquotdetreg.Name = "ToolStripMenuquotdetreg"
        Me.ToolStripMenuquotdetreg.Text = "Quotation Detailed Register"
        '
        'QtnDetReg
        '
        Me.QtnDetReg.Name = "QtnDetReg"
        Me.QtnDetReg.Text = "Quotation Detailed Register"
        '
        'CustomerWiseSalesToolStripMenuItem
        '
        Me.CustomerWiseSalesToolStripMenuItem.Name = "CustomerWiseSalesToolStripMenuItem"
        Me.CustomerWiseSalesToolStripMenuItem.Text = "Customer Wise Sales"
        '
        'TransferRegisterToolStripMenuItem
        '
        Me.TransferRegisterToolStripMenuItem.Name = "TransferRegisterToolStripMenuItem"
        Me.TransferRegisterToolStripMenuItem.Text = "Transfer Register"
        '
        'TfrRegDet
        '
        Me.TfrRegDet.Name = "TfrRegDet"
        Me.TfrRegDet.Text = "Transfer Register Detailed"
        '
        'Repprosale
        '
        Me.Repprosale.Name = "Repprosale"
        Me.Repprosale.Text = "Rep Wise Customer Wise Product Wise Sales"
        '
        'ToolStripMthsale
        '
        Me.ToolStripMthsale.Name = "ToolStripMthsale"
        Me.ToolStripMthsale.Text = "Month Wise Sales"
        '
        'ProductwiseCustomerwiseMonthwisesales
        '
        Me.ProductwiseCustomerwiseMonthwisesales.Name = "ProductwiseCustomerwiseMonthwisesales"
        Me.ProductwiseCustomerwiseMonthwisesales.Text = "Product Wise Customer Wise Month Wise Sales"
        '
        'TypewiseSalesReg
        '
        Me.TypewiseSalesReg.Name = "TypewiseSalesReg"
        Me.TypewiseSalesReg.Text = "Type Wise Sales Register"
        '
        'salesordrpt
        '
        Me.salesordrpt.Name = "salesordrpt"
        Me.salesordrpt.Text = "Sales Order Report"
        '
        'InvPurchaseReports
        '
        Me.InvPurchaseReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PurchaseRegisterToolStripMenuItem, Me.PurchaseReturnRegisterToolStripMenuItem, Me.BillWisePurhaseToolStripMenuItem, Me.AdhocPendingRegisterToolStripMenuItem, Me.PendingPurchaseOrderToolStripMenuItem, Me.PurchaseRegisterImportToolStripMenuItem, Me.IndentReportToolStripMenuItem, Me.PendingTransferToUpdateToolStripMenuItem})
        Me.InvPurchaseReports.Name = "InvPurchaseReports"
        Me.InvPurchaseReports.Text = "Purchase Reports"
        '
        'PurchaseRegisterToolStripMenuItem
        '
        Me.PurchaseRegisterToolStripMenuItem.Name = "PurchaseRegisterToolStripMenuItem"
        Me.PurchaseRegisterToolStripMenuItem.Text = "Purchase Register"
        '
        'PurchaseReturnRegisterToolStripMenuItem
        '
        Me.PurchaseReturnRegisterToolStripMenuItem.Name = "PurchaseReturnRegisterToolStripMenuItem"
        Me.PurchaseReturnRegisterToolStripMenuItem.Text = "Purchase Return Register"
        '
        'BillWisePurhaseToolStripMenuItem
        '
        Me.BillWisePurhaseToolStripMenuItem.Name = "BillWisePurhaseToolStripMenuItem"
        Me.BillWisePurhaseToolStripMenuItem.Text = "Bill Wise Purchase"
        '
        'AdhocPendingRegisterToolStripMenuItem
        '
        Me.AdhocPendingRegisterToolStripMenuItem.Name = "AdhocPendingRegisterToolStripMenuItem"
        Me.AdhocPendingRegisterToolStripMenuItem.Text = "Adhoc Pending Register"
        '
        'PendingPurchaseOrderToolStripMenuItem
        '
        Me.PendingPurchaseOrderToolStripMenuItem.Name = "PendingPurchaseOrderToolStripMenuItem"
        Me.PendingPurchaseOrderToolStripMenuItem.Text = "Pending Purchase Order"
        '
        'PurchaseRegisterImportToolStripMenuItem
        '
        Me.PurchaseRegisterImportToolStripMenuItem.Name = "PurchaseRegisterImportToolStripMenuItem"
        Me.PurchaseRegisterImportToolStripMenuItem.Text = "Purchase Register Import"
        '
        'IndentReportToolStripMenuItem
        '
        Me.IndentReportToolStripMenuItem.Name = "IndentReportToolStripMenuItem"
        Me.IndentReportToolStripMenuItem.Text = "Indent Report"
        '
        'PendingTransferToUpdateToolStripMenuItem
        '
        Me.PendingTransferToUpdateToolStripMenuItem.Name = "PendingTransferToUpdateToolStripMenuItem"
        Me.PendingTransferToUpdateToolStripMenuItem.Text = "Pending Transfer to Update"
        '
        'InvStockReports
        '
        Me.InvStockReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StockStatementToolStripMenuItem, Me.StockLedgerToolStripMenuItem, Me.ComboLedgerToolStripMenuItem, Me.BranchWiseStockToolStripMenuItem, Me.ExpiryListToolStripMenuItem, Me.NonMovingItemsToolStripMenuItem, Me.UpdatedPDTStockReportToolStripMenuItem, Me.StockAdjustmentReportToolStripMenuItem, Me.BatchwiseStockStatementToolStripMenuItem})
        Me.InvStockReports.Name = "InvStockReports"
        Me.InvStockReports.Text = "Stock Reports"
        '
        'StockStatementToolStripMenuItem
        '
        Me.StockStatementToolStripMenuItem.Name = "StockStatementToolStripMenuItem"
        Me.StockStatementToolStripMenuItem.Text = "Stock Statement"
        '
        'StockLedgerToolStripMenuItem
        '
        Me.StockLedgerToolStripMenuItem.Name = "StockLedgerToolStripMenuItem"
        Me.StockLedgerToolStripMenuItem.Text = "Stock Ledger"
        '
        'ComboLedgerToolStripMenuItem
        '
        Me.ComboLedgerToolStripMenuItem.Name = "ComboLedgerToolStripMenuItem"
        Me.ComboLedgerToolStripMenuItem.Text = "Combo Ledger"
        '
        'BranchWiseStockToolStripMenuItem
        '
        Me.BranchWiseStockToolStripMenuItem.Name = "BranchWiseStockToolStripMenuItem"
        Me.BranchWiseStockToolStripMenuItem.Text = "Branch Stock"
        '
        'ExpiryListToolStripMenuItem
        '
        Me.ExpiryListToolStripMenuItem.Name = "ExpiryListToolStripMenuItem"
        Me.ExpiryListToolStripMenuItem.Text = "Expiry List"
        '
        'NonMovingItemsToolStripMenuItem
        '
        Me.NonMovingItemsToolStripMenuItem.Name = "NonMovingItemsToolStripMenuItem"
        Me.NonMovingItemsToolStripMenuItem.Text = "Non Moving Items"
        '
        'UpdatedPDTStockReportToolStripMenuItem
        '
        Me.UpdatedPDTStockReportToolStripMenuItem.Name = "UpdatedPDTStockReportToolStripMenuItem"
        Me.UpdatedPDTStockReportToolStripMenuItem.Text = "Updated PDT Stock Report"
        '
        'StockAdjustmentReportToolStripMenuItem
        '
        Me.StockAdjustmentReportToolStripMenuItem.Name = "StockAdjustmentReportToolStripMenuItem"
        Me.StockAdjustmentReportToolStripMenuItem.Text = "Stock Adjustment Report"
        '
        'BatchwiseStockStatementToolStripMenuItem
        '
        Me.BatchwiseStockStatementToolStripMenuItem.Name = "BatchwiseStockStatementToolStripMenuItem"
        Me.BatchwiseStockStatementToolStripMenuItem.Text = "Batchwise Stock Statement"
        '
        'InvGPReports
        '
        Me.InvGPReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateWiseGPToolStripMenuItem, Me.ProductWiseGPToolStripMenuItem, Me.BillWiseGPToolStripMenuItem, Me.CustomerWiseGPToolStripMenuItem})
        Me.InvGPReports.Name = "InvGPReports"
        Me.InvGPReports.Text = "GP Reports"
        '
        'DateWiseGPToolStripMenuItem
        '
        Me.DateWiseGPToolStripMenuItem.Name = "DateWiseGPToolStripMenuItem"
        Me.DateWiseGPToolStripMenuItem.Text = "Date Wise GP"
        '
        'ProductWiseGPToolStripMenuItem
        '
        Me.ProductWiseGPToolStripMenuItem.Name = "ProductWiseGPToolStripMenuItem"
        Me.ProductWiseGPToolStripMenuItem.Text = "Product Wise GP"
        '
        'BillWiseGPToolStripMenuItem
        '
        Me.BillWiseGPToolStripMenuItem.Name = "BillWiseGPToolStripMenuItem"
        Me.BillWiseGPToolStripMenuItem.Text = "Bill Wise GP"
        '
        'CustomerWiseGPToolStripMenuItem
        '
        Me.CustomerWiseGPToolStripMenuItem.Name = "CustomerWiseGPToolStripMenuItem"
        Me.CustomerWiseGPToolStripMenuItem.Text = "Customer Wise GP"
        '
        'AnalysisReports
        '
        Me.AnalysisReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SalesFlashToolStripMenuItem, Me.StockMovementToolStripMenuItem, Me.BranchWiseStockToolStripMenuItem1, Me.ConsolidatedPOToolStripMenuItem})
        Me.AnalysisReports.Name = "AnalysisReports"
        Me.AnalysisReports.Text = "Analysis Reports"
        '
        'SalesFlashToolStripMenuItem
        '
        Me.SalesFlashToolStripMenuItem.Name = "SalesFlashToolStripMenuItem"
        Me.SalesFlashToolStripMenuItem.Text = "Sales Flash"
        '
        'StockMovementToolStripMenuItem
        '
        Me.StockMovementToolStripMenuItem.Name = "StockMovementToolStripMenuItem"
        Me.StockMovementToolStripMenuItem.Text = "Stock Movement"
        '
        'BranchWiseStockToolStripMenuItem1
        '
        Me.BranchWiseStockToolStripMenuItem1.Name = "BranchWiseStockToolStripMenuItem1"
        Me.BranchWiseStockToolStripMenuItem1.Text = "Branch Wise Stock"
        '
        'ConsolidatedPOToolStripMenuItem
        '
        Me.ConsolidatedPOToolStripMenuItem.Name = "ConsolidatedPOToolStripMenuItem"
        Me.ConsolidatedPOToolStripMenuItem.Text = "Consolidated PO"
        '
        'DeliveryMenu
        '
        Me.DeliveryMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeliveryMasterToolStripMenuItem, Me.DeliveryEntryToolStripMenuItem, Me.LocationMasterToolStripMenuItem, Me.LocationIssueToolStripMenuItem, Me.LocationIssueToolStripMenuItem1, Me.RentalIssueToolStripMenuItem, Me.RentalReturnToolStripMenuItem})
        Me.DeliveryMenu.Name = "DeliveryMenu"
        Me.DeliveryMenu.Text = "Delivery and Rentals"
        '
        'DeliveryMasterToolStripMenuItem
        '
        Me.DeliveryMasterToolStripMenuItem.Name = "DeliveryMasterToolStripMenuItem"
        Me.DeliveryMasterToolStripMenuItem.Text = "Delivery Master"
        '
        'DeliveryEntryToolStripMenuItem
        '
        Me.DeliveryEntryToolStripMenuItem.Name = "DeliveryEntryToolStripMenuItem"
        Me.DeliveryEntryToolStripMenuItem.Text = "Delivery Entry"
        '
        'LocationMasterToolStripMenuItem
        '
        Me.LocationMasterToolStripMenuItem.Name = "LocationMasterToolStripMenuItem"
        Me.LocationMasterToolStripMenuItem.Text = "Location Master"
        '
        'LocationIssueToolStripMenuItem
        '
        Me.LocationIssueToolStripMenuItem.Name = "LocationIssueToolStripMenuItem"
        Me.LocationIssueToolStripMenuItem.Text = "Location Issue"
        '
        'LocationIssueToolStripMenuItem1
        '
        Me.LocationIssueToolStripMenuItem1.Name = "LocationIssueToolStripMenuItem1"
        Me.LocationIssueToolStripMenuItem1.Text = "Location Return"
        '
        'RentalIssueToolStripMenuItem
        '
        Me.RentalIssueToolStripMenuItem.Name = "RentalIssueToolStripMenuItem"
        Me.RentalIssueToolStripMenuItem.Text = "Rental Issue"
        '
        'RentalReturnToolStripMenuItem
        '
        Me.RentalReturnToolStripMenuItem.Name = "RentalReturnToolStripMenuItem"
        Me.RentalReturnToolStripMenuItem.Text = "Rental Return"
        '
        'InvToolsMenu
        '
        Me.InvToolsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProductInfoToolStripMenuItem, Me.BarcodeFormatToolStripMenuItem, Me.BarcodePrintToolStripMenuItem, Me.PDTConversionToolStripMenuItem, Me.StockDifferenceListToolStripMenuItem, Me.StockAdjustmentToolStripMenuItem, Me.ComboPackEntryToolStripMenuItem, Me.RateContractToolStripMenuItem, Me.PackChangeToolStripMenuItem, Me.RateAndRackUpdateToolStripMenuItem, Me.BillEditToolStripMenuItem, Me.MinusAdjustmentToolStripMenuItem, Me.PurchaseApprovalToolStripMenuItem, Me.PendingOrderDeletionToolStripMenuItem, Me.GrnCancel, Me.IndentDel, Me.ACPOSTPO, Me.FirmwiseStock})
        Me.InvToolsMenu.Name = "InvToolsMenu"
        Me.InvToolsMenu.Text = "Tools"
        '
        'ProductInfoToolStripMenuItem
        '
        Me.ProductInfoToolStripMenuItem.Name = "ProductInfoToolStripMenuItem"
        Me.ProductInfoToolStripMenuItem.Text = "Product Info"
        '
        'BarcodeFormatToolStripMenuItem
        '
        Me.BarcodeFormatToolStripMenuItem.Name = "BarcodeFormatToolStripMenuItem"
        Me.BarcodeFormatToolStripMenuItem.Text = "Barcode Format"
        '
        'BarcodePrintToolStripMenuItem
        '
        Me.BarcodePrintToolStripMenuItem.Name = "BarcodePrintToolStripMenuItem"
        Me.BarcodePrintToolStripMenuItem.Text = "Barcode Print"
        '
        'PDTConversionToolStripMenuItem
        '
        Me.PDTConversionToolStripMenuItem.Name = "PDTConversionToolStripMenuItem"
        Me.PDTConversionToolStripMenuItem.Text = "PDT Conversion"
        '
        'StockDifferenceListToolStripMenuItem
        '
        Me.StockDifferenceListToolStripMenuItem.Name = "StockDifferenceListToolStripMenuItem"
        Me.StockDifferenceListToolStripMenuItem.Text = "Stock Difference List"
        '
        'StockAdjustmentToolStripMenuItem
        '
        Me.StockAdjustmentToolStripMenuItem.Name = "StockAdjustmentToolStripMenuItem"
        Me.StockAdjustmentToolStripMenuItem.Text = "Stock Adjustment"
        '
        'ComboPackEntryToolStripMenuItem
        '
        Me.ComboPackEntryToolStripMenuItem.Name = "ComboPackEntryToolStripMenuItem"
        Me.ComboPackEntryToolStripMenuItem.Text = "Combo Pack Entry"
        '
        'RateContractToolStripMenuItem
        '
        Me.RateContractToolStripMenuItem.Name = "RateContractToolStripMenuItem"
        Me.RateContractToolStripMenuItem.Text = "Rate Contract"
        '
        'PackChangeToolStripMenuItem
        '
        Me.PackChangeToolStripMenuItem.Name = "PackChangeToolStripMenuItem"
        Me.PackChangeToolStripMenuItem.Text = "Pack Change"
        '
        'RateAndRackUpdateToolStripMenuItem
        '
        Me.RateAndRackUpdateToolStripMenuItem.Name = "RateAndRackUpdateToolStripMenuItem"
        Me.RateAndRackUpdateToolStripMenuItem.Text = "Rate and Rack Update"
        '
        'BillEditToolStripMenuItem
        '
        Me.BillEditToolStripMenuItem.Name = "BillEditToolStripMenuItem"
        Me.BillEditToolStripMenuItem.Text = "Bill Edit"
        '
        'MinusAdjustmentToolStripMenuItem
        '
        Me.MinusAdjustmentToolStripMenuItem.Name = "MinusAdjustmentToolStripMenuItem"
        Me.MinusAdjustmentToolStripMenuItem.Text = "Minus Adjustment"
        '
        'PurchaseApprovalToolStripMenuItem
        '
        Me.PurchaseApprovalToolStripMenuItem.Name = "PurchaseApprovalToolStripMenuItem"
        Me.PurchaseApprovalToolStripMenuItem.Text = "Invoice Verification"
        '
        'PendingOrderDeletionToolStripMenuItem
        '
        Me.PendingOrderDeletionToolStripMenuItem.Name = "PendingOrderDeletionToolStripMenuItem"
        Me.PendingOrderDeletionToolStripMenuItem.Text = "Pending Order Deletion"
        '
        'GrnCancel
        '
        Me.GrnCancel.Name = "GrnCancel"
        Me.GrnCancel.Text = "Grn Cancel"
        '
        'IndentDel
        '
        Me.IndentDel.Name = "IndentDel"
        Me.IndentDel.Text = "Indent Deletion"
        '
        'ACPOSTPO
        '
        Me.ACPOSTPO.Name = "ACPOSTPO"
        Me.ACPOSTPO.Text = "Ac Posting POS"
        '
        'FirmwiseStock
        '
        Me.FirmwiseStock.Name = "FirmwiseStock"
        Me.FirmwiseStock.Text = "Firmwise Stock"
        '
        'JobWorkMenu
        '
        Me.JobWorkMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JobEntryToolStripMenuItem, Me.JobIssueToolStripMenuItem, Me.JobBillingToolStripMenuItem, Me.JobRegisterToolStripMenuItem, Me.JobInwardToolStripMenuItem, Me.ProductionToolStripMenuItem, Me.JobOutwardToolStripMenuItem, Me.JobStockStatementToolStripMenuItem, Me.JobImportStockInToolStripMenuItem, Me.JobImportStockOutToolStripMenuItem})
        Me.JobWorkMenu.Name = "JobWorkMenu"
        Me.JobWorkMenu.Text = "Job"
        '
        'JobEntryToolStripMenuItem
        '
        Me.JobEntryToolStripMenuItem.Name = "JobEntryToolStripMenuItem"
        Me.JobEntryToolStripMenuItem.Text = "Job Entry"
        '
        'JobIssueToolStripMenuItem
        '
        Me.JobIssueToolStripMenuItem.Name = "JobIssueToolStripMenuItem"
        Me.JobIssueToolStripMenuItem.Text = "Job Issue"
        '
        'JobBillingToolStripMenuItem
        '
        Me.JobBillingToolStripMenuItem.Name = "JobBillingToolStripMenuItem"
        Me.JobBillingToolStripMenuItem.Text = "Job Billing"
        '
        'JobRegisterToolStripMenuItem
        '
        Me.JobRegisterToolStripMenuItem.Name = "JobRegisterToolStripMenuItem"
        Me.JobRegisterToolStripMenuItem.Text = "Job Register"
        '
        'JobInwardToolStripMenuItem
        '
        Me.JobInwardToolStripMenuItem.Name = "JobInwardToolStripMenuItem"
        Me.JobInwardToolStripMenuItem.Text = "Job Inward"
        '
        'ProductionToolStripMenuItem
        '
        Me.ProductionToolStripMenuItem.Name = "ProductionToolStripMenuItem"
        Me.ProductionToolStripMenuItem.Text = "Production"
        '
        'JobOutwardToolStripMenuItem
        '
        Me.JobOutwardToolStripMenuItem.Name = "JobOutwardToolStripMenuItem"
        Me.JobOutwardToolStripMenuItem.Text = "Job Outward"
        '
        'JobStockStatementToolStripMenuItem
        '
        Me.JobStockStatementToolStripMenuItem.Name = "JobStockStatementToolStripMenuItem"
        Me.JobStockStatementToolStripMenuItem.Text = "Job Stock Statement"
        '
        'JobImportStockInToolStripMenuItem
        '
        Me.JobImportStockInToolStripMenuItem.Name = "JobImportStockInToolStripMenuItem"
        Me.JobImportStockInToolStripMenuItem.Text = "Job Import Stock In"
        '
        'JobImportStockOutToolStripMenuItem
        '
        Me.JobImportStockOutToolStripMenuItem.Name = "JobImportStockOutToolStripMenuItem"
        Me.JobImportStockOutToolStripMenuItem.Text = "Job Import Stock Out"
        '
        'PromoMenu
        '
        Me.PromoMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OfferMasterToolStripMenuItem, Me.OfferSettingsToolStripMenuItem})
        Me.PromoMenu.Name = "PromoMenu"
        Me.PromoMenu.Text = "Promo"
        '
        'OfferMasterToolStripMenuItem
        '
        Me.OfferMasterToolStripMenuItem.Name = "OfferMasterToolStripMenuItem"
        Me.OfferMasterToolStripMenuItem.Text = "Offer Master"
        '
        'OfferSettingsToolStripMenuItem
        '
        Me.OfferSettingsToolStripMenuItem.Name = "OfferSettingsToolStripMenuItem"
        Me.OfferSettingsToolStripMenuItem.Text = "Offer Settings"
        '
        'GSTMenu
        '
        Me.GSTMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GSTR1B2BToolStripMenuItem, Me.GSTR1B2CSToolStripMenuItem, Me.GSTR1HSNToolStripMenuItem, Me.Einv})
        Me.GSTMenu.Name = "GSTMenu"
        Me.GSTMenu.Text = "GST"
        '
        'GSTR1B2BToolStripMenuItem
        '
        Me.GSTR1B2BToolStripMenuItem.Name = "GSTR1B2BToolStripMenuItem"
        Me.GSTR1B2BToolStripMenuItem.Text = "GSTR1 B2B"
        '
        'GSTR1B2CSToolStripMenuItem
        '
        Me.GSTR1B2CSToolStripMenuItem.Name = "GSTR1B2CSToolStripMenuItem"
        Me.GSTR1B2CSToolStripMenuItem.Text = "GSTR1 B2CS"
        '
        'GSTR1HSNToolStripMenuItem
        '
        Me.GSTR1HSNToolStripMenuItem.Name = "GSTR1HSNToolStripMenuItem"
        Me.GSTR1HSNToolStripMenuItem.Text = "GSTR1 HSN"
        '
        'Einv
        '
        Me.Einv.Name = "Einv"
        Me.Einv.Text = "E-Invoice Upload"
        '
        'LoyaltyMenu
        '
        Me.LoyaltyMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LoyaltyTypesToolStripMenuItem, Me.LoyaltyMasterToolStripMenuItem, Me.LoyaltyLedgerToolStripMenuItem, Me.LoyaltyReportToolStripMenuItem, Me.RedeemPointToolStripMenuItem, Me.LoyaltySumaryToolStripMenuItem, Me.LoyaltyMasterListToolStripMenuItem})
        Me.LoyaltyMenu.Name = "LoyaltyMenu"
        Me.LoyaltyMenu.Text = "&Loyalty"
        '
        'LoyaltyTypesToolStripMenuItem
        '
        Me.LoyaltyTypesToolStripMenuItem.Name = "LoyaltyTypesToolStripMenuItem"
        Me.LoyaltyTypesToolStripMenuItem.Text = "Loyalty Types"
        '
        'LoyaltyMasterToolStripMenuItem
        '
        Me.LoyaltyMasterToolStripMenuItem.Name = "LoyaltyMasterToolStripMenuItem"
        Me.LoyaltyMasterToolStripMenuItem.Text = "Loyalty Master"
        '
        'LoyaltyLedgerToolStripMenuItem
        '
        Me.LoyaltyLedgerToolStripMenuItem.Name = "LoyaltyLedgerToolStripMenuItem"
        Me.LoyaltyLedgerToolStripMenuItem.Text = "Loyalty Ledger"
        '
        'LoyaltyReportToolStripMenuItem
        '
        Me.LoyaltyReportToolStripMenuItem.Name = "LoyaltyReportToolStripMenuItem"
        Me.LoyaltyReportToolStripMenuItem.Text = "Loyalty Report"
        '
        'RedeemPointToolStripMenuItem
        '
        Me.RedeemPointToolStripMenuItem.Name = "RedeemPointToolStripMenuItem"
        Me.RedeemPointToolStripMenuItem.Text = "Redeem Point"
        '
        'LoyaltySumaryToolStripMenuItem
        '
        Me.LoyaltySumaryToolStripMenuItem.Name = "LoyaltySumaryToolStripMenuItem"
        Me.LoyaltySumaryToolStripMenuItem.Text = "Loyalty Summary"
        '
        'LoyaltyMasterListToolStripMenuItem
        '
        Me.LoyaltyMasterListToolStripMenuItem.Name = "LoyaltyMasterListToolStripMenuItem"
        Me.LoyaltyMasterListToolStripMenuItem.Text = "Loyalty Master List"
        '
        'WindowsMenu
        '
        Me.WindowsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewWindowToolStripMenuItem, Me.CascadeToolStripMenuItem, Me.TileVerticalToolStripMenuItem, Me.TileHorizontalToolStripMenuItem, Me.CloseAllToolStripMenuItem, Me.ArrangeIconsToolStripMenuItem})
        Me.WindowsMenu.Name = "WindowsMenu"
        Me.WindowsMenu.Text = "&Windows"
        '
        'NewWindowToolStripMenuItem
        '
        Me.NewWindowToolStripMenuItem.Name = "NewWindowToolStripMenuItem"
        Me.NewWindowToolStripMenuItem.Text = "&New Window"
        '
        'CascadeToolStripMenuItem
        '
        Me.CascadeToolStripMenuItem.Name = "CascadeToolStripMenuItem"
        Me.CascadeToolStripMenuItem.Text = "&Cascade"
        '
        'TileVerticalToolStripMenuItem
        '
        Me.TileVerticalToolStripMenuItem.Name = "TileVerticalToolStripMenuItem"
        Me.TileVerticalToolStripMenuItem.Text = "Tile &Vertical"
        '
        'TileHorizontalToolStripMenuItem
        '
        Me.TileHorizontalToolStripMenuItem.Name = "TileHorizontalToolStripMenuItem"
        Me.TileHorizontalToolStripMenuItem.Text = "Tile &Horizontal"
        '
        'CloseAllToolStripMenuItem
        '
        Me.CloseAllToolStripMenuItem.Name = "CloseAllToolStripMenuItem"
        Me.CloseAllToolStripMenuItem.Text = "C&lose All"
        '
        'ArrangeIconsToolStripMenuItem
        '
        Me.ArrangeIconsToolStripMenuItem.Name = "ArrangeIconsToolStripMenuItem"
        Me.ArrangeIconsToolStripMenuItem.Text = "&Arrange Icons"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.IndexToolStripMenuItem, Me.SearchToolStripMenuItem, Me.ToolStripSeparator8, Me.AboutToolStripMenuItem})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Text = "&Help"
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.Text = "&Contents"
        '
        'IndexToolStripMenuItem
        '
        Me.IndexToolStripMenuItem.Name = "IndexToolStripMenuItem"
        Me.IndexToolStripMenuItem.Text = "&Index"
        '
        'SearchToolStripMenuItem
        '
        Me.SearchToolStripMenuItem.Name = "SearchToolStripMenuItem"
        Me.SearchToolStripMenuItem.Text = "&Search"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Text = "&About ..."
        '
        'EclaimMenu
        '
        Me.EclaimMenu.Name = "EclaimMenu"
        Me.EclaimMenu.Text = "Eclaim"
        '
        'EclaimToolStripMenuItem
        '
        Me.EclaimToolStripMenuItem.Name = "EclaimToolStripMenuItem"
        Me.EclaimToolStripMenuItem.Text = "Eclaim"
        '
        'EclaimSubmissionToolStripMenuItem
        '
        Me.EclaimSubmissionToolStripMenuItem.Name = "EclaimSubmissionToolStripMenuItem"
        Me.EclaimSubmissionToolStripMenuItem.Text = "Eclaim Submission"
        '
        'EclaimSubmissionAbudhabiToolStripMenuItem
        '
        Me.EclaimSubmissionAbudhabiToolStripMenuItem.Name = "EclaimSubmissionAbudhabiToolStripMenuItem"
        Me.EclaimSubmissionAbudhabiToolStripMenuItem.Text = "Eclaim Submission(Abudhabi)"
        '
        'InsuranceBillingDxbToolStripMenuItem
        '
        Me.InsuranceBillingDxbToolStripMenuItem.Name = "InsuranceBillingDxbToolStripMenuItem"
        Me.InsuranceBillingDxbToolStripMenuItem.Text = "Insurance Billing Dxb"
        '
        'DDCMasterToolStripMenuItem
        '
        Me.DDCMasterToolStripMenuItem.Name = "DDCMasterToolStripMenuItem"
        Me.DDCMasterToolStripMenuItem.Text = "DDC Master"
        '
        'DownloadDDCToolStripMenuItem
        '
        Me.DownloadDDCToolStripMenuItem.Name = "DownloadDDCToolStripMenuItem"
        Me.DownloadDDCToolStripMenuItem.Text = "Download DDC"
        '
        'PostToolStripMenuItem
        '
        Me.PostToolStripMenuItem.Name = "PostToolStripMenuItem"
        Me.PostToolStripMenuItem.Text = "Post"
        '
        'BankMasterToolStripMenuItem
        '
        Me.BankMasterToolStripMenuItem.Name = "BankMasterToolStripMenuItem"
        Me.BankMasterToolStripMenuItem.Text = "Bank Master"
        '
        'JobToolStripMenuItem
        '
        Me.JobToolStripMenuItem.Name = "JobToolStripMenuItem"
        Me.JobToolStripMenuItem.Text = "Job"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel, Me.ToolStripStatusLabel1, Me.ToolVersion})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 478)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(1067, 22)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Text = "Status"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        '
        'ToolVersion
        '
        Me.ToolVersion.Name = "ToolVersion"
        '
        'Mainform
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1067, 500)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "Mainform"
        Me.Text = "allaNia"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
