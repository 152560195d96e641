Namespace allaNia
Partial Class MainFormOLD
    Inherits System.Windows.Forms.Form


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainFormOLD))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Account_Master = New System.Windows.Forms.ToolStripMenuItem()
        Me.Group_Master = New System.Windows.Forms.ToolStripMenuItem()
        Me.Profit_Centre = New System.Windows.Forms.ToolStripMenuItem()
        Me.Branch_Master = New System.Windows.Forms.ToolStripMenuItem()
        Me.Settings = New System.Windows.Forms.ToolStripMenuItem()
        Me.Narration_Master = New System.Windows.Forms.ToolStripMenuItem()
        Me.User_Admin = New System.Windows.Forms.ToolStripMenuItem()
        Me.Currency_Master = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.SupplierMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomerMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Logout = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrnMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Receipt_Voucher = New System.Windows.Forms.ToolStripMenuItem()
        Me.Payment_Voucher = New System.Windows.Forms.ToolStripMenuItem()
        Me.Purchase_Voucher = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sales_Voucher = New System.Windows.Forms.ToolStripMenuItem()
        Me.Journal_Voucher = New System.Windows.Forms.ToolStripMenuItem()
        Me.Purchase_Return = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sales_Return = New System.Windows.Forms.ToolStripMenuItem()
        Me.Opening_Voucher = New System.Windows.Forms.ToolStripMenuItem()
        Me.Closing_Stock_Entry = New System.Windows.Forms.ToolStripMenuItem()
        Me.Cheque_Clearing_Entry = New System.Windows.Forms.ToolStripMenuItem()
        Me.Branchwise_Payment_Voucher = New System.Windows.Forms.ToolStripMenuItem()
        Me.Branchwise_Receipt_Voucher = New System.Windows.Forms.ToolStripMenuItem()
        Me.Branchwise_Journal_Voucher_MCR = New System.Windows.Forms.ToolStripMenuItem()
        Me.Branchwise_Journal_Voucher_MDR = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Account_Master_List = New System.Windows.Forms.ToolStripMenuItem()
        Me.Day_Book = New System.Windows.Forms.ToolStripMenuItem()
        Me.Ledger = New System.Windows.Forms.ToolStripMenuItem()
        Me.Trial_Balance = New System.Windows.Forms.ToolStripMenuItem()
        Me.Profit_And_Loss_Account = New System.Windows.Forms.ToolStripMenuItem()
        Me.Balance_Sheet = New System.Windows.Forms.ToolStripMenuItem()
        Me.Accounts_Payable = New System.Windows.Forms.ToolStripMenuItem()
        Me.Un_Adjusted_Payments = New System.Windows.Forms.ToolStripMenuItem()
        Me.OutstandingPaymentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PaymentStatementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Accounts_Receivable = New System.Windows.Forms.ToolStripMenuItem()
        Me.Outstanding = New System.Windows.Forms.ToolStripMenuItem()
        Me.Unadjusted_Receipt = New System.Windows.Forms.ToolStripMenuItem()
        Me.Agewise_Outstanding = New System.Windows.Forms.ToolStripMenuItem()
        Me.Ledger_Outstanding = New System.Windows.Forms.ToolStripMenuItem()
        Me.Bank_Reconciliation_Report = New System.Windows.Forms.ToolStripMenuItem()
        Me.Branchwise_Trial_Balance = New System.Windows.Forms.ToolStripMenuItem()
        Me.Passbook = New System.Windows.Forms.ToolStripMenuItem()
        Me.Cash_Flow = New System.Windows.Forms.ToolStripMenuItem()
        Me.Fund_Flow = New System.Windows.Forms.ToolStripMenuItem()
        Me.Schedules = New System.Windows.Forms.ToolStripMenuItem()
        Me.Transaction_List = New System.Windows.Forms.ToolStripMenuItem()
        Me.Interest_Calculation = New System.Windows.Forms.ToolStripMenuItem()
        Me.AcSales_Register = New System.Windows.Forms.ToolStripMenuItem()
        Me.AcSales_Return_Register = New System.Windows.Forms.ToolStripMenuItem()
        Me.Ac_Purchase_Register = New System.Windows.Forms.ToolStripMenuItem()
        Me.AcPurchase_Return_Register = New System.Windows.Forms.ToolStripMenuItem()
        Me.Narration_Ledger = New System.Windows.Forms.ToolStripMenuItem()
        Me.Account_Extract = New System.Windows.Forms.ToolStripMenuItem()
        Me.Interest_Statement = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Unit_Selection = New System.Windows.Forms.ToolStripMenuItem()
        Me.Change_Password = New System.Windows.Forms.ToolStripMenuItem()
        Me.Balance_Transfer = New System.Windows.Forms.ToolStripMenuItem()
        Me.Product_Info = New System.Windows.Forms.ToolStripMenuItem()
        Me.Entry_Period_Settings = New System.Windows.Forms.ToolStripMenuItem()
        Me.Barcode_Format = New System.Windows.Forms.ToolStripMenuItem()
        Me.Barcode_Print = New System.Windows.Forms.ToolStripMenuItem()
        Me.Ledger_Closing = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDT_Conversion = New System.Windows.Forms.ToolStripMenuItem()
        Me.Stock_Difference_List = New System.Windows.Forms.ToolStripMenuItem()
        Me.InventoryMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Product_Master = New System.Windows.Forms.ToolStripMenuItem()
        Me.Company_Master = New System.Windows.Forms.ToolStripMenuItem()
        Me.Product_Groups = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sub_Category = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sub_Groups = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tax_Details = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sales_Man_Details = New System.Windows.Forms.ToolStripMenuItem()
        Me.GRN_Entry = New System.Windows.Forms.ToolStripMenuItem()
        Me.Billing = New System.Windows.Forms.ToolStripMenuItem()
        Me.Branch_Transfer = New System.Windows.Forms.ToolStripMenuItem()
        Me.DC = New System.Windows.Forms.ToolStripMenuItem()
        Me.DcReturn = New System.Windows.Forms.ToolStripMenuItem()
        Me.DctoInv = New System.Windows.Forms.ToolStripMenuItem()
        Me.BillCancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BillCopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PurchaseReturnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StockAdjustmentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesReturnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComboPackEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReorderingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Transfer_Bill_Copy = New System.Windows.Forms.ToolStripMenuItem()
        Me.Transfer_Bill_Cancel = New System.Windows.Forms.ToolStripMenuItem()
        Me.Branch_Request = New System.Windows.Forms.ToolStripMenuItem()
        Me.Quotation = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuotStatus = New System.Windows.Forms.ToolStripMenuItem()
        Me.LPO = New System.Windows.Forms.ToolStripMenuItem()
        Me.Pack_Change = New System.Windows.Forms.ToolStripMenuItem()
        Me.Rate_Contract = New System.Windows.Forms.ToolStripMenuItem()
        Me.RateChange = New System.Windows.Forms.ToolStripMenuItem()
        Me.BillEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.Minus_Adjustment = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeliveryDispatch = New System.Windows.Forms.ToolStripMenuItem()
        Me.Delivery_Master = New System.Windows.Forms.ToolStripMenuItem()
        Me.Delivery_Entry = New System.Windows.Forms.ToolStripMenuItem()
        Me.Location_Master = New System.Windows.Forms.ToolStripMenuItem()
        Me.Location_Issue = New System.Windows.Forms.ToolStripMenuItem()
        Me.Location_Return = New System.Windows.Forms.ToolStripMenuItem()
        Me.IssueForRentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RentalReturnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InventoryReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.Master_List = New System.Windows.Forms.ToolStripMenuItem()
        Me.Item_List = New System.Windows.Forms.ToolStripMenuItem()
        Me.Customer_List = New System.Windows.Forms.ToolStripMenuItem()
        Me.Supplier_List = New System.Windows.Forms.ToolStripMenuItem()
        Me.Company_List = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComboList = New System.Windows.Forms.ToolStripMenuItem()
        Me.SubList = New System.Windows.Forms.ToolStripMenuItem()
        Me.Stock_Statement = New System.Windows.Forms.ToolStripMenuItem()
        Me.StkLed = New System.Windows.Forms.ToolStripMenuItem()
        Me.Comboledger = New System.Windows.Forms.ToolStripMenuItem()
        Me.Brstock = New System.Windows.Forms.ToolStripMenuItem()
        Me.Datewise_GP = New System.Windows.Forms.ToolStripMenuItem()
        Me.Productwise_GP = New System.Windows.Forms.ToolStripMenuItem()
        Me.Bill_Wise_GP = New System.Windows.Forms.ToolStripMenuItem()
        Me.Cancelled_Bills = New System.Windows.Forms.ToolStripMenuItem()
        Me.Dept_Wise_Sales = New System.Windows.Forms.ToolStripMenuItem()
        Me.PendingDc = New System.Windows.Forms.ToolStripMenuItem()
        Me.dcreg = New System.Windows.Forms.ToolStripMenuItem()
        Me.DC_Register_Detailed = New System.Windows.Forms.ToolStripMenuItem()
        Me.Purchase_Register = New System.Windows.Forms.ToolStripMenuItem()
        Me.Purchase_Return_Register = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sales_Register = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sales_Return_Register = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalesSummaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sales_Man_Wise_Details = New System.Windows.Forms.ToolStripMenuItem()
        Me.BillWiseSalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProductInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Expiry_List = New System.Windows.Forms.ToolStripMenuItem()
        Me.Bill_Wise_Purchase = New System.Windows.Forms.ToolStripMenuItem()
        Me.Quotation_Register = New System.Windows.Forms.ToolStripMenuItem()
        Me.Quotation_Register_Detailed = New System.Windows.Forms.ToolStripMenuItem()
        Me.Adhoc_Pending_Register = New System.Windows.Forms.ToolStripMenuItem()
        Me.Customer_Wise_Sales = New System.Windows.Forms.ToolStripMenuItem()
        Me.Transfer_Register = New System.Windows.Forms.ToolStripMenuItem()
        Me.Transfer_Register_Detailed = New System.Windows.Forms.ToolStripMenuItem()
        Me.Non_Moving_Items = New System.Windows.Forms.ToolStripMenuItem()
        Me.Rep_Wise_Customer_Wise_Product_WiseSales = New System.Windows.Forms.ToolStripMenuItem()
        Me.Month_Wise_Sales = New System.Windows.Forms.ToolStripMenuItem()
        Me.Customer_Wise_GP = New System.Windows.Forms.ToolStripMenuItem()
        Me.Productwise_Customerwise_Monthwise_Sales = New System.Windows.Forms.ToolStripMenuItem()
        Me.Updated_PDT_Stock_Report = New System.Windows.Forms.ToolStripMenuItem()
        Me.DashBoard = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncomeExpenditureProfitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Job_Work = New System.Windows.Forms.ToolStripMenuItem()
        Me.JobInwardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProductionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JobOutwardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JobToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Job_Import_Stock_In = New System.Windows.Forms.ToolStripMenuItem()
        Me.Job_Import_Stock_Out = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChequeMnu = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDC_Setting = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDC_In = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDC_Out = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDC_IN_Register = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDC_Out_Register = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDC_Realisation = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.DToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.AremasToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.PrintPreviewToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LBLSTATUS2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.DbService1 = New allaNia.DBService.DBService()
        Me.MenuStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.BackColor = System.Drawing.SystemColors.Control
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.TrnMenu, Me.ViewMenu, Me.ToolsMenu, Me.InventoryMenu, Me.DeliveryDispatch, Me.InventoryReports, Me.DashBoard, Me.Job_Work, Me.ChequeMnu, Me.WindowsMenu, Me.HelpMenu})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.MdiWindowListItem = Me.WindowsMenu
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Padding = New System.Windows.Forms.Padding(1, 1, 0, 1)
        Me.MenuStrip.Size = New System.Drawing.Size(1067, 24)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'FileMenu
        '
        Me.FileMenu.BackColor = System.Drawing.SystemColors.Control
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Account_Master, Me.Group_Master, Me.Profit_Centre, Me.Branch_Master, Me.Settings, Me.Narration_Master, Me.User_Admin, Me.Currency_Master, Me.ToolStripSeparator5, Me.SupplierMasterToolStripMenuItem, Me.CustomerMasterToolStripMenuItem, Me.Logout})
        Me.FileMenu.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileMenu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FileMenu.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(37, 22)
        Me.FileMenu.Text = "&File"
        '
        'Account_Master
        '
        Me.Account_Master.BackColor = System.Drawing.SystemColors.Control
        Me.Account_Master.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Account_Master.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Account_Master.Image = CType(resources.GetObject("Account_Master.Image"), System.Drawing.Image)
        Me.Account_Master.ImageTransparentColor = System.Drawing.Color.Black
        Me.Account_Master.Name = "Account_Master"
        Me.Account_Master.Size = New System.Drawing.Size(161, 22)
        Me.Account_Master.Text = "&Account Master"
        '
        'Group_Master
        '
        Me.Group_Master.BackColor = System.Drawing.SystemColors.Control
        Me.Group_Master.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Group_Master.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Group_Master.Image = CType(resources.GetObject("Group_Master.Image"), System.Drawing.Image)
        Me.Group_Master.ImageTransparentColor = System.Drawing.Color.Black
        Me.Group_Master.Name = "Group_Master"
        Me.Group_Master.Size = New System.Drawing.Size(161, 22)
        Me.Group_Master.Text = "&Group Master"
        '
        'Profit_Centre
        '
        Me.Profit_Centre.BackColor = System.Drawing.SystemColors.Control
        Me.Profit_Centre.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Profit_Centre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Profit_Centre.Image = CType(resources.GetObject("Profit_Centre.Image"), System.Drawing.Image)
        Me.Profit_Centre.ImageTransparentColor = System.Drawing.Color.Black
        Me.Profit_Centre.Name = "Profit_Centre"
        Me.Profit_Centre.Size = New System.Drawing.Size(161, 22)
        Me.Profit_Centre.Text = "&Profit Centre"
        '
        'Branch_Master
        '
        Me.Branch_Master.BackColor = System.Drawing.SystemColors.Control
        Me.Branch_Master.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Branch_Master.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Branch_Master.Image = CType(resources.GetObject("Branch_Master.Image"), System.Drawing.Image)
        Me.Branch_Master.Name = "Branch_Master"
        Me.Branch_Master.Size = New System.Drawing.Size(161, 22)
        Me.Branch_Master.Text = "&Branch Master"
        '
        'Settings
        '
        Me.Settings.BackColor = System.Drawing.SystemColors.Control
        Me.Settings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Settings.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Settings.Image = CType(resources.GetObject("Settings.Image"), System.Drawing.Image)
        Me.Settings.ImageTransparentColor = System.Drawing.Color.Black
        Me.Settings.Name = "Settings"
        Me.Settings.Size = New System.Drawing.Size(161, 22)
        Me.Settings.Text = "&Settings"
        '
        'Narration_Master
        '
        Me.Narration_Master.BackColor = System.Drawing.SystemColors.Control
        Me.Narration_Master.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Narration_Master.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Narration_Master.Image = CType(resources.GetObject("Narration_Master.Image"), System.Drawing.Image)
        Me.Narration_Master.ImageTransparentColor = System.Drawing.Color.Black
        Me.Narration_Master.Name = "Narration_Master"
        Me.Narration_Master.Size = New System.Drawing.Size(161, 22)
        Me.Narration_Master.Text = "&Narration Master"
        '
        'User_Admin
        '
        Me.User_Admin.BackColor = System.Drawing.SystemColors.Control
        Me.User_Admin.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.User_Admin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.User_Admin.Image = CType(resources.GetObject("User_Admin.Image"), System.Drawing.Image)
        Me.User_Admin.Name = "User_Admin"
        Me.User_Admin.Size = New System.Drawing.Size(161, 22)
        Me.User_Admin.Text = "User Admin"
        '
        'Currency_Master
        '
        Me.Currency_Master.Name = "Currency_Master"
        Me.Currency_Master.Size = New System.Drawing.Size(161, 22)
        Me.Currency_Master.Text = "Currency Master"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(158, 6)
        '
        'SupplierMasterToolStripMenuItem
        '
        Me.SupplierMasterToolStripMenuItem.Name = "SupplierMasterToolStripMenuItem"
        Me.SupplierMasterToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.SupplierMasterToolStripMenuItem.Text = "Supplier Master"
        '
        'CustomerMasterToolStripMenuItem
        '
        Me.CustomerMasterToolStripMenuItem.Name = "CustomerMasterToolStripMenuItem"
        Me.CustomerMasterToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.CustomerMasterToolStripMenuItem.Text = "Customer Master"
        '
        'Logout
        '
        Me.Logout.BackColor = System.Drawing.SystemColors.Control
        Me.Logout.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Logout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Logout.Image = CType(resources.GetObject("Logout.Image"), System.Drawing.Image)
        Me.Logout.Name = "Logout"
        Me.Logout.Size = New System.Drawing.Size(161, 22)
        Me.Logout.Text = "E&xit"
        '
        'TrnMenu
        '
        Me.TrnMenu.BackColor = System.Drawing.SystemColors.Control
        Me.TrnMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Receipt_Voucher, Me.Payment_Voucher, Me.Purchase_Voucher, Me.Sales_Voucher, Me.Journal_Voucher, Me.Purchase_Return, Me.Sales_Return, Me.Opening_Voucher, Me.Closing_Stock_Entry, Me.Cheque_Clearing_Entry, Me.Branchwise_Payment_Voucher, Me.Branchwise_Receipt_Voucher, Me.Branchwise_Journal_Voucher_MCR, Me.Branchwise_Journal_Voucher_MDR})
        Me.TrnMenu.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrnMenu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TrnMenu.Name = "TrnMenu"
        Me.TrnMenu.Size = New System.Drawing.Size(83, 22)
        Me.TrnMenu.Text = "&Transactions"
        '
        'Receipt_Voucher
        '
        Me.Receipt_Voucher.BackColor = System.Drawing.SystemColors.Control
        Me.Receipt_Voucher.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Receipt_Voucher.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Receipt_Voucher.Image = CType(resources.GetObject("Receipt_Voucher.Image"), System.Drawing.Image)
        Me.Receipt_Voucher.ImageTransparentColor = System.Drawing.Color.Black
        Me.Receipt_Voucher.Name = "Receipt_Voucher"
        Me.Receipt_Voucher.Size = New System.Drawing.Size(246, 22)
        Me.Receipt_Voucher.Text = "&Receipt Voucher"
        '
        'Payment_Voucher
        '
        Me.Payment_Voucher.BackColor = System.Drawing.SystemColors.Control
        Me.Payment_Voucher.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Payment_Voucher.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Payment_Voucher.Image = CType(resources.GetObject("Payment_Voucher.Image"), System.Drawing.Image)
        Me.Payment_Voucher.ImageTransparentColor = System.Drawing.Color.Black
        Me.Payment_Voucher.Name = "Payment_Voucher"
        Me.Payment_Voucher.Size = New System.Drawing.Size(246, 22)
        Me.Payment_Voucher.Text = "&Payment Voucher"
        '
        'Purchase_Voucher
        '
        Me.Purchase_Voucher.BackColor = System.Drawing.SystemColors.Control
        Me.Purchase_Voucher.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Purchase_Voucher.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Purchase_Voucher.Image = CType(resources.GetObject("Purchase_Voucher.Image"), System.Drawing.Image)
        Me.Purchase_Voucher.ImageTransparentColor = System.Drawing.Color.Black
        Me.Purchase_Voucher.Name = "Purchase_Voucher"
        Me.Purchase_Voucher.Size = New System.Drawing.Size(246, 22)
        Me.Purchase_Voucher.Text = "P&urchase Voucher"
        '
        'Sales_Voucher
        '
        Me.Sales_Voucher.BackColor = System.Drawing.SystemColors.Control
        Me.Sales_Voucher.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Sales_Voucher.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Sales_Voucher.Image = CType(resources.GetObject("Sales_Voucher.Image"), System.Drawing.Image)
        Me.Sales_Voucher.ImageTransparentColor = System.Drawing.Color.Black
        Me.Sales_Voucher.Name = "Sales_Voucher"
        Me.Sales_Voucher.Size = New System.Drawing.Size(246, 22)
        Me.Sales_Voucher.Text = "&Sales Voucher"
        '
        'Journal_Voucher
        '
        Me.Journal_Voucher.BackColor = System.Drawing.SystemColors.Control
        Me.Journal_Voucher.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Journal_Voucher.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Journal_Voucher.Image = CType(resources.GetObject("Journal_Voucher.Image"), System.Drawing.Image)
        Me.Journal_Voucher.ImageTransparentColor = System.Drawing.Color.Black
        Me.Journal_Voucher.Name = "Journal_Voucher"
        Me.Journal_Voucher.Size = New System.Drawing.Size(246, 22)
        Me.Journal_Voucher.Text = "&Journal Voucher"
        '
        'Purchase_Return
        '
        Me.Purchase_Return.BackColor = System.Drawing.SystemColors.Control
        Me.Purchase_Return.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Purchase_Return.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Purchase_Return.Image = CType(resources.GetObject("Purchase_Return.Image"), System.Drawing.Image)
        Me.Purchase_Return.Name = "Purchase_Return"
        Me.Purchase_Return.Size = New System.Drawing.Size(246, 22)
        Me.Purchase_Return.Text = "Pur&chase Return"
        '
        'Sales_Return
        '
        Me.Sales_Return.BackColor = System.Drawing.SystemColors.Control
        Me.Sales_Return.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Sales_Return.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Sales_Return.Image = CType(resources.GetObject("Sales_Return.Image"), System.Drawing.Image)
        Me.Sales_Return.Name = "Sales_Return"
        Me.Sales_Return.Size = New System.Drawing.Size(246, 22)
        Me.Sales_Return.Text = "Sales Return"
        '
        'Opening_Voucher
        '
        Me.Opening_Voucher.BackColor = System.Drawing.SystemColors.Control
        Me.Opening_Voucher.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Opening_Voucher.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Opening_Voucher.Image = CType(resources.GetObject("Opening_Voucher.Image"), System.Drawing.Image)
        Me.Opening_Voucher.Name = "Opening_Voucher"
        Me.Opening_Voucher.Size = New System.Drawing.Size(246, 22)
        Me.Opening_Voucher.Text = "Opening Voucher"
        '
        'Closing_Stock_Entry
        '
        Me.Closing_Stock_Entry.BackColor = System.Drawing.SystemColors.Control
        Me.Closing_Stock_Entry.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Closing_Stock_Entry.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Closing_Stock_Entry.Image = CType(resources.GetObject("Closing_Stock_Entry.Image"), System.Drawing.Image)
        Me.Closing_Stock_Entry.Name = "Closing_Stock_Entry"
        Me.Closing_Stock_Entry.Size = New System.Drawing.Size(246, 22)
        Me.Closing_Stock_Entry.Text = "Closing Stock Entry"
        '
        'Cheque_Clearing_Entry
        '
        Me.Cheque_Clearing_Entry.BackColor = System.Drawing.SystemColors.Control
        Me.Cheque_Clearing_Entry.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Cheque_Clearing_Entry.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cheque_Clearing_Entry.Image = CType(resources.GetObject("Cheque_Clearing_Entry.Image"), System.Drawing.Image)
        Me.Cheque_Clearing_Entry.Name = "Cheque_Clearing_Entry"
        Me.Cheque_Clearing_Entry.Size = New System.Drawing.Size(246, 22)
        Me.Cheque_Clearing_Entry.Text = "Cheque Clearing Entry"
        '
        'Branchwise_Payment_Voucher
        '
        Me.Branchwise_Payment_Voucher.BackColor = System.Drawing.SystemColors.Control
        Me.Branchwise_Payment_Voucher.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Branchwise_Payment_Voucher.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Branchwise_Payment_Voucher.Image = CType(resources.GetObject("Branchwise_Payment_Voucher.Image"), System.Drawing.Image)
        Me.Branchwise_Payment_Voucher.Name = "Branchwise_Payment_Voucher"
        Me.Branchwise_Payment_Voucher.Size = New System.Drawing.Size(246, 22)
        Me.Branchwise_Payment_Voucher.Text = "Branchwise Payment Voucher"
        '
        'Branchwise_Receipt_Voucher
        '
        Me.Branchwise_Receipt_Voucher.BackColor = System.Drawing.SystemColors.Control
        Me.Branchwise_Receipt_Voucher.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Branchwise_Receipt_Voucher.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Branchwise_Receipt_Voucher.Image = CType(resources.GetObject("Branchwise_Receipt_Voucher.Image"), System.Drawing.Image)
        Me.Branchwise_Receipt_Voucher.Name = "Branchwise_Receipt_Voucher"
        Me.Branchwise_Receipt_Voucher.Size = New System.Drawing.Size(246, 22)
        Me.Branchwise_Receipt_Voucher.Text = "Branchwise Receipt Voucher"
        '
        'Branchwise_Journal_Voucher_MCR
        '
        Me.Branchwise_Journal_Voucher_MCR.BackColor = System.Drawing.SystemColors.Control
        Me.Branchwise_Journal_Voucher_MCR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Branchwise_Journal_Voucher_MCR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Branchwise_Journal_Voucher_MCR.Image = CType(resources.GetObject("Branchwise_Journal_Voucher_MCR.Image"), System.Drawing.Image)
        Me.Branchwise_Journal_Voucher_MCR.Name = "Branchwise_Journal_Voucher_MCR"
        Me.Branchwise_Journal_Voucher_MCR.Size = New System.Drawing.Size(246, 22)
        Me.Branchwise_Journal_Voucher_MCR.Text = "Branchwise Journal Voucher MCR"
        '
        'Branchwise_Journal_Voucher_MDR
        '
        Me.Branchwise_Journal_Voucher_MDR.Image = CType(resources.GetObject("Branchwise_Journal_Voucher_MDR.Image"), System.Drawing.Image)
        Me.Branchwise_Journal_Voucher_MDR.Name = "Branchwise_Journal_Voucher_MDR"
        Me.Branchwise_Journal_Voucher_MDR.Size = New System.Drawing.Size(246, 22)
        Me.Branchwise_Journal_Voucher_MDR.Text = "Branchwise Journal Voucher MDR"
        '
        'ViewMenu
        '
        Me.ViewMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ViewMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Account_Master_List, Me.Day_Book, Me.Ledger, Me.Trial_Balance, Me.Profit_And_Loss_Account, Me.Balance_Sheet, Me.Accounts_Payable, Me.Accounts_Receivable, Me.Bank_Reconciliation_Report, Me.Branchwise_Trial_Balance, Me.Passbook, Me.Cash_Flow, Me.Fund_Flow, Me.Schedules, Me.Transaction_List, Me.Interest_Calculation, Me.AcSales_Register, Me.AcSales_Return_Register, Me.Ac_Purchase_Register, Me.AcPurchase_Return_Register, Me.Narration_Ledger, Me.Account_Extract, Me.Interest_Statement})
        Me.ViewMenu.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ViewMenu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ViewMenu.Name = "ViewMenu"
        Me.ViewMenu.Size = New System.Drawing.Size(59, 22)
        Me.ViewMenu.Text = "&Reports"
        '
        'Account_Master_List
        '
        Me.Account_Master_List.BackColor = System.Drawing.SystemColors.Control
        Me.Account_Master_List.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Account_Master_List.CheckOnClick = True
        Me.Account_Master_List.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Account_Master_List.Name = "Account_Master_List"
        Me.Account_Master_List.Size = New System.Drawing.Size(213, 22)
        Me.Account_Master_List.Text = "&Account Master List"
        '
        'Day_Book
        '
        Me.Day_Book.BackColor = System.Drawing.SystemColors.Control
        Me.Day_Book.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Day_Book.CheckOnClick = True
        Me.Day_Book.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Day_Book.Name = "Day_Book"
        Me.Day_Book.Size = New System.Drawing.Size(213, 22)
        Me.Day_Book.Text = "&Day Book"
        '
        'Ledger
        '
        Me.Ledger.BackColor = System.Drawing.SystemColors.Control
        Me.Ledger.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Ledger.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ledger.Name = "Ledger"
        Me.Ledger.Size = New System.Drawing.Size(213, 22)
        Me.Ledger.Text = "Ledger"
        '
        'Trial_Balance
        '
        Me.Trial_Balance.BackColor = System.Drawing.SystemColors.Control
        Me.Trial_Balance.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Trial_Balance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Trial_Balance.Name = "Trial_Balance"
        Me.Trial_Balance.Size = New System.Drawing.Size(213, 22)
        Me.Trial_Balance.Text = "Trial Balance"
        '
        'Profit_And_Loss_Account
        '
        Me.Profit_And_Loss_Account.BackColor = System.Drawing.SystemColors.Control
        Me.Profit_And_Loss_Account.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Profit_And_Loss_Account.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Profit_And_Loss_Account.Name = "Profit_And_Loss_Account"
        Me.Profit_And_Loss_Account.Size = New System.Drawing.Size(213, 22)
        Me.Profit_And_Loss_Account.Text = "Profit And Loss Account"
        '
        'Balance_Sheet
        '
        Me.Balance_Sheet.BackColor = System.Drawing.SystemColors.Control
        Me.Balance_Sheet.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Balance_Sheet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Balance_Sheet.Name = "Balance_Sheet"
        Me.Balance_Sheet.Size = New System.Drawing.Size(213, 22)
        Me.Balance_Sheet.Text = "Balance Sheet"
        '
        'Accounts_Payable
        '
        Me.Accounts_Payable.BackColor = System.Drawing.SystemColors.Control
        Me.Accounts_Payable.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Accounts_Payable.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Un_Adjusted_Payments, Me.OutstandingPaymentToolStripMenuItem, Me.PaymentStatementToolStripMenuItem})
        Me.Accounts_Payable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Accounts_Payable.Name = "Accounts_Payable"
        Me.Accounts_Payable.Size = New System.Drawing.Size(213, 22)
        Me.Accounts_Payable.Text = "Accounts Payable"
        '
        'Un_Adjusted_Payments
        '
        Me.Un_Adjusted_Payments.BackColor = System.Drawing.SystemColors.Control
        Me.Un_Adjusted_Payments.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Un_Adjusted_Payments.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Un_Adjusted_Payments.Image = CType(resources.GetObject("Un_Adjusted_Payments.Image"), System.Drawing.Image)
        Me.Un_Adjusted_Payments.Name = "Un_Adjusted_Payments"
        Me.Un_Adjusted_Payments.Size = New System.Drawing.Size(189, 22)
        Me.Un_Adjusted_Payments.Text = "Un Adjusted Payments"
        '
        'OutstandingPaymentToolStripMenuItem
        '
        Me.OutstandingPaymentToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.OutstandingPaymentToolStripMenuItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.OutstandingPaymentToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OutstandingPaymentToolStripMenuItem.Image = CType(resources.GetObject("OutstandingPaymentToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OutstandingPaymentToolStripMenuItem.Name = "OutstandingPaymentToolStripMenuItem"
        Me.OutstandingPaymentToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.OutstandingPaymentToolStripMenuItem.Text = "Outstanding Payment"
        '
        'PaymentStatementToolStripMenuItem
        '
        Me.PaymentStatementToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.PaymentStatementToolStripMenuItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PaymentStatementToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PaymentStatementToolStripMenuItem.Image = CType(resources.GetObject("PaymentStatementToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PaymentStatementToolStripMenuItem.Name = "PaymentStatementToolStripMenuItem"
        Me.PaymentStatementToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.PaymentStatementToolStripMenuItem.Text = "Payment Statement"
        '
        'Accounts_Receivable
        '
        Me.Accounts_Receivable.BackColor = System.Drawing.SystemColors.Control
        Me.Accounts_Receivable.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Accounts_Receivable.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Outstanding, Me.Unadjusted_Receipt, Me.Agewise_Outstanding, Me.Ledger_Outstanding})
        Me.Accounts_Receivable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Accounts_Receivable.Name = "Accounts_Receivable"
        Me.Accounts_Receivable.Size = New System.Drawing.Size(213, 22)
        Me.Accounts_Receivable.Text = "Accounts Receivable"
        '
        'Outstanding
        '
        Me.Outstanding.BackColor = System.Drawing.SystemColors.Control
        Me.Outstanding.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Outstanding.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Outstanding.Image = CType(resources.GetObject("Outstanding.Image"), System.Drawing.Image)
        Me.Outstanding.Name = "Outstanding"
        Me.Outstanding.Size = New System.Drawing.Size(186, 22)
        Me.Outstanding.Text = "Outstanding"
        '
        'Unadjusted_Receipt
        '
        Me.Unadjusted_Receipt.BackColor = System.Drawing.SystemColors.Control
        Me.Unadjusted_Receipt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Unadjusted_Receipt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Unadjusted_Receipt.Image = CType(resources.GetObject("Unadjusted_Receipt.Image"), System.Drawing.Image)
        Me.Unadjusted_Receipt.Name = "Unadjusted_Receipt"
        Me.Unadjusted_Receipt.Size = New System.Drawing.Size(186, 22)
        Me.Unadjusted_Receipt.Text = "Unadjusted Receipt"
        '
        'Agewise_Outstanding
        '
        Me.Agewise_Outstanding.Image = CType(resources.GetObject("Agewise_Outstanding.Image"), System.Drawing.Image)
        Me.Agewise_Outstanding.Name = "Agewise_Outstanding"
        Me.Agewise_Outstanding.Size = New System.Drawing.Size(186, 22)
        Me.Agewise_Outstanding.Text = "Agewise Outstanding"
        '
        'Ledger_Outstanding
        '
        Me.Ledger_Outstanding.Name = "Ledger_Outstanding"
        Me.Ledger_Outstanding.Size = New System.Drawing.Size(186, 22)
        Me.Ledger_Outstanding.Text = "Ledger Outstanding"
        '
        'Bank_Reconciliation_Report
        '
        Me.Bank_Reconciliation_Report.BackColor = System.Drawing.SystemColors.Control
        Me.Bank_Reconciliation_Report.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Bank_Reconciliation_Report.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Bank_Reconciliation_Report.Name = "Bank_Reconciliation_Report"
        Me.Bank_Reconciliation_Report.Size = New System.Drawing.Size(213, 22)
        Me.Bank_Reconciliation_Report.Text = "Bank Reconciliation Report"
        '
        'Branchwise_Trial_Balance
        '
        Me.Branchwise_Trial_Balance.BackColor = System.Drawing.SystemColors.Control
        Me.Branchwise_Trial_Balance.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Branchwise_Trial_Balance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Branchwise_Trial_Balance.Name = "Branchwise_Trial_Balance"
        Me.Branchwise_Trial_Balance.Size = New System.Drawing.Size(213, 22)
        Me.Branchwise_Trial_Balance.Text = "Branchwise Trial Balance"
        '
        'Passbook
        '
        Me.Passbook.Name = "Passbook"
        Me.Passbook.Size = New System.Drawing.Size(213, 22)
        Me.Passbook.Text = "Bank Pass Book"
        '
        'Cash_Flow
        '
        Me.Cash_Flow.BackColor = System.Drawing.SystemColors.Control
        Me.Cash_Flow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Cash_Flow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cash_Flow.Name = "Cash_Flow"
        Me.Cash_Flow.Size = New System.Drawing.Size(213, 22)
        Me.Cash_Flow.Text = "Cash Flow"
        '
        'Fund_Flow
        '
        Me.Fund_Flow.Name = "Fund_Flow"
        Me.Fund_Flow.Size = New System.Drawing.Size(213, 22)
        Me.Fund_Flow.Text = "Fund Flow"
        '
        'Schedules
        '
        Me.Schedules.BackColor = System.Drawing.SystemColors.Control
        Me.Schedules.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Schedules.Name = "Schedules"
        Me.Schedules.Size = New System.Drawing.Size(213, 22)
        Me.Schedules.Text = "Schedules"
        '
        'Transaction_List
        '
        Me.Transaction_List.BackColor = System.Drawing.SystemColors.Control
        Me.Transaction_List.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Transaction_List.Name = "Transaction_List"
        Me.Transaction_List.Size = New System.Drawing.Size(213, 22)
        Me.Transaction_List.Text = "Transaction List"
        '
        'Interest_Calculation
        '
        Me.Interest_Calculation.Name = "Interest_Calculation"
        Me.Interest_Calculation.Size = New System.Drawing.Size(213, 22)
        Me.Interest_Calculation.Text = "Interest Calculation"
        '
        'AcSales_Register
        '
        Me.AcSales_Register.Name = "AcSales_Register"
        Me.AcSales_Register.Size = New System.Drawing.Size(213, 22)
        Me.AcSales_Register.Text = "Sales Register"
        '
        'AcSales_Return_Register
        '
        Me.AcSales_Return_Register.Name = "AcSales_Return_Register"
        Me.AcSales_Return_Register.Size = New System.Drawing.Size(213, 22)
        Me.AcSales_Return_Register.Text = "Sales Return Register"
        '
        'Ac_Purchase_Register
        '
        Me.Ac_Purchase_Register.Name = "Ac_Purchase_Register"
        Me.Ac_Purchase_Register.Size = New System.Drawing.Size(213, 22)
        Me.Ac_Purchase_Register.Text = "Purchase Register"
        '
        'AcPurchase_Return_Register
        '
        Me.AcPurchase_Return_Register.Name = "AcPurchase_Return_Register"
        Me.AcPurchase_Return_Register.Size = New System.Drawing.Size(213, 22)
        Me.AcPurchase_Return_Register.Text = "Purchase Return Register"
        '
        'Narration_Ledger
        '
        Me.Narration_Ledger.Name = "Narration_Ledger"
        Me.Narration_Ledger.Size = New System.Drawing.Size(213, 22)
        Me.Narration_Ledger.Text = "Narration Ledger"
        '
        'Account_Extract
        '
        Me.Account_Extract.Name = "Account_Extract"
        Me.Account_Extract.Size = New System.Drawing.Size(213, 22)
        Me.Account_Extract.Text = "Account Extract"
        '
        'Interest_Statement
        '
        Me.Interest_Statement.Name = "Interest_Statement"
        Me.Interest_Statement.Size = New System.Drawing.Size(213, 22)
        Me.Interest_Statement.Text = "Interest Statement"
        '
        'ToolsMenu
        '
        Me.ToolsMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ToolsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Unit_Selection, Me.Change_Password, Me.Balance_Transfer, Me.Product_Info, Me.Entry_Period_Settings, Me.Barcode_Format, Me.Barcode_Print, Me.Ledger_Closing, Me.PDT_Conversion, Me.Stock_Difference_List})
        Me.ToolsMenu.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolsMenu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolsMenu.Name = "ToolsMenu"
        Me.ToolsMenu.Size = New System.Drawing.Size(46, 22)
        Me.ToolsMenu.Text = "&Tools"
        '
        'Unit_Selection
        '
        Me.Unit_Selection.BackColor = System.Drawing.SystemColors.Control
        Me.Unit_Selection.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Unit_Selection.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Unit_Selection.Name = "Unit_Selection"
        Me.Unit_Selection.Size = New System.Drawing.Size(181, 22)
        Me.Unit_Selection.Text = "Unit Selection"
        '
        'Change_Password
        '
        Me.Change_Password.BackColor = System.Drawing.SystemColors.Control
        Me.Change_Password.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Change_Password.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Change_Password.Name = "Change_Password"
        Me.Change_Password.Size = New System.Drawing.Size(181, 22)
        Me.Change_Password.Text = "Change Password"
        '
        'Balance_Transfer
        '
        Me.Balance_Transfer.BackColor = System.Drawing.SystemColors.Control
        Me.Balance_Transfer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Balance_Transfer.Name = "Balance_Transfer"
        Me.Balance_Transfer.Size = New System.Drawing.Size(181, 22)
        Me.Balance_Transfer.Text = "Balance Transfer"
        '
        'Product_Info
        '
        Me.Product_Info.Name = "Product_Info"
        Me.Product_Info.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.Product_Info.Size = New System.Drawing.Size(181, 22)
        Me.Product_Info.Text = "&Product Info"
        '
        'Entry_Period_Settings
        '
        Me.Entry_Period_Settings.Name = "Entry_Period_Settings"
        Me.Entry_Period_Settings.Size = New System.Drawing.Size(181, 22)
        Me.Entry_Period_Settings.Text = "Entry Period Settings"
        '
        'Barcode_Format
        '
        Me.Barcode_Format.Name = "Barcode_Format"
        Me.Barcode_Format.Size = New System.Drawing.Size(181, 22)
        Me.Barcode_Format.Text = "Barcode Format"
        '
        'Barcode_Print
        '
        Me.Barcode_Print.Name = "Barcode_Print"
        Me.Barcode_Print.Size = New System.Drawing.Size(181, 22)
        Me.Barcode_Print.Text = "Barcode Print"
        '
        'Ledger_Closing
        '
        Me.Ledger_Closing.Name = "Ledger_Closing"
        Me.Ledger_Closing.Size = New System.Drawing.Size(181, 22)
        Me.Ledger_Closing.Text = "Ledger Closing"
        '
        'PDT_Conversion
        '
        Me.PDT_Conversion.Name = "PDT_Conversion"
        Me.PDT_Conversion.Size = New System.Drawing.Size(181, 22)
        Me.PDT_Conversion.Text = "PDT Conversion"
        '
        'Stock_Difference_List
        '
        Me.Stock_Difference_List.Name = "Stock_Difference_List"
        Me.Stock_Difference_List.Size = New System.Drawing.Size(181, 22)
        Me.Stock_Difference_List.Text = "Stock Difference List"
        '
        'InventoryMenu
        '
        Me.InventoryMenu.BackColor = System.Drawing.SystemColors.Control
        Me.InventoryMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Product_Master, Me.Company_Master, Me.Product_Groups, Me.Sub_Category, Me.Sub_Groups, Me.Tax_Details, Me.Sales_Man_Details, Me.GRN_Entry, Me.Billing, Me.Branch_Transfer, Me.DC, Me.DcReturn, Me.DctoInv, Me.BillCancelToolStripMenuItem, Me.BillCopyToolStripMenuItem, Me.PurchaseReturnToolStripMenuItem, Me.StockAdjustmentToolStripMenuItem, Me.SalesReturnToolStripMenuItem, Me.ComboPackEntryToolStripMenuItem, Me.ReorderingToolStripMenuItem, Me.Transfer_Bill_Copy, Me.Transfer_Bill_Cancel, Me.Branch_Request, Me.Quotation, Me.QuotStatus, Me.LPO, Me.Pack_Change, Me.Rate_Contract, Me.RateChange, Me.BillEdit, Me.Minus_Adjustment})
        Me.InventoryMenu.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InventoryMenu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.InventoryMenu.Name = "InventoryMenu"
        Me.InventoryMenu.Size = New System.Drawing.Size(67, 22)
        Me.InventoryMenu.Text = "Inventory"
        '
        'Product_Master
        '
        Me.Product_Master.BackColor = System.Drawing.SystemColors.Control
        Me.Product_Master.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Product_Master.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Product_Master.Name = "Product_Master"
        Me.Product_Master.Size = New System.Drawing.Size(188, 22)
        Me.Product_Master.Text = "Product Master"
        '
        'Company_Master
        '
        Me.Company_Master.BackColor = System.Drawing.SystemColors.Control
        Me.Company_Master.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Company_Master.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Company_Master.Name = "Company_Master"
        Me.Company_Master.Size = New System.Drawing.Size(188, 22)
        Me.Company_Master.Text = "Company Master"
        '
        'Product_Groups
        '
        Me.Product_Groups.BackColor = System.Drawing.SystemColors.Control
        Me.Product_Groups.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Product_Groups.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Product_Groups.Name = "Product_Groups"
        Me.Product_Groups.Size = New System.Drawing.Size(188, 22)
        Me.Product_Groups.Text = "Product Groups"
        '
        'Sub_Category
        '
        Me.Sub_Category.Name = "Sub_Category"
        Me.Sub_Category.Size = New System.Drawing.Size(188, 22)
        Me.Sub_Category.Text = "Substitute"
        '
        'Sub_Groups
        '
        Me.Sub_Groups.BackColor = System.Drawing.SystemColors.Control
        Me.Sub_Groups.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Sub_Groups.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Sub_Groups.Name = "Sub_Groups"
        Me.Sub_Groups.Size = New System.Drawing.Size(188, 22)
        Me.Sub_Groups.Text = "Sub Groups"
        '
        'Tax_Details
        '
        Me.Tax_Details.BackColor = System.Drawing.SystemColors.Control
        Me.Tax_Details.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Tax_Details.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Tax_Details.Name = "Tax_Details"
        Me.Tax_Details.Size = New System.Drawing.Size(188, 22)
        Me.Tax_Details.Text = "Tax Details"
        '
        'Sales_Man_Details
        '
        Me.Sales_Man_Details.Name = "Sales_Man_Details"
        Me.Sales_Man_Details.Size = New System.Drawing.Size(188, 22)
        Me.Sales_Man_Details.Text = "Sales Man Details"
        '
        'GRN_Entry
        '
        Me.GRN_Entry.BackColor = System.Drawing.SystemColors.Control
        Me.GRN_Entry.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GRN_Entry.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GRN_Entry.Name = "GRN_Entry"
        Me.GRN_Entry.Size = New System.Drawing.Size(188, 22)
        Me.GRN_Entry.Text = "GRN Entry"
        '
        'Billing
        '
        Me.Billing.BackColor = System.Drawing.SystemColors.Control
        Me.Billing.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Billing.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Billing.Name = "Billing"
        Me.Billing.Size = New System.Drawing.Size(188, 22)
        Me.Billing.Text = "Billing"
        '
        'Branch_Transfer
        '
        Me.Branch_Transfer.Name = "Branch_Transfer"
        Me.Branch_Transfer.Size = New System.Drawing.Size(188, 22)
        Me.Branch_Transfer.Text = "Branch Transfer"
        '
        'DC
        '
        Me.DC.Name = "DC"
        Me.DC.Size = New System.Drawing.Size(188, 22)
        Me.DC.Text = "DC"
        '
        'DcReturn
        '
        Me.DcReturn.Name = "DcReturn"
        Me.DcReturn.Size = New System.Drawing.Size(188, 22)
        Me.DcReturn.Text = "DC Return"
        '
        'DctoInv
        '
        Me.DctoInv.Name = "DctoInv"
        Me.DctoInv.Size = New System.Drawing.Size(188, 22)
        Me.DctoInv.Text = "DC To Invoice"
        '
        'BillCancelToolStripMenuItem
        '
        Me.BillCancelToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.BillCancelToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BillCancelToolStripMenuItem.Name = "BillCancelToolStripMenuItem"
        Me.BillCancelToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.BillCancelToolStripMenuItem.Text = "Bill Cancel"
        '
        'BillCopyToolStripMenuItem
        '
        Me.BillCopyToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.BillCopyToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BillCopyToolStripMenuItem.Name = "BillCopyToolStripMenuItem"
        Me.BillCopyToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.BillCopyToolStripMenuItem.Text = "Bill Copy"
        '
        'PurchaseReturnToolStripMenuItem
        '
        Me.PurchaseReturnToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.PurchaseReturnToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PurchaseReturnToolStripMenuItem.Name = "PurchaseReturnToolStripMenuItem"
        Me.PurchaseReturnToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.PurchaseReturnToolStripMenuItem.Text = "Purchase Return"
        '
        'StockAdjustmentToolStripMenuItem
        '
        Me.StockAdjustmentToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.StockAdjustmentToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.StockAdjustmentToolStripMenuItem.Name = "StockAdjustmentToolStripMenuItem"
        Me.StockAdjustmentToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.StockAdjustmentToolStripMenuItem.Text = "Stock Adjustment"
        '
        'SalesReturnToolStripMenuItem
        '
        Me.SalesReturnToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.SalesReturnToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SalesReturnToolStripMenuItem.Name = "SalesReturnToolStripMenuItem"
        Me.SalesReturnToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.SalesReturnToolStripMenuItem.Text = "Sales Return"
        '
        'ComboPackEntryToolStripMenuItem
        '
        Me.ComboPackEntryToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.ComboPackEntryToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ComboPackEntryToolStripMenuItem.Name = "ComboPackEntryToolStripMenuItem"
        Me.ComboPackEntryToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.ComboPackEntryToolStripMenuItem.Text = "Combo Pack Entry"
        '
        'ReorderingToolStripMenuItem
        '
        Me.ReorderingToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.ReorderingToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ReorderingToolStripMenuItem.Name = "ReorderingToolStripMenuItem"
        Me.ReorderingToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.ReorderingToolStripMenuItem.Text = "Branch Indent"
        '
        'Transfer_Bill_Copy
        '
        Me.Transfer_Bill_Copy.BackColor = System.Drawing.SystemColors.Control
        Me.Transfer_Bill_Copy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Transfer_Bill_Copy.Name = "Transfer_Bill_Copy"
        Me.Transfer_Bill_Copy.Size = New System.Drawing.Size(188, 22)
        Me.Transfer_Bill_Copy.Text = "Transfer Bill Copy"
        '
        'Transfer_Bill_Cancel
        '
        Me.Transfer_Bill_Cancel.BackColor = System.Drawing.SystemColors.Control
        Me.Transfer_Bill_Cancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Transfer_Bill_Cancel.Name = "Transfer_Bill_Cancel"
        Me.Transfer_Bill_Cancel.Size = New System.Drawing.Size(188, 22)
        Me.Transfer_Bill_Cancel.Text = "Transfer Bill Cancel"
        '
        'Branch_Request
        '
        Me.Branch_Request.BackColor = System.Drawing.SystemColors.Control
        Me.Branch_Request.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Branch_Request.Name = "Branch_Request"
        Me.Branch_Request.Size = New System.Drawing.Size(188, 22)
        Me.Branch_Request.Text = "Branch Request"
        '
        'Quotation
        '
        Me.Quotation.Name = "Quotation"
        Me.Quotation.Size = New System.Drawing.Size(188, 22)
        Me.Quotation.Text = "Quotation"
        '
        'QuotStatus
        '
        Me.QuotStatus.Name = "QuotStatus"
        Me.QuotStatus.Size = New System.Drawing.Size(188, 22)
        Me.QuotStatus.Text = "Quotation Status"
        '
        'LPO
        '
        Me.LPO.Name = "LPO"
        Me.LPO.Size = New System.Drawing.Size(188, 22)
        Me.LPO.Text = "LPO"
        '
        'Pack_Change
        '
        Me.Pack_Change.Name = "Pack_Change"
        Me.Pack_Change.Size = New System.Drawing.Size(188, 22)
        Me.Pack_Change.Text = "Pack Change"
        '
        'Rate_Contract
        '
        Me.Rate_Contract.Name = "Rate_Contract"
        Me.Rate_Contract.Size = New System.Drawing.Size(188, 22)
        Me.Rate_Contract.Text = "Rate Contract"
        '
        'RateChange
        '
        Me.RateChange.Name = "RateChange"
        Me.RateChange.Size = New System.Drawing.Size(188, 22)
        Me.RateChange.Text = "Rate and Rack Update"
        '
        'BillEdit
        '
        Me.BillEdit.Name = "BillEdit"
        Me.BillEdit.Size = New System.Drawing.Size(188, 22)
        Me.BillEdit.Text = "Bill Edit"
        '
        'Minus_Adjustment
        '
        Me.Minus_Adjustment.Name = "Minus_Adjustment"
        Me.Minus_Adjustment.Size = New System.Drawing.Size(188, 22)
        Me.Minus_Adjustment.Text = "Minus Adjustment"
        '
        'DeliveryDispatch
        '
        Me.DeliveryDispatch.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Delivery_Master, Me.Delivery_Entry, Me.Location_Master, Me.Location_Issue, Me.Location_Return, Me.IssueForRentToolStripMenuItem, Me.RentalReturnToolStripMenuItem})
        Me.DeliveryDispatch.Name = "DeliveryDispatch"
        Me.DeliveryDispatch.Size = New System.Drawing.Size(112, 22)
        Me.DeliveryDispatch.Text = "Delivery/Dispatch"
        '
        'Delivery_Master
        '
        Me.Delivery_Master.Image = CType(resources.GetObject("Delivery_Master.Image"), System.Drawing.Image)
        Me.Delivery_Master.Name = "Delivery_Master"
        Me.Delivery_Master.Size = New System.Drawing.Size(159, 22)
        Me.Delivery_Master.Text = "Delivery Master"
        '
        'Delivery_Entry
        '
        Me.Delivery_Entry.Image = CType(resources.GetObject("Delivery_Entry.Image"), System.Drawing.Image)
        Me.Delivery_Entry.Name = "Delivery_Entry"
        Me.Delivery_Entry.Size = New System.Drawing.Size(159, 22)
        Me.Delivery_Entry.Text = "Delivery Entry"
        '
        'Location_Master
        '
        Me.Location_Master.Name = "Location_Master"
        Me.Location_Master.Size = New System.Drawing.Size(159, 22)
        Me.Location_Master.Text = "Location Master"
        '
        'Location_Issue
        '
        Me.Location_Issue.Name = "Location_Issue"
        Me.Location_Issue.Size = New System.Drawing.Size(159, 22)
        Me.Location_Issue.Text = "Location Issue"
        '
        'Location_Return
        '
        Me.Location_Return.Name = "Location_Return"
        Me.Location_Return.Size = New System.Drawing.Size(159, 22)
        Me.Location_Return.Text = "Location Return"
        '
        'IssueForRentToolStripMenuItem
        '
        Me.IssueForRentToolStripMenuItem.Name = "IssueForRentToolStripMenuItem"
        Me.IssueForRentToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.IssueForRentToolStripMenuItem.Text = "Rental Issue"
        '
        'RentalReturnToolStripMenuItem
        '
        Me.RentalReturnToolStripMenuItem.Name = "RentalReturnToolStripMenuItem"
        Me.RentalReturnToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.RentalReturnToolStripMenuItem.Text = "Rental Return"
        '
        'InventoryReports
        '
        Me.InventoryReports.BackColor = System.Drawing.SystemColors.Control
        Me.InventoryReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Master_List, Me.ComboList, Me.SubList, Me.Stock_Statement, Me.StkLed, Me.Comboledger, Me.Brstock, Me.Datewise_GP, Me.Productwise_GP, Me.Bill_Wise_GP, Me.Cancelled_Bills, Me.Dept_Wise_Sales, Me.PendingDc, Me.dcreg, Me.DC_Register_Detailed, Me.Purchase_Register, Me.Purchase_Return_Register, Me.Sales_Register, Me.Sales_Return_Register, Me.SalesSummaryToolStripMenuItem, Me.Sales_Man_Wise_Details, Me.BillWiseSalesToolStripMenuItem, Me.ProductInfoToolStripMenuItem, Me.Expiry_List, Me.Bill_Wise_Purchase, Me.Quotation_Register, Me.Quotation_Register_Detailed, Me.Adhoc_Pending_Register, Me.Customer_Wise_Sales, Me.Transfer_Register, Me.Transfer_Register_Detailed, Me.Non_Moving_Items, Me.Rep_Wise_Customer_Wise_Product_WiseSales, Me.Month_Wise_Sales, Me.Customer_Wise_GP, Me.Productwise_Customerwise_Monthwise_Sales, Me.Updated_PDT_Stock_Report})
        Me.InventoryReports.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InventoryReports.ForeColor = System.Drawing.SystemColors.ControlText
        Me.InventoryReports.Name = "InventoryReports"
        Me.InventoryReports.Size = New System.Drawing.Size(110, 22)
        Me.InventoryReports.Text = "Inventory Reports"
        '
        'Master_List
        '
        Me.Master_List.BackColor = System.Drawing.SystemColors.Control
        Me.Master_List.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Master_List.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Item_List, Me.Customer_List, Me.Supplier_List, Me.Company_List})
        Me.Master_List.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Master_List.Name = "Master_List"
        Me.Master_List.Size = New System.Drawing.Size(302, 22)
        Me.Master_List.Text = "Master List"
        '
        'Item_List
        '
        Me.Item_List.Name = "Item_List"
        Me.Item_List.Size = New System.Drawing.Size(239, 22)
        Me.Item_List.Text = "Item List"
        '
        'Customer_List
        '
        Me.Customer_List.Name = "Customer_List"
        Me.Customer_List.Size = New System.Drawing.Size(239, 22)
        Me.Customer_List.Text = "Customer List"
        '
        'Supplier_List
        '
        Me.Supplier_List.Name = "Supplier_List"
        Me.Supplier_List.Size = New System.Drawing.Size(239, 22)
        Me.Supplier_List.Text = "Supplier List"
        '
        'Company_List
        '
        Me.Company_List.Name = "Company_List"
        Me.Company_List.Size = New System.Drawing.Size(239, 22)
        Me.Company_List.Text = "Company/Group/Sub Group List"
        '
        'ComboList
        '
        Me.ComboList.Name = "ComboList"
        Me.ComboList.Size = New System.Drawing.Size(302, 22)
        Me.ComboList.Text = "Combo List"
        '
        'SubList
        '
        Me.SubList.Name = "SubList"
        Me.SubList.Size = New System.Drawing.Size(302, 22)
        Me.SubList.Text = "Substitute List"
        '
        'Stock_Statement
        '
        Me.Stock_Statement.BackColor = System.Drawing.SystemColors.Control
        Me.Stock_Statement.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Stock_Statement.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Stock_Statement.Name = "Stock_Statement"
        Me.Stock_Statement.Size = New System.Drawing.Size(302, 22)
        Me.Stock_Statement.Text = "Stock Statement"
        '
        'StkLed
        '
        Me.StkLed.Name = "StkLed"
        Me.StkLed.Size = New System.Drawing.Size(302, 22)
        Me.StkLed.Text = "Stock Ledger"
        '
        'Comboledger
        '
        Me.Comboledger.Name = "Comboledger"
        Me.Comboledger.Size = New System.Drawing.Size(302, 22)
        Me.Comboledger.Text = "Combo Ledger"
        '
        'Brstock
        '
        Me.Brstock.Name = "Brstock"
        Me.Brstock.Size = New System.Drawing.Size(302, 22)
        Me.Brstock.Text = "Branch Wise Stock"
        '
        'Datewise_GP
        '
        Me.Datewise_GP.BackColor = System.Drawing.SystemColors.Control
        Me.Datewise_GP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Datewise_GP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Datewise_GP.Name = "Datewise_GP"
        Me.Datewise_GP.Size = New System.Drawing.Size(302, 22)
        Me.Datewise_GP.Text = "Datewise GP"
        '
        'Productwise_GP
        '
        Me.Productwise_GP.BackColor = System.Drawing.SystemColors.Control
        Me.Productwise_GP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Productwise_GP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Productwise_GP.Name = "Productwise_GP"
        Me.Productwise_GP.Size = New System.Drawing.Size(302, 22)
        Me.Productwise_GP.Text = "Productwise GP"
        '
        'Bill_Wise_GP
        '
        Me.Bill_Wise_GP.Name = "Bill_Wise_GP"
        Me.Bill_Wise_GP.Size = New System.Drawing.Size(302, 22)
        Me.Bill_Wise_GP.Text = "Bill Wise GP"
        '
        'Cancelled_Bills
        '
        Me.Cancelled_Bills.BackColor = System.Drawing.SystemColors.Control
        Me.Cancelled_Bills.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Cancelled_Bills.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cancelled_Bills.Name = "Cancelled_Bills"
        Me.Cancelled_Bills.Size = New System.Drawing.Size(302, 22)
        Me.Cancelled_Bills.Text = "Cancelled Bills"
        '
        'Dept_Wise_Sales
        '
        Me.Dept_Wise_Sales.BackColor = System.Drawing.SystemColors.Control
        Me.Dept_Wise_Sales.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Dept_Wise_Sales.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Dept_Wise_Sales.Name = "Dept_Wise_Sales"
        Me.Dept_Wise_Sales.Size = New System.Drawing.Size(302, 22)
        Me.Dept_Wise_Sales.Text = "Dept Wise Sales"
        Me.Dept_Wise_Sales.Visible = False
        '
        'PendingDc
        '
        Me.PendingDc.Name = "PendingDc"
        Me.PendingDc.Size = New System.Drawing.Size(302, 22)
        Me.PendingDc.Text = "Pending Dc"
        '
        'dcreg
        '
        Me.dcreg.Name = "dcreg"
        Me.dcreg.Size = New System.Drawing.Size(302, 22)
        Me.dcreg.Text = "DC Register"
        '
        'DC_Register_Detailed
        '
        Me.DC_Register_Detailed.Name = "DC_Register_Detailed"
        Me.DC_Register_Detailed.Size = New System.Drawing.Size(302, 22)
        Me.DC_Register_Detailed.Text = "DC Register Detailed"
        '
        'Purchase_Register
        '
        Me.Purchase_Register.BackColor = System.Drawing.SystemColors.Control
        Me.Purchase_Register.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Purchase_Register.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Purchase_Register.Name = "Purchase_Register"
        Me.Purchase_Register.Size = New System.Drawing.Size(302, 22)
        Me.Purchase_Register.Text = "Purchase Register"
        '
        'Purchase_Return_Register
        '
        Me.Purchase_Return_Register.Name = "Purchase_Return_Register"
        Me.Purchase_Return_Register.Size = New System.Drawing.Size(302, 22)
        Me.Purchase_Return_Register.Text = "Purchase Return Register"
        '
        'Sales_Register
        '
        Me.Sales_Register.BackColor = System.Drawing.SystemColors.Control
        Me.Sales_Register.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Sales_Register.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Sales_Register.Name = "Sales_Register"
        Me.Sales_Register.Size = New System.Drawing.Size(302, 22)
        Me.Sales_Register.Text = "Sales Register"
        '
        'Sales_Return_Register
        '
        Me.Sales_Return_Register.BackColor = System.Drawing.SystemColors.Control
        Me.Sales_Return_Register.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Sales_Return_Register.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Sales_Return_Register.Name = "Sales_Return_Register"
        Me.Sales_Return_Register.Size = New System.Drawing.Size(302, 22)
        Me.Sales_Return_Register.Text = "Sales Return Register"
        '
        'SalesSummaryToolStripMenuItem
        '
        Me.SalesSummaryToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.SalesSummaryToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SalesSummaryToolStripMenuItem.Name = "SalesSummaryToolStripMenuItem"
        Me.SalesSummaryToolStripMenuItem.Size = New System.Drawing.Size(302, 22)
        Me.SalesSummaryToolStripMenuItem.Text = "Sales Summary"
        '
        'Sales_Man_Wise_Details
        '
        Me.Sales_Man_Wise_Details.BackColor = System.Drawing.SystemColors.Control
        Me.Sales_Man_Wise_Details.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Sales_Man_Wise_Details.Name = "Sales_Man_Wise_Details"
        Me.Sales_Man_Wise_Details.Size = New System.Drawing.Size(302, 22)
        Me.Sales_Man_Wise_Details.Text = "Sales Man Wise Sales"
        '
        'BillWiseSalesToolStripMenuItem
        '
        Me.BillWiseSalesToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.BillWiseSalesToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BillWiseSalesToolStripMenuItem.Name = "BillWiseSalesToolStripMenuItem"
        Me.BillWiseSalesToolStripMenuItem.Size = New System.Drawing.Size(302, 22)
        Me.BillWiseSalesToolStripMenuItem.Text = "Bill Wise Sales "
        '
        'ProductInfoToolStripMenuItem
        '
        Me.ProductInfoToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.ProductInfoToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ProductInfoToolStripMenuItem.Name = "ProductInfoToolStripMenuItem"
        Me.ProductInfoToolStripMenuItem.Size = New System.Drawing.Size(302, 22)
        Me.ProductInfoToolStripMenuItem.Text = "Product Info"
        '
        'Expiry_List
        '
        Me.Expiry_List.BackColor = System.Drawing.SystemColors.Control
        Me.Expiry_List.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Expiry_List.Name = "Expiry_List"
        Me.Expiry_List.Size = New System.Drawing.Size(302, 22)
        Me.Expiry_List.Text = "Expiry List"
        '
        'Bill_Wise_Purchase
        '
        Me.Bill_Wise_Purchase.Name = "Bill_Wise_Purchase"
        Me.Bill_Wise_Purchase.Size = New System.Drawing.Size(302, 22)
        Me.Bill_Wise_Purchase.Text = "Bill Wise Purchase"
        '
        'Quotation_Register
        '
        Me.Quotation_Register.Name = "Quotation_Register"
        Me.Quotation_Register.Size = New System.Drawing.Size(302, 22)
        Me.Quotation_Register.Text = "Quotation Register"
        '
        'Quotation_Register_Detailed
        '
        Me.Quotation_Register_Detailed.Name = "Quotation_Register_Detailed"
        Me.Quotation_Register_Detailed.Size = New System.Drawing.Size(302, 22)
        Me.Quotation_Register_Detailed.Text = "Quotation Register Detailed"
        '
        'Adhoc_Pending_Register
        '
        Me.Adhoc_Pending_Register.Name = "Adhoc_Pending_Register"
        Me.Adhoc_Pending_Register.Size = New System.Drawing.Size(302, 22)
        Me.Adhoc_Pending_Register.Text = "Adhoc Pending Register"
        '
        'Customer_Wise_Sales
        '
        Me.Customer_Wise_Sales.Name = "Customer_Wise_Sales"
        Me.Customer_Wise_Sales.Size = New System.Drawing.Size(302, 22)
        Me.Customer_Wise_Sales.Text = "Customer Wise Sales"
        '
        'Transfer_Register
        '
        Me.Transfer_Register.Name = "Transfer_Register"
        Me.Transfer_Register.Size = New System.Drawing.Size(302, 22)
        Me.Transfer_Register.Text = "Transfer Register"
        '
        'Transfer_Register_Detailed
        '
        Me.Transfer_Register_Detailed.Name = "Transfer_Register_Detailed"
        Me.Transfer_Register_Detailed.Size = New System.Drawing.Size(302, 22)
        Me.Transfer_Register_Detailed.Text = "Transfer Register Detailed"
        '
        'Non_Moving_Items
        '
        Me.Non_Moving_Items.Name = "Non_Moving_Items"
        Me.Non_Moving_Items.Size = New System.Drawing.Size(302, 22)
        Me.Non_Moving_Items.Text = "Non Moving Items"
        '
        'Rep_Wise_Customer_Wise_Product_WiseSales
        '
        Me.Rep_Wise_Customer_Wise_Product_WiseSales.Name = "Rep_Wise_Customer_Wise_Product_WiseSales"
        Me.Rep_Wise_Customer_Wise_Product_WiseSales.Size = New System.Drawing.Size(302, 22)
        Me.Rep_Wise_Customer_Wise_Product_WiseSales.Text = "Rep Wise Customer Wise Product Wise Sales"
        '
        'Month_Wise_Sales
        '
        Me.Month_Wise_Sales.Name = "Month_Wise_Sales"
        Me.Month_Wise_Sales.Size = New System.Drawing.Size(302, 22)
        Me.Month_Wise_Sales.Text = "Month Wise Sales"
        '
        'Customer_Wise_GP
        '
        Me.Customer_Wise_GP.Name = "Customer_Wise_GP"
        Me.Customer_Wise_GP.Size = New System.Drawing.Size(302, 22)
        Me.Customer_Wise_GP.Text = "Customer Wise GP"
        '
        'Productwise_Customerwise_Monthwise_Sales
        '
        Me.Productwise_Customerwise_Monthwise_Sales.Name = "Productwise_Customerwise_Monthwise_Sales"
        Me.Productwise_Customerwise_Monthwise_Sales.Size = New System.Drawing.Size(302, 22)
        Me.Productwise_Customerwise_Monthwise_Sales.Text = "Productwise Customerwise Monthwise Sales"
        '
        'Updated_PDT_Stock_Report
        '
        Me.Updated_PDT_Stock_Report.Name = "Updated_PDT_Stock_Report"
        Me.Updated_PDT_Stock_Report.Size = New System.Drawing.Size(302, 22)
        Me.Updated_PDT_Stock_Report.Text = "Updated PDT Stock Report"
        '
        'DashBoard
        '
        Me.DashBoard.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IncomeExpenditureProfitToolStripMenuItem})
        Me.DashBoard.Name = "DashBoard"
        Me.DashBoard.Size = New System.Drawing.Size(79, 22)
        Me.DashBoard.Text = "Dash Board"
        '
        'IncomeExpenditureProfitToolStripMenuItem
        '
        Me.IncomeExpenditureProfitToolStripMenuItem.Name = "IncomeExpenditureProfitToolStripMenuItem"
        Me.IncomeExpenditureProfitToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.IncomeExpenditureProfitToolStripMenuItem.Text = "Income-Expenditure-Profit"
        '
        'Job_Work
        '
        Me.Job_Work.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JobInwardToolStripMenuItem, Me.ProductionToolStripMenuItem, Me.JobOutwardToolStripMenuItem, Me.JobToolStripMenuItem, Me.Job_Import_Stock_In, Me.Job_Import_Stock_Out})
        Me.Job_Work.Name = "Job_Work"
        Me.Job_Work.Size = New System.Drawing.Size(68, 22)
        Me.Job_Work.Text = "Job Work"
        '
        'JobInwardToolStripMenuItem
        '
        Me.JobInwardToolStripMenuItem.Name = "JobInwardToolStripMenuItem"
        Me.JobInwardToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.JobInwardToolStripMenuItem.Text = "Job Inward"
        '
        'ProductionToolStripMenuItem
        '
        Me.ProductionToolStripMenuItem.Name = "ProductionToolStripMenuItem"
        Me.ProductionToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.ProductionToolStripMenuItem.Text = "Production"
        '
        'JobOutwardToolStripMenuItem
        '
        Me.JobOutwardToolStripMenuItem.Name = "JobOutwardToolStripMenuItem"
        Me.JobOutwardToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.JobOutwardToolStripMenuItem.Text = "Job Outward"
        '
        'JobToolStripMenuItem
        '
        Me.JobToolStripMenuItem.Name = "JobToolStripMenuItem"
        Me.JobToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.JobToolStripMenuItem.Text = "Job Stock Statement"
        '
        'Job_Import_Stock_In
        '
        Me.Job_Import_Stock_In.Name = "Job_Import_Stock_In"
        Me.Job_Import_Stock_In.Size = New System.Drawing.Size(186, 22)
        Me.Job_Import_Stock_In.Text = "Job Import Stock In"
        '
        'Job_Import_Stock_Out
        '
        Me.Job_Import_Stock_Out.Name = "Job_Import_Stock_Out"
        Me.Job_Import_Stock_Out.Size = New System.Drawing.Size(186, 22)
        Me.Job_Import_Stock_Out.Text = "Job Import Stock Out"
        '
        'ChequeMnu
        '
        Me.ChequeMnu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PDC_Setting, Me.PDC_In, Me.PDC_Out, Me.PDC_IN_Register, Me.PDC_Out_Register, Me.PDC_Realisation})
        Me.ChequeMnu.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChequeMnu.ForeColor = System.Drawing.Color.Black
        Me.ChequeMnu.Name = "ChequeMnu"
        Me.ChequeMnu.Size = New System.Drawing.Size(44, 22)
        Me.ChequeMnu.Text = "PDC"
        '
        'PDC_Setting
        '
        Me.PDC_Setting.BackColor = System.Drawing.SystemColors.Control
        Me.PDC_Setting.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PDC_Setting.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PDC_Setting.Name = "PDC_Setting"
        Me.PDC_Setting.Size = New System.Drawing.Size(177, 22)
        Me.PDC_Setting.Text = "PDC Setting"
        '
        'PDC_In
        '
        Me.PDC_In.Name = "PDC_In"
        Me.PDC_In.Size = New System.Drawing.Size(177, 22)
        Me.PDC_In.Text = "PDC In"
        '
        'PDC_Out
        '
        Me.PDC_Out.Name = "PDC_Out"
        Me.PDC_Out.Size = New System.Drawing.Size(177, 22)
        Me.PDC_Out.Text = "PDC Out"
        '
        'PDC_IN_Register
        '
        Me.PDC_IN_Register.Name = "PDC_IN_Register"
        Me.PDC_IN_Register.Size = New System.Drawing.Size(177, 22)
        Me.PDC_IN_Register.Text = "PDC IN Register"
        '
        'PDC_Out_Register
        '
        Me.PDC_Out_Register.Name = "PDC_Out_Register"
        Me.PDC_Out_Register.Size = New System.Drawing.Size(177, 22)
        Me.PDC_Out_Register.Text = "PDC Out Register"
        '
        'PDC_Realisation
        '
        Me.PDC_Realisation.Name = "PDC_Realisation"
        Me.PDC_Realisation.Size = New System.Drawing.Size(177, 22)
        Me.PDC_Realisation.Text = "PDC Realisation"
        '
        'WindowsMenu
        '
        Me.WindowsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewWindowToolStripMenuItem, Me.CascadeToolStripMenuItem, Me.TileVerticalToolStripMenuItem, Me.TileHorizontalToolStripMenuItem, Me.CloseAllToolStripMenuItem, Me.ArrangeIconsToolStripMenuItem})
        Me.WindowsMenu.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowsMenu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.WindowsMenu.Name = "WindowsMenu"
        Me.WindowsMenu.Size = New System.Drawing.Size(68, 22)
        Me.WindowsMenu.Text = "&Windows"
        '
        'NewWindowToolStripMenuItem
        '
        Me.NewWindowToolStripMenuItem.Name = "NewWindowToolStripMenuItem"
        Me.NewWindowToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.NewWindowToolStripMenuItem.Text = "&New Window"
        '
        'CascadeToolStripMenuItem
        '
        Me.CascadeToolStripMenuItem.Name = "CascadeToolStripMenuItem"
        Me.CascadeToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.CascadeToolStripMenuItem.Text = "&Cascade"
        '
        'TileVerticalToolStripMenuItem
        '
        Me.TileVerticalToolStripMenuItem.Name = "TileVerticalToolStripMenuItem"
        Me.TileVerticalToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.TileVerticalToolStripMenuItem.Text = "Tile &Vertical"
        '
        'TileHorizontalToolStripMenuItem
        '
        Me.TileHorizontalToolStripMenuItem.Name = "TileHorizontalToolStripMenuItem"
        Me.TileHorizontalToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.TileHorizontalToolStripMenuItem.Text = "Tile &Horizontal"
        '
        'CloseAllToolStripMenuItem
        '
        Me.CloseAllToolStripMenuItem.Name = "CloseAllToolStripMenuItem"
        Me.CloseAllToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.CloseAllToolStripMenuItem.Text = "C&lose All"
        '
        'ArrangeIconsToolStripMenuItem
        '
        Me.ArrangeIconsToolStripMenuItem.Name = "ArrangeIconsToolStripMenuItem"
        Me.ArrangeIconsToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.ArrangeIconsToolStripMenuItem.Text = "&Arrange Icons"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.IndexToolStripMenuItem, Me.SearchToolStripMenuItem, Me.ToolStripSeparator8, Me.AboutToolStripMenuItem, Me.DToolStripMenuItem})
        Me.HelpMenu.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpMenu.ForeColor = System.Drawing.Color.Gainsboro
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(49, 22)
        Me.HelpMenu.Text = "&Help"
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.ContentsToolStripMenuItem.Text = "&Contents"
        '
        'IndexToolStripMenuItem
        '
        Me.IndexToolStripMenuItem.Image = CType(resources.GetObject("IndexToolStripMenuItem.Image"), System.Drawing.Image)
        Me.IndexToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.IndexToolStripMenuItem.Name = "IndexToolStripMenuItem"
        Me.IndexToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.IndexToolStripMenuItem.Text = "&Index"
        '
        'SearchToolStripMenuItem
        '
        Me.SearchToolStripMenuItem.Image = CType(resources.GetObject("SearchToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SearchToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.SearchToolStripMenuItem.Name = "SearchToolStripMenuItem"
        Me.SearchToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.SearchToolStripMenuItem.Text = "&Search"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(181, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.AboutToolStripMenuItem.Text = "&About ..."
        '
        'DToolStripMenuItem
        '
        Me.DToolStripMenuItem.Name = "DToolStripMenuItem"
        Me.DToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.DToolStripMenuItem.Text = "D"
        '
        'ToolStrip
        '
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AremasToolStripButton, Me.OpenToolStripButton, Me.SaveToolStripButton, Me.ToolStripSeparator1, Me.PrintToolStripButton, Me.PrintPreviewToolStripButton, Me.ToolStripSeparator2, Me.HelpToolStripButton})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip.Size = New System.Drawing.Size(1067, 25)
        Me.ToolStrip.TabIndex = 6
        Me.ToolStrip.Text = "ToolStrip"
        '
        'AremasToolStripButton
        '
        Me.AremasToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AremasToolStripButton.Image = CType(resources.GetObject("AremasToolStripButton.Image"), System.Drawing.Image)
        Me.AremasToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.AremasToolStripButton.Name = "AremasToolStripButton"
        Me.AremasToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.AremasToolStripButton.Text = "New"
        Me.AremasToolStripButton.ToolTipText = "Area Master"
        '
        'OpenToolStripButton
        '
        Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenToolStripButton.Image = CType(resources.GetObject("OpenToolStripButton.Image"), System.Drawing.Image)
        Me.OpenToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        Me.OpenToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.OpenToolStripButton.Text = "Open"
        Me.OpenToolStripButton.ToolTipText = "Executive Master"
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveToolStripButton.Text = "Save"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'PrintToolStripButton
        '
        Me.PrintToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintToolStripButton.Image = CType(resources.GetObject("PrintToolStripButton.Image"), System.Drawing.Image)
        Me.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.PrintToolStripButton.Name = "PrintToolStripButton"
        Me.PrintToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PrintToolStripButton.Text = "Print"
        '
        'PrintPreviewToolStripButton
        '
        Me.PrintPreviewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintPreviewToolStripButton.Image = CType(resources.GetObject("PrintPreviewToolStripButton.Image"), System.Drawing.Image)
        Me.PrintPreviewToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.PrintPreviewToolStripButton.Name = "PrintPreviewToolStripButton"
        Me.PrintPreviewToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PrintPreviewToolStripButton.Text = "Print Preview"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.Image = CType(resources.GetObject("HelpToolStripButton.Image"), System.Drawing.Image)
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpToolStripButton.Text = "Help"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel, Me.ToolStripStatusLabel1, Me.LBLSTATUS2})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 478)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Padding = New System.Windows.Forms.Padding(0, 0, 1, 0)
        Me.StatusStrip.Size = New System.Drawing.Size(1067, 22)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "test"
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Size = New System.Drawing.Size(39, 17)
        Me.ToolStripStatusLabel.Text = "Status"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(22, 17)
        Me.ToolStripStatusLabel1.Text = "kts"
        '
        'LBLSTATUS2
        '
        Me.LBLSTATUS2.Name = "LBLSTATUS2"
        Me.LBLSTATUS2.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(23, 23)
        '
        'DbService1
        '
        Me.DbService1.Url = "http://localhost:64461/WebService.asmx"
        Me.DbService1.UseDefaultCredentials = True
        '
        'MainFormOLD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1067, 500)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Margin = New System.Windows.Forms.Padding(1)
        Me.Name = "MainFormOLD"
        Me.Text = "allaNia"
        Me.TransparencyKey = System.Drawing.Color.White
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
