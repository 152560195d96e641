Namespace allaNia
Partial Class Settings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtLinestobeprinted = New System.Windows.Forms.TextBox()
        Me.TxtTotalLines = New System.Windows.Forms.TextBox()
        Me.TxtPrinterName = New System.Windows.Forms.TextBox()
        Me.TxtTopMargin = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.CmbSalesSummary = New System.Windows.Forms.ComboBox()
        Me.ToggleSettings = New System.Windows.Forms.TabControl()
        Me.Printer = New System.Windows.Forms.TabPage()
        Me.CmbMultiVoucher = New System.Windows.Forms.ComboBox()
        Me.CmbSkipafterAC = New System.Windows.Forms.ComboBox()
        Me.CmbVouRef = New System.Windows.Forms.ComboBox()
        Me.CmbSkipafterGrou = New System.Windows.Forms.ComboBox()
        Me.CmbLineSpace = New System.Windows.Forms.ComboBox()
        Me.CmbCollectionsummary = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.General = New System.Windows.Forms.TabPage()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Cmbrepinbill = New System.Windows.Forms.ComboBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.CmbMrpColumn = New System.Windows.Forms.ComboBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.CmbMultiCost = New System.Windows.Forms.ComboBox()
        Me.TxtMaxDisamt = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TxtMaxcashdisper = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.CmbCdis = New System.Windows.Forms.ComboBox()
        Me.cmbBackdt = New System.Windows.Forms.ComboBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.CmbPartNo = New System.Windows.Forms.ComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.CmbQrcode = New System.Windows.Forms.ComboBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TxtRouoff = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Txtqtydec = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.CmbLL = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.CmbAdhoc = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.CmbClstk = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.CmbTax = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmbGod = New System.Windows.Forms.ComboBox()
        Me.TxtDefaultBranch = New System.Windows.Forms.TextBox()
        Me.TxtBackdays = New System.Windows.Forms.TextBox()
        Me.DtpAcEndDate = New System.Windows.Forms.DateTimePicker()
        Me.DtpAcStartDate = New System.Windows.Forms.DateTimePicker()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Lbldefltbranch = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Cmbprofitcenter = New System.Windows.Forms.ComboBox()
        Me.CmbBranchAccounting = New System.Windows.Forms.ComboBox()
        Me.CmbBPayment = New System.Windows.Forms.ComboBox()
        Me.CmbDisinbill = New System.Windows.Forms.ComboBox()
        Me.CmbBoutStanding = New System.Windows.Forms.ComboBox()
        Me.CmbFreeinBill = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Code = New System.Windows.Forms.TabPage()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.TxtPnlCode = New System.Windows.Forms.TextBox()
        Me.LblPnlcode = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.TxtClcode = New System.Windows.Forms.TextBox()
        Me.LblClcode = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.TxtOpcode = New System.Windows.Forms.TextBox()
        Me.LblOpcode = New System.Windows.Forms.TextBox()
        Me.LblliaGc = New System.Windows.Forms.TextBox()
        Me.TxtLiaGc = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.LblAssGc = New System.Windows.Forms.TextBox()
        Me.TxtCuassGc = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.LblCapGc = New System.Windows.Forms.TextBox()
        Me.TxtCapGc = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TxtSundryCreditorsGroup = New System.Windows.Forms.TextBox()
        Me.TxtPurchasesGroup = New System.Windows.Forms.TextBox()
        Me.TxtCashGroup = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TxtDiscountCode = New System.Windows.Forms.TextBox()
        Me.TxtSalesGroup = New System.Windows.Forms.TextBox()
        Me.TxtCashCode = New System.Windows.Forms.TextBox()
        Me.Lblchgcode = New System.Windows.Forms.TextBox()
        Me.Lblsdbts = New System.Windows.Forms.TextBox()
        Me.Lblbankbalances = New System.Windows.Forms.TextBox()
        Me.Lbldiscode = New System.Windows.Forms.TextBox()
        Me.Lblsales = New System.Windows.Forms.TextBox()
        Me.Lblcash = New System.Windows.Forms.TextBox()
        Me.Lblscrds = New System.Windows.Forms.TextBox()
        Me.Lblpurchases = New System.Windows.Forms.TextBox()
        Me.Lblcashinhand = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtchargescode = New System.Windows.Forms.TextBox()
        Me.TxtSundryDebtorsGroup = New System.Windows.Forms.TextBox()
        Me.TxtBankGroup = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Others = New System.Windows.Forms.TabPage()
        Me.Txtmarg = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Cmbsupmust = New System.Windows.Forms.ComboBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.TxtPovalidity = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.TxtJobCod = New System.Windows.Forms.TextBox()
        Me.LblJobcod = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TxtSpos = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Btnbrowse = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TxtTemPdir = New System.Windows.Forms.TextBox()
        Me.Loyalty = New System.Windows.Forms.TabPage()
        Me.CmbsamedayRedeem = New System.Windows.Forms.ComboBox()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.TxtMinRedeem = New System.Windows.Forms.TextBox()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.TxtPointAmt = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.ChkEnableLoyalty = New System.Windows.Forms.CheckBox()
        Me.TxtPoint = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label155 = New System.Windows.Forms.Label()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.DbService1 = New allaNia.DBService.DBService()
        Me.cmbRefSr = New System.Windows.Forms.ComboBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.ToggleSettings.SuspendLayout()
        Me.Printer.SuspendLayout()
        Me.General.SuspendLayout()
        Me.Code.SuspendLayout()
        Me.Others.SuspendLayout()
        Me.Loyalty.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(44, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 16)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Control Panel"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(49, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(122, 17)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Lines to be printed"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(49, 311)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(152, 17)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "Bill Adj.Details in Ledger"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(49, 137)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(155, 17)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "Skip after every account"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(49, 195)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(169, 17)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "Vou No. Instead of Ref No."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(49, 166)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(82, 17)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "Double lines"
        Me.Label8.Visible = False
        '
        'TxtLinestobeprinted
        '
        Me.TxtLinestobeprinted.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtLinestobeprinted.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLinestobeprinted.Location = New System.Drawing.Point(230, 49)
        Me.TxtLinestobeprinted.Name = "TxtLinestobeprinted"
        Me.TxtLinestobeprinted.Size = New System.Drawing.Size(118, 23)
        Me.TxtLinestobeprinted.TabIndex = 30
        '
        'TxtTotalLines
        '
        Me.TxtTotalLines.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalLines.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtTotalLines.Location = New System.Drawing.Point(230, 78)
        Me.TxtTotalLines.Name = "TxtTotalLines"
        Me.TxtTotalLines.Size = New System.Drawing.Size(118, 23)
        Me.TxtTotalLines.TabIndex = 30
        Me.TxtTotalLines.Visible = False
        '
        'TxtPrinterName
        '
        Me.TxtPrinterName.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPrinterName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtPrinterName.Location = New System.Drawing.Point(472, 49)
        Me.TxtPrinterName.Name = "TxtPrinterName"
        Me.TxtPrinterName.Size = New System.Drawing.Size(343, 23)
        Me.TxtPrinterName.TabIndex = 30
        '
        'TxtTopMargin
        '
        Me.TxtTopMargin.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTopMargin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtTopMargin.Location = New System.Drawing.Point(230, 107)
        Me.TxtTopMargin.Name = "TxtTopMargin"
        Me.TxtTopMargin.Size = New System.Drawing.Size(118, 23)
        Me.TxtTopMargin.TabIndex = 30
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(49, 79)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(126, 17)
        Me.Label13.TabIndex = 29
        Me.Label13.Text = "Total lines per page"
        '
        'CmbSalesSummary
        '
        Me.CmbSalesSummary.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbSalesSummary.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbSalesSummary.FormattingEnabled = True
        Me.CmbSalesSummary.Items.AddRange(New Object() {"No", "Yes"})
        Me.CmbSalesSummary.Location = New System.Drawing.Point(230, 253)
        Me.CmbSalesSummary.Name = "CmbSalesSummary"
        Me.CmbSalesSummary.Size = New System.Drawing.Size(118, 23)
        Me.CmbSalesSummary.TabIndex = 34
        '
        'ToggleSettings
        '
        Me.ToggleSettings.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.ToggleSettings.Controls.Add(Me.Printer)
        Me.ToggleSettings.Controls.Add(Me.General)
        Me.ToggleSettings.Controls.Add(Me.Code)
        Me.ToggleSettings.Controls.Add(Me.Others)
        Me.ToggleSettings.Controls.Add(Me.Loyalty)
        Me.ToggleSettings.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSettings.Location = New System.Drawing.Point(5, 22)
        Me.ToggleSettings.Name = "ToggleSettings"
        Me.ToggleSettings.SelectedIndex = 0
        Me.ToggleSettings.Size = New System.Drawing.Size(896, 486)
        Me.ToggleSettings.TabIndex = 39
        '
        'Printer
        '
        Me.Printer.BackColor = System.Drawing.Color.White
        Me.Printer.Controls.Add(Me.Label2)
        Me.Printer.Controls.Add(Me.TxtLinestobeprinted)
        Me.Printer.Controls.Add(Me.Label13)
        Me.Printer.Controls.Add(Me.TxtTotalLines)
        Me.Printer.Controls.Add(Me.Label4)
        Me.Printer.Controls.Add(Me.TxtPrinterName)
        Me.Printer.Controls.Add(Me.Label5)
        Me.Printer.Controls.Add(Me.CmbMultiVoucher)
        Me.Printer.Controls.Add(Me.CmbSkipafterAC)
        Me.Printer.Controls.Add(Me.CmbVouRef)
        Me.Printer.Controls.Add(Me.CmbSkipafterGrou)
        Me.Printer.Controls.Add(Me.CmbLineSpace)
        Me.Printer.Controls.Add(Me.CmbCollectionsummary)
        Me.Printer.Controls.Add(Me.CmbSalesSummary)
        Me.Printer.Controls.Add(Me.Label8)
        Me.Printer.Controls.Add(Me.TxtTopMargin)
        Me.Printer.Controls.Add(Me.Label12)
        Me.Printer.Controls.Add(Me.Label11)
        Me.Printer.Controls.Add(Me.Label10)
        Me.Printer.Controls.Add(Me.Label9)
        Me.Printer.Controls.Add(Me.Label7)
        Me.Printer.Controls.Add(Me.Label6)
        Me.Printer.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Printer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Printer.Location = New System.Drawing.Point(4, 29)
        Me.Printer.Name = "Printer"
        Me.Printer.Padding = New System.Windows.Forms.Padding(3)
        Me.Printer.Size = New System.Drawing.Size(888, 453)
        Me.Printer.TabIndex = 0
        Me.Printer.Text = "Printer                         "
        '
        'CmbMultiVoucher
        '
        Me.CmbMultiVoucher.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbMultiVoucher.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbMultiVoucher.FormattingEnabled = True
        Me.CmbMultiVoucher.Items.AddRange(New Object() {"No", "Yes"})
        Me.CmbMultiVoucher.Location = New System.Drawing.Point(230, 224)
        Me.CmbMultiVoucher.Name = "CmbMultiVoucher"
        Me.CmbMultiVoucher.Size = New System.Drawing.Size(118, 23)
        Me.CmbMultiVoucher.TabIndex = 34
        '
        'CmbSkipafterAC
        '
        Me.CmbSkipafterAC.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbSkipafterAC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbSkipafterAC.FormattingEnabled = True
        Me.CmbSkipafterAC.Items.AddRange(New Object() {"No", "Yes"})
        Me.CmbSkipafterAC.Location = New System.Drawing.Point(230, 137)
        Me.CmbSkipafterAC.Name = "CmbSkipafterAC"
        Me.CmbSkipafterAC.Size = New System.Drawing.Size(118, 23)
        Me.CmbSkipafterAC.TabIndex = 34
        '
        'CmbVouRef
        '
        Me.CmbVouRef.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbVouRef.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbVouRef.FormattingEnabled = True
        Me.CmbVouRef.Items.AddRange(New Object() {"No", "Yes"})
        Me.CmbVouRef.Location = New System.Drawing.Point(230, 195)
        Me.CmbVouRef.Name = "CmbVouRef"
        Me.CmbVouRef.Size = New System.Drawing.Size(118, 23)
        Me.CmbVouRef.TabIndex = 34
        '
        'CmbSkipafterGrou
        '
        Me.CmbSkipafterGrou.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbSkipafterGrou.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbSkipafterGrou.FormattingEnabled = True
        Me.CmbSkipafterGrou.Items.AddRange(New Object() {"No", "Yes"})
        Me.CmbSkipafterGrou.Location = New System.Drawing.Point(230, 311)
        Me.CmbSkipafterGrou.Name = "CmbSkipafterGrou"
        Me.CmbSkipafterGrou.Size = New System.Drawing.Size(118, 23)
        Me.CmbSkipafterGrou.TabIndex = 34
        '
        'CmbLineSpace
        '
        Me.CmbLineSpace.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbLineSpace.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbLineSpace.FormattingEnabled = True
        Me.CmbLineSpace.Items.AddRange(New Object() {"None", "Blank", "Line"})
        Me.CmbLineSpace.Location = New System.Drawing.Point(230, 166)
        Me.CmbLineSpace.Name = "CmbLineSpace"
        Me.CmbLineSpace.Size = New System.Drawing.Size(118, 23)
        Me.CmbLineSpace.TabIndex = 34
        Me.CmbLineSpace.Visible = False
        '
        'CmbCollectionsummary
        '
        Me.CmbCollectionsummary.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbCollectionsummary.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbCollectionsummary.FormattingEnabled = True
        Me.CmbCollectionsummary.Items.AddRange(New Object() {"No", "Yes"})
        Me.CmbCollectionsummary.Location = New System.Drawing.Point(230, 282)
        Me.CmbCollectionsummary.Name = "CmbCollectionsummary"
        Me.CmbCollectionsummary.Size = New System.Drawing.Size(118, 23)
        Me.CmbCollectionsummary.TabIndex = 34
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.White
        Me.Label12.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(381, 52)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(81, 17)
        Me.Label12.TabIndex = 29
        Me.Label12.Text = "Printer Path"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(49, 108)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(116, 17)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = "Number of copies"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(49, 282)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(129, 17)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "Collection summary"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(49, 253)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 17)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "Sales summary"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(49, 224)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(146, 17)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "Multiple Vou Narration"
        '
        'General
        '
        Me.General.BackColor = System.Drawing.Color.White
        Me.General.Controls.Add(Me.cmbRefSr)
        Me.General.Controls.Add(Me.Label63)
        Me.General.Controls.Add(Me.Label60)
        Me.General.Controls.Add(Me.Cmbrepinbill)
        Me.General.Controls.Add(Me.Label59)
        Me.General.Controls.Add(Me.CmbMrpColumn)
        Me.General.Controls.Add(Me.Label51)
        Me.General.Controls.Add(Me.CmbMultiCost)
        Me.General.Controls.Add(Me.TxtMaxDisamt)
        Me.General.Controls.Add(Me.Label46)
        Me.General.Controls.Add(Me.TxtMaxcashdisper)
        Me.General.Controls.Add(Me.Label45)
        Me.General.Controls.Add(Me.Label44)
        Me.General.Controls.Add(Me.CmbCdis)
        Me.General.Controls.Add(Me.cmbBackdt)
        Me.General.Controls.Add(Me.Label43)
        Me.General.Controls.Add(Me.CmbPartNo)
        Me.General.Controls.Add(Me.Label42)
        Me.General.Controls.Add(Me.CmbQrcode)
        Me.General.Controls.Add(Me.Label41)
        Me.General.Controls.Add(Me.TxtRouoff)
        Me.General.Controls.Add(Me.Label40)
        Me.General.Controls.Add(Me.Txtqtydec)
        Me.General.Controls.Add(Me.Label39)
        Me.General.Controls.Add(Me.CmbLL)
        Me.General.Controls.Add(Me.Label38)
        Me.General.Controls.Add(Me.ComboBox1)
        Me.General.Controls.Add(Me.Label29)
        Me.General.Controls.Add(Me.CmbAdhoc)
        Me.General.Controls.Add(Me.Label26)
        Me.General.Controls.Add(Me.CmbClstk)
        Me.General.Controls.Add(Me.Label20)
        Me.General.Controls.Add(Me.Label14)
        Me.General.Controls.Add(Me.CmbTax)
        Me.General.Controls.Add(Me.Label3)
        Me.General.Controls.Add(Me.CmbGod)
        Me.General.Controls.Add(Me.TxtDefaultBranch)
        Me.General.Controls.Add(Me.TxtBackdays)
        Me.General.Controls.Add(Me.DtpAcEndDate)
        Me.General.Controls.Add(Me.DtpAcStartDate)
        Me.General.Controls.Add(Me.Label15)
        Me.General.Controls.Add(Me.Label16)
        Me.General.Controls.Add(Me.Label17)
        Me.General.Controls.Add(Me.Lbldefltbranch)
        Me.General.Controls.Add(Me.Label18)
        Me.General.Controls.Add(Me.Cmbprofitcenter)
        Me.General.Controls.Add(Me.CmbBranchAccounting)
        Me.General.Controls.Add(Me.CmbBPayment)
        Me.General.Controls.Add(Me.CmbDisinbill)
        Me.General.Controls.Add(Me.CmbBoutStanding)
        Me.General.Controls.Add(Me.CmbFreeinBill)
        Me.General.Controls.Add(Me.Label19)
        Me.General.Controls.Add(Me.Label21)
        Me.General.Controls.Add(Me.Label22)
        Me.General.Controls.Add(Me.Label23)
        Me.General.Controls.Add(Me.Label24)
        Me.General.Controls.Add(Me.Label25)
        Me.General.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.General.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.General.Location = New System.Drawing.Point(4, 29)
        Me.General.Name = "General"
        Me.General.Padding = New System.Windows.Forms.Padding(3)
        Me.General.Size = New System.Drawing.Size(888, 453)
        Me.General.TabIndex = 1
        Me.General.Text = "General                          "
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.Color.White
        Me.Label60.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.Black
        Me.Label60.Location = New System.Drawing.Point(40, 424)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(124, 17)
        Me.Label60.TabIndex = 92
        Me.Label60.Text = "Sales Man in Billing"
        '
        'Cmbrepinbill
        '
        Me.Cmbrepinbill.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmbrepinbill.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Cmbrepinbill.FormattingEnabled = True
        Me.Cmbrepinbill.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmbrepinbill.Location = New System.Drawing.Point(238, 423)
        Me.Cmbrepinbill.Name = "Cmbrepinbill"
        Me.Cmbrepinbill.Size = New System.Drawing.Size(118, 23)
        Me.Cmbrepinbill.TabIndex = 60
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.BackColor = System.Drawing.Color.White
        Me.Label59.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.Black
        Me.Label59.Location = New System.Drawing.Point(40, 393)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(139, 17)
        Me.Label59.TabIndex = 90
        Me.Label59.Text = "Mrp Column in Billing"
        '
        'CmbMrpColumn
        '
        Me.CmbMrpColumn.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbMrpColumn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbMrpColumn.FormattingEnabled = True
        Me.CmbMrpColumn.Items.AddRange(New Object() {"No", "Yes"})
        Me.CmbMrpColumn.Location = New System.Drawing.Point(238, 392)
        Me.CmbMrpColumn.Name = "CmbMrpColumn"
        Me.CmbMrpColumn.Size = New System.Drawing.Size(118, 23)
        Me.CmbMrpColumn.TabIndex = 59
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.White
        Me.Label51.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(40, 363)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(145, 17)
        Me.Label51.TabIndex = 88
        Me.Label51.Text = "Multiple Cost Message"
        '
        'CmbMultiCost
        '
        Me.CmbMultiCost.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbMultiCost.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbMultiCost.FormattingEnabled = True
        Me.CmbMultiCost.Items.AddRange(New Object() {"No", "Yes"})
        Me.CmbMultiCost.Location = New System.Drawing.Point(238, 362)
        Me.CmbMultiCost.Name = "CmbMultiCost"
        Me.CmbMultiCost.Size = New System.Drawing.Size(118, 23)
        Me.CmbMultiCost.TabIndex = 58
        '
        'TxtMaxDisamt
        '
        Me.TxtMaxDisamt.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMaxDisamt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtMaxDisamt.Location = New System.Drawing.Point(655, 387)
        Me.TxtMaxDisamt.Name = "TxtMaxDisamt"
        Me.TxtMaxDisamt.Size = New System.Drawing.Size(118, 23)
        Me.TxtMaxDisamt.TabIndex = 85
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.White
        Me.Label46.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(457, 388)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(188, 17)
        Me.Label46.TabIndex = 86
        Me.Label46.Text = "Maximum Cash discount Amt"
        '
        'TxtMaxcashdisper
        '
        Me.TxtMaxcashdisper.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMaxcashdisper.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtMaxcashdisper.Location = New System.Drawing.Point(655, 357)
        Me.TxtMaxcashdisper.Name = "TxtMaxcashdisper"
        Me.TxtMaxcashdisper.Size = New System.Drawing.Size(118, 23)
        Me.TxtMaxcashdisper.TabIndex = 84
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.White
        Me.Label45.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Black
        Me.Label45.Location = New System.Drawing.Point(457, 358)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(173, 17)
        Me.Label45.TabIndex = 84
        Me.Label45.Text = "Maximum Cash discount %"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.White
        Me.Label44.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(457, 329)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(130, 17)
        Me.Label44.TabIndex = 82
        Me.Label44.Text = "Cash Discount in Bill"
        '
        'CmbCdis
        '
        Me.CmbCdis.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbCdis.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbCdis.FormattingEnabled = True
        Me.CmbCdis.Items.AddRange(New Object() {"No", "Yes"})
        Me.CmbCdis.Location = New System.Drawing.Point(655, 328)
        Me.CmbCdis.Name = "CmbCdis"
        Me.CmbCdis.Size = New System.Drawing.Size(118, 23)
        Me.CmbCdis.TabIndex = 83
        '
        'cmbBackdt
        '
        Me.cmbBackdt.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBackdt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbBackdt.FormattingEnabled = True
        Me.cmbBackdt.Items.AddRange(New Object() {"No", "Yes"})
        Me.cmbBackdt.Location = New System.Drawing.Point(655, 299)
        Me.cmbBackdt.Name = "cmbBackdt"
        Me.cmbBackdt.Size = New System.Drawing.Size(118, 23)
        Me.cmbBackdt.TabIndex = 81
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.White
        Me.Label43.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Black
        Me.Label43.Location = New System.Drawing.Point(457, 300)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(122, 17)
        Me.Label43.TabIndex = 80
        Me.Label43.Text = "Backdate Purchase"
        '
        'CmbPartNo
        '
        Me.CmbPartNo.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbPartNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbPartNo.FormattingEnabled = True
        Me.CmbPartNo.Items.AddRange(New Object() {"No", "Yes"})
        Me.CmbPartNo.Location = New System.Drawing.Point(655, 265)
        Me.CmbPartNo.Name = "CmbPartNo"
        Me.CmbPartNo.Size = New System.Drawing.Size(118, 23)
        Me.CmbPartNo.TabIndex = 79
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.White
        Me.Label42.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Black
        Me.Label42.Location = New System.Drawing.Point(457, 266)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(99, 17)
        Me.Label42.TabIndex = 78
        Me.Label42.Text = "Part No Search"
        '
        'CmbQrcode
        '
        Me.CmbQrcode.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbQrcode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbQrcode.FormattingEnabled = True
        Me.CmbQrcode.Items.AddRange(New Object() {"No", "Yes"})
        Me.CmbQrcode.Location = New System.Drawing.Point(655, 236)
        Me.CmbQrcode.Name = "CmbQrcode"
        Me.CmbQrcode.Size = New System.Drawing.Size(118, 23)
        Me.CmbQrcode.TabIndex = 77
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.White
        Me.Label41.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.Location = New System.Drawing.Point(457, 237)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(61, 17)
        Me.Label41.TabIndex = 76
        Me.Label41.Text = "QR Code"
        '
        'TxtRouoff
        '
        Me.TxtRouoff.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRouoff.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtRouoff.Location = New System.Drawing.Point(655, 206)
        Me.TxtRouoff.Name = "TxtRouoff"
        Me.TxtRouoff.Size = New System.Drawing.Size(118, 23)
        Me.TxtRouoff.TabIndex = 75
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.White
        Me.Label40.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(457, 207)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(70, 17)
        Me.Label40.TabIndex = 74
        Me.Label40.Text = "Round Off"
        '
        'Txtqtydec
        '
        Me.Txtqtydec.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtqtydec.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Txtqtydec.Location = New System.Drawing.Point(655, 168)
        Me.Txtqtydec.Name = "Txtqtydec"
        Me.Txtqtydec.Size = New System.Drawing.Size(118, 23)
        Me.Txtqtydec.TabIndex = 73
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.White
        Me.Label39.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(457, 169)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(81, 17)
        Me.Label39.TabIndex = 72
        Me.Label39.Text = "Qty Decimal"
        '
        'CmbLL
        '
        Me.CmbLL.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbLL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbLL.FormattingEnabled = True
        Me.CmbLL.Items.AddRange(New Object() {"English", "عربي", "മലയാളം", "हिंदी", "தமிழ்", "ಕನ್ನಡ", "తెలుగు", "French"})
        Me.CmbLL.Location = New System.Drawing.Point(655, 139)
        Me.CmbLL.Name = "CmbLL"
        Me.CmbLL.Size = New System.Drawing.Size(118, 23)
        Me.CmbLL.TabIndex = 71
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.White
        Me.Label38.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(457, 139)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(101, 17)
        Me.Label38.TabIndex = 70
        Me.Label38.Text = "Local Language"
        '
        'ComboBox1
        '
        Me.ComboBox1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"No", "Yes"})
        Me.ComboBox1.Location = New System.Drawing.Point(655, 78)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(118, 23)
        Me.ComboBox1.TabIndex = 69
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.White
        Me.Label29.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(457, 79)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(160, 17)
        Me.Label29.TabIndex = 68
        Me.Label29.Text = "Remark Column in Billing"
        '
        'CmbAdhoc
        '
        Me.CmbAdhoc.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbAdhoc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbAdhoc.FormattingEnabled = True
        Me.CmbAdhoc.Items.AddRange(New Object() {"No", "Yes"})
        Me.CmbAdhoc.Location = New System.Drawing.Point(655, 49)
        Me.CmbAdhoc.Name = "CmbAdhoc"
        Me.CmbAdhoc.Size = New System.Drawing.Size(118, 23)
        Me.CmbAdhoc.TabIndex = 67
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.White
        Me.Label26.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(457, 49)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(99, 17)
        Me.Label26.TabIndex = 67
        Me.Label26.Text = "Adhoc Enabled"
        '
        'CmbClstk
        '
        Me.CmbClstk.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbClstk.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbClstk.FormattingEnabled = True
        Me.CmbClstk.Items.AddRange(New Object() {"No", "Yes"})
        Me.CmbClstk.Location = New System.Drawing.Point(655, 16)
        Me.CmbClstk.Name = "CmbClstk"
        Me.CmbClstk.Size = New System.Drawing.Size(118, 23)
        Me.CmbClstk.TabIndex = 66
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.White
        Me.Label20.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(457, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(181, 17)
        Me.Label20.TabIndex = 65
        Me.Label20.Text = "Closing Stock Auto Calculate"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.White
        Me.Label14.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(40, 334)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(32, 17)
        Me.Label14.TabIndex = 64
        Me.Label14.Text = "Tax "
        '
        'CmbTax
        '
        Me.CmbTax.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbTax.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbTax.FormattingEnabled = True
        Me.CmbTax.Items.AddRange(New Object() {"No Tax", "VAT", "GST"})
        Me.CmbTax.Location = New System.Drawing.Point(238, 333)
        Me.CmbTax.Name = "CmbTax"
        Me.CmbTax.Size = New System.Drawing.Size(118, 23)
        Me.CmbTax.TabIndex = 57
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(40, 305)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(122, 17)
        Me.Label3.TabIndex = 62
        Me.Label3.Text = "Godownwise Stock"
        '
        'CmbGod
        '
        Me.CmbGod.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbGod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbGod.FormattingEnabled = True
        Me.CmbGod.Items.AddRange(New Object() {"No", "Yes"})
        Me.CmbGod.Location = New System.Drawing.Point(238, 304)
        Me.CmbGod.Name = "CmbGod"
        Me.CmbGod.Size = New System.Drawing.Size(118, 23)
        Me.CmbGod.TabIndex = 56
        '
        'TxtDefaultBranch
        '
        Me.TxtDefaultBranch.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDefaultBranch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtDefaultBranch.Location = New System.Drawing.Point(238, 107)
        Me.TxtDefaultBranch.MaxLength = 3
        Me.TxtDefaultBranch.Name = "TxtDefaultBranch"
        Me.TxtDefaultBranch.Size = New System.Drawing.Size(118, 23)
        Me.TxtDefaultBranch.TabIndex = 61
        '
        'TxtBackdays
        '
        Me.TxtBackdays.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBackdays.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtBackdays.Location = New System.Drawing.Point(238, 219)
        Me.TxtBackdays.Name = "TxtBackdays"
        Me.TxtBackdays.Size = New System.Drawing.Size(118, 23)
        Me.TxtBackdays.TabIndex = 61
        '
        'DtpAcEndDate
        '
        Me.DtpAcEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpAcEndDate.Location = New System.Drawing.Point(238, 49)
        Me.DtpAcEndDate.Name = "DtpAcEndDate"
        Me.DtpAcEndDate.Size = New System.Drawing.Size(118, 25)
        Me.DtpAcEndDate.TabIndex = 60
        '
        'DtpAcStartDate
        '
        Me.DtpAcStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpAcStartDate.Location = New System.Drawing.Point(238, 16)
        Me.DtpAcStartDate.Name = "DtpAcStartDate"
        Me.DtpAcStartDate.Size = New System.Drawing.Size(118, 25)
        Me.DtpAcStartDate.TabIndex = 60
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.White
        Me.Label15.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(40, 17)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(190, 17)
        Me.Label15.TabIndex = 46
        Me.Label15.Text = "Accounts period starting Date"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.White
        Me.Label16.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(40, 52)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(185, 17)
        Me.Label16.TabIndex = 45
        Me.Label16.Text = "Accounts period ending Date"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.White
        Me.Label17.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(40, 276)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(97, 17)
        Me.Label17.TabIndex = 44
        Me.Label17.Text = "Discount in Bill"
        '
        'Lbldefltbranch
        '
        Me.Lbldefltbranch.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbldefltbranch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Lbldefltbranch.Location = New System.Drawing.Point(362, 107)
        Me.Lbldefltbranch.Name = "Lbldefltbranch"
        Me.Lbldefltbranch.ReadOnly = True
        Me.Lbldefltbranch.Size = New System.Drawing.Size(343, 23)
        Me.Lbldefltbranch.TabIndex = 50
        Me.Lbldefltbranch.TabStop = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.White
        Me.Label18.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(40, 109)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(97, 17)
        Me.Label18.TabIndex = 42
        Me.Label18.Text = "Default Branch"
        '
        'Cmbprofitcenter
        '
        Me.Cmbprofitcenter.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmbprofitcenter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Cmbprofitcenter.FormattingEnabled = True
        Me.Cmbprofitcenter.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmbprofitcenter.Location = New System.Drawing.Point(238, 191)
        Me.Cmbprofitcenter.Name = "Cmbprofitcenter"
        Me.Cmbprofitcenter.Size = New System.Drawing.Size(118, 23)
        Me.Cmbprofitcenter.TabIndex = 53
        '
        'CmbBranchAccounting
        '
        Me.CmbBranchAccounting.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbBranchAccounting.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbBranchAccounting.FormattingEnabled = True
        Me.CmbBranchAccounting.Items.AddRange(New Object() {"Yes", "No"})
        Me.CmbBranchAccounting.Location = New System.Drawing.Point(238, 79)
        Me.CmbBranchAccounting.Name = "CmbBranchAccounting"
        Me.CmbBranchAccounting.Size = New System.Drawing.Size(118, 23)
        Me.CmbBranchAccounting.TabIndex = 54
        '
        'CmbBPayment
        '
        Me.CmbBPayment.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbBPayment.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbBPayment.FormattingEnabled = True
        Me.CmbBPayment.Items.AddRange(New Object() {"Yes", "No"})
        Me.CmbBPayment.Location = New System.Drawing.Point(238, 163)
        Me.CmbBPayment.Name = "CmbBPayment"
        Me.CmbBPayment.Size = New System.Drawing.Size(118, 23)
        Me.CmbBPayment.TabIndex = 59
        '
        'CmbDisinbill
        '
        Me.CmbDisinbill.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbDisinbill.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbDisinbill.FormattingEnabled = True
        Me.CmbDisinbill.Items.AddRange(New Object() {"No", "Yes"})
        Me.CmbDisinbill.Location = New System.Drawing.Point(238, 275)
        Me.CmbDisinbill.Name = "CmbDisinbill"
        Me.CmbDisinbill.Size = New System.Drawing.Size(118, 23)
        Me.CmbDisinbill.TabIndex = 55
        '
        'CmbBoutStanding
        '
        Me.CmbBoutStanding.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbBoutStanding.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbBoutStanding.FormattingEnabled = True
        Me.CmbBoutStanding.Items.AddRange(New Object() {"Yes", "No"})
        Me.CmbBoutStanding.Location = New System.Drawing.Point(238, 135)
        Me.CmbBoutStanding.Name = "CmbBoutStanding"
        Me.CmbBoutStanding.Size = New System.Drawing.Size(118, 23)
        Me.CmbBoutStanding.TabIndex = 56
        '
        'CmbFreeinBill
        '
        Me.CmbFreeinBill.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbFreeinBill.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbFreeinBill.FormattingEnabled = True
        Me.CmbFreeinBill.Items.AddRange(New Object() {"No", "Yes"})
        Me.CmbFreeinBill.Location = New System.Drawing.Point(238, 247)
        Me.CmbFreeinBill.Name = "CmbFreeinBill"
        Me.CmbFreeinBill.Size = New System.Drawing.Size(118, 23)
        Me.CmbFreeinBill.TabIndex = 57
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.White
        Me.Label19.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(40, 139)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(131, 17)
        Me.Label19.TabIndex = 40
        Me.Label19.Text = "Billwise Outstanding"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.White
        Me.Label21.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(40, 81)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(153, 17)
        Me.Label21.TabIndex = 38
        Me.Label21.Text = "Branch wise Accounting"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.White
        Me.Label22.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(40, 250)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(71, 17)
        Me.Label22.TabIndex = 37
        Me.Label22.Text = "Free In Bill"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.White
        Me.Label23.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(40, 223)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(69, 17)
        Me.Label23.TabIndex = 36
        Me.Label23.Text = "Back Days"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.White
        Me.Label24.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(40, 194)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(85, 17)
        Me.Label24.TabIndex = 41
        Me.Label24.Text = "Profit Centre"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.White
        Me.Label25.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(40, 165)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(109, 17)
        Me.Label25.TabIndex = 43
        Me.Label25.Text = "Billwise Payment"
        '
        'Code
        '
        Me.Code.BackColor = System.Drawing.Color.White
        Me.Code.Controls.Add(Me.Label58)
        Me.Code.Controls.Add(Me.TxtPnlCode)
        Me.Code.Controls.Add(Me.LblPnlcode)
        Me.Code.Controls.Add(Me.Label57)
        Me.Code.Controls.Add(Me.TxtClcode)
        Me.Code.Controls.Add(Me.LblClcode)
        Me.Code.Controls.Add(Me.Label56)
        Me.Code.Controls.Add(Me.TxtOpcode)
        Me.Code.Controls.Add(Me.LblOpcode)
        Me.Code.Controls.Add(Me.LblliaGc)
        Me.Code.Controls.Add(Me.TxtLiaGc)
        Me.Code.Controls.Add(Me.Label49)
        Me.Code.Controls.Add(Me.LblAssGc)
        Me.Code.Controls.Add(Me.TxtCuassGc)
        Me.Code.Controls.Add(Me.Label48)
        Me.Code.Controls.Add(Me.LblCapGc)
        Me.Code.Controls.Add(Me.TxtCapGc)
        Me.Code.Controls.Add(Me.Label47)
        Me.Code.Controls.Add(Me.Label27)
        Me.Code.Controls.Add(Me.TxtSundryCreditorsGroup)
        Me.Code.Controls.Add(Me.TxtPurchasesGroup)
        Me.Code.Controls.Add(Me.TxtCashGroup)
        Me.Code.Controls.Add(Me.Label28)
        Me.Code.Controls.Add(Me.TxtDiscountCode)
        Me.Code.Controls.Add(Me.TxtSalesGroup)
        Me.Code.Controls.Add(Me.TxtCashCode)
        Me.Code.Controls.Add(Me.Lblchgcode)
        Me.Code.Controls.Add(Me.Lblsdbts)
        Me.Code.Controls.Add(Me.Lblbankbalances)
        Me.Code.Controls.Add(Me.Lbldiscode)
        Me.Code.Controls.Add(Me.Lblsales)
        Me.Code.Controls.Add(Me.Lblcash)
        Me.Code.Controls.Add(Me.Lblscrds)
        Me.Code.Controls.Add(Me.Lblpurchases)
        Me.Code.Controls.Add(Me.Lblcashinhand)
        Me.Code.Controls.Add(Me.Label30)
        Me.Code.Controls.Add(Me.Label31)
        Me.Code.Controls.Add(Me.txtchargescode)
        Me.Code.Controls.Add(Me.TxtSundryDebtorsGroup)
        Me.Code.Controls.Add(Me.TxtBankGroup)
        Me.Code.Controls.Add(Me.Label33)
        Me.Code.Controls.Add(Me.Label34)
        Me.Code.Controls.Add(Me.Label35)
        Me.Code.Controls.Add(Me.Label36)
        Me.Code.Controls.Add(Me.Label37)
        Me.Code.Location = New System.Drawing.Point(4, 29)
        Me.Code.Name = "Code"
        Me.Code.Padding = New System.Windows.Forms.Padding(3)
        Me.Code.Size = New System.Drawing.Size(888, 453)
        Me.Code.TabIndex = 2
        Me.Code.Text = "Code                                "
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.BackColor = System.Drawing.Color.White
        Me.Label58.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.Black
        Me.Label58.Location = New System.Drawing.Point(40, 421)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(66, 17)
        Me.Label58.TabIndex = 68
        Me.Label58.Text = "P&&L Code"
        '
        'TxtPnlCode
        '
        Me.TxtPnlCode.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPnlCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtPnlCode.Location = New System.Drawing.Point(221, 420)
        Me.TxtPnlCode.Name = "TxtPnlCode"
        Me.TxtPnlCode.Size = New System.Drawing.Size(118, 23)
        Me.TxtPnlCode.TabIndex = 64
        '
        'LblPnlcode
        '
        Me.LblPnlcode.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPnlcode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblPnlcode.Location = New System.Drawing.Point(345, 420)
        Me.LblPnlcode.Name = "LblPnlcode"
        Me.LblPnlcode.ReadOnly = True
        Me.LblPnlcode.Size = New System.Drawing.Size(354, 23)
        Me.LblPnlcode.TabIndex = 69
        Me.LblPnlcode.TabStop = False
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.White
        Me.Label57.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.Black
        Me.Label57.Location = New System.Drawing.Point(40, 392)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(92, 17)
        Me.Label57.TabIndex = 64
        Me.Label57.Text = "Cl-Stock Code"
        '
        'TxtClcode
        '
        Me.TxtClcode.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtClcode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtClcode.Location = New System.Drawing.Point(221, 391)
        Me.TxtClcode.Name = "TxtClcode"
        Me.TxtClcode.Size = New System.Drawing.Size(118, 23)
        Me.TxtClcode.TabIndex = 63
        '
        'LblClcode
        '
        Me.LblClcode.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblClcode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblClcode.Location = New System.Drawing.Point(345, 391)
        Me.LblClcode.Name = "LblClcode"
        Me.LblClcode.ReadOnly = True
        Me.LblClcode.Size = New System.Drawing.Size(354, 23)
        Me.LblClcode.TabIndex = 66
        Me.LblClcode.TabStop = False
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.BackColor = System.Drawing.Color.White
        Me.Label56.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.Black
        Me.Label56.Location = New System.Drawing.Point(40, 363)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(99, 17)
        Me.Label56.TabIndex = 61
        Me.Label56.Text = "Op-Stock Code"
        '
        'TxtOpcode
        '
        Me.TxtOpcode.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtOpcode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtOpcode.Location = New System.Drawing.Point(221, 362)
        Me.TxtOpcode.Name = "TxtOpcode"
        Me.TxtOpcode.Size = New System.Drawing.Size(118, 23)
        Me.TxtOpcode.TabIndex = 61
        '
        'LblOpcode
        '
        Me.LblOpcode.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblOpcode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblOpcode.Location = New System.Drawing.Point(345, 362)
        Me.LblOpcode.Name = "LblOpcode"
        Me.LblOpcode.ReadOnly = True
        Me.LblOpcode.Size = New System.Drawing.Size(354, 23)
        Me.LblOpcode.TabIndex = 63
        Me.LblOpcode.TabStop = False
        '
        'LblliaGc
        '
        Me.LblliaGc.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblliaGc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblliaGc.Location = New System.Drawing.Point(345, 330)
        Me.LblliaGc.Name = "LblliaGc"
        Me.LblliaGc.ReadOnly = True
        Me.LblliaGc.Size = New System.Drawing.Size(354, 23)
        Me.LblliaGc.TabIndex = 59
        Me.LblliaGc.TabStop = False
        '
        'TxtLiaGc
        '
        Me.TxtLiaGc.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtLiaGc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLiaGc.Location = New System.Drawing.Point(221, 330)
        Me.TxtLiaGc.Name = "TxtLiaGc"
        Me.TxtLiaGc.Size = New System.Drawing.Size(118, 23)
        Me.TxtLiaGc.TabIndex = 60
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.White
        Me.Label49.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.Black
        Me.Label49.Location = New System.Drawing.Point(40, 331)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(145, 17)
        Me.Label49.TabIndex = 57
        Me.Label49.Text = "Current Liability Group"
        '
        'LblAssGc
        '
        Me.LblAssGc.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAssGc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblAssGc.Location = New System.Drawing.Point(345, 301)
        Me.LblAssGc.Name = "LblAssGc"
        Me.LblAssGc.ReadOnly = True
        Me.LblAssGc.Size = New System.Drawing.Size(354, 23)
        Me.LblAssGc.TabIndex = 56
        Me.LblAssGc.TabStop = False
        '
        'TxtCuassGc
        '
        Me.TxtCuassGc.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCuassGc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtCuassGc.Location = New System.Drawing.Point(221, 301)
        Me.TxtCuassGc.Name = "TxtCuassGc"
        Me.TxtCuassGc.Size = New System.Drawing.Size(118, 23)
        Me.TxtCuassGc.TabIndex = 59
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.White
        Me.Label48.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Black
        Me.Label48.Location = New System.Drawing.Point(40, 302)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(133, 17)
        Me.Label48.TabIndex = 54
        Me.Label48.Text = "Current Asset Group"
        '
        'LblCapGc
        '
        Me.LblCapGc.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCapGc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblCapGc.Location = New System.Drawing.Point(345, 272)
        Me.LblCapGc.Name = "LblCapGc"
        Me.LblCapGc.ReadOnly = True
        Me.LblCapGc.Size = New System.Drawing.Size(354, 23)
        Me.LblCapGc.TabIndex = 53
        Me.LblCapGc.TabStop = False
        '
        'TxtCapGc
        '
        Me.TxtCapGc.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCapGc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtCapGc.Location = New System.Drawing.Point(221, 272)
        Me.TxtCapGc.Name = "TxtCapGc"
        Me.TxtCapGc.Size = New System.Drawing.Size(118, 23)
        Me.TxtCapGc.TabIndex = 58
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.White
        Me.Label47.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(40, 273)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(91, 17)
        Me.Label47.TabIndex = 51
        Me.Label47.Text = "Capital Group"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.White
        Me.Label27.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(40, 19)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(79, 17)
        Me.Label27.TabIndex = 46
        Me.Label27.Text = "Cash Group"
        '
        'TxtSundryCreditorsGroup
        '
        Me.TxtSundryCreditorsGroup.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSundryCreditorsGroup.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtSundryCreditorsGroup.Location = New System.Drawing.Point(221, 187)
        Me.TxtSundryCreditorsGroup.Name = "TxtSundryCreditorsGroup"
        Me.TxtSundryCreditorsGroup.Size = New System.Drawing.Size(118, 23)
        Me.TxtSundryCreditorsGroup.TabIndex = 55
        '
        'TxtPurchasesGroup
        '
        Me.TxtPurchasesGroup.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPurchasesGroup.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtPurchasesGroup.Location = New System.Drawing.Point(221, 103)
        Me.TxtPurchasesGroup.Name = "TxtPurchasesGroup"
        Me.TxtPurchasesGroup.Size = New System.Drawing.Size(118, 23)
        Me.TxtPurchasesGroup.TabIndex = 52
        '
        'TxtCashGroup
        '
        Me.TxtCashGroup.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCashGroup.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtCashGroup.Location = New System.Drawing.Point(221, 18)
        Me.TxtCashGroup.Name = "TxtCashGroup"
        Me.TxtCashGroup.Size = New System.Drawing.Size(118, 23)
        Me.TxtCashGroup.TabIndex = 49
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.White
        Me.Label28.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(40, 48)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(72, 17)
        Me.Label28.TabIndex = 45
        Me.Label28.Text = "Cash Code"
        '
        'TxtDiscountCode
        '
        Me.TxtDiscountCode.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDiscountCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtDiscountCode.Location = New System.Drawing.Point(221, 215)
        Me.TxtDiscountCode.Name = "TxtDiscountCode"
        Me.TxtDiscountCode.Size = New System.Drawing.Size(118, 23)
        Me.TxtDiscountCode.TabIndex = 56
        '
        'TxtSalesGroup
        '
        Me.TxtSalesGroup.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSalesGroup.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtSalesGroup.Location = New System.Drawing.Point(221, 131)
        Me.TxtSalesGroup.Name = "TxtSalesGroup"
        Me.TxtSalesGroup.Size = New System.Drawing.Size(118, 23)
        Me.TxtSalesGroup.TabIndex = 53
        '
        'TxtCashCode
        '
        Me.TxtCashCode.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCashCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtCashCode.Location = New System.Drawing.Point(221, 47)
        Me.TxtCashCode.Name = "TxtCashCode"
        Me.TxtCashCode.Size = New System.Drawing.Size(118, 23)
        Me.TxtCashCode.TabIndex = 50
        '
        'Lblchgcode
        '
        Me.Lblchgcode.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblchgcode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Lblchgcode.Location = New System.Drawing.Point(345, 243)
        Me.Lblchgcode.Name = "Lblchgcode"
        Me.Lblchgcode.ReadOnly = True
        Me.Lblchgcode.Size = New System.Drawing.Size(354, 23)
        Me.Lblchgcode.TabIndex = 50
        Me.Lblchgcode.TabStop = False
        '
        'Lblsdbts
        '
        Me.Lblsdbts.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblsdbts.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Lblsdbts.Location = New System.Drawing.Point(345, 159)
        Me.Lblsdbts.Name = "Lblsdbts"
        Me.Lblsdbts.ReadOnly = True
        Me.Lblsdbts.Size = New System.Drawing.Size(354, 23)
        Me.Lblsdbts.TabIndex = 50
        Me.Lblsdbts.TabStop = False
        '
        'Lblbankbalances
        '
        Me.Lblbankbalances.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblbankbalances.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Lblbankbalances.Location = New System.Drawing.Point(345, 75)
        Me.Lblbankbalances.Name = "Lblbankbalances"
        Me.Lblbankbalances.ReadOnly = True
        Me.Lblbankbalances.Size = New System.Drawing.Size(354, 23)
        Me.Lblbankbalances.TabIndex = 50
        Me.Lblbankbalances.TabStop = False
        '
        'Lbldiscode
        '
        Me.Lbldiscode.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbldiscode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Lbldiscode.Location = New System.Drawing.Point(345, 215)
        Me.Lbldiscode.Name = "Lbldiscode"
        Me.Lbldiscode.ReadOnly = True
        Me.Lbldiscode.Size = New System.Drawing.Size(354, 23)
        Me.Lbldiscode.TabIndex = 50
        Me.Lbldiscode.TabStop = False
        '
        'Lblsales
        '
        Me.Lblsales.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblsales.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Lblsales.Location = New System.Drawing.Point(345, 131)
        Me.Lblsales.Name = "Lblsales"
        Me.Lblsales.ReadOnly = True
        Me.Lblsales.Size = New System.Drawing.Size(354, 23)
        Me.Lblsales.TabIndex = 50
        Me.Lblsales.TabStop = False
        '
        'Lblcash
        '
        Me.Lblcash.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblcash.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Lblcash.Location = New System.Drawing.Point(345, 47)
        Me.Lblcash.Name = "Lblcash"
        Me.Lblcash.ReadOnly = True
        Me.Lblcash.Size = New System.Drawing.Size(354, 23)
        Me.Lblcash.TabIndex = 50
        Me.Lblcash.TabStop = False
        '
        'Lblscrds
        '
        Me.Lblscrds.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblscrds.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Lblscrds.Location = New System.Drawing.Point(345, 187)
        Me.Lblscrds.Name = "Lblscrds"
        Me.Lblscrds.ReadOnly = True
        Me.Lblscrds.Size = New System.Drawing.Size(354, 23)
        Me.Lblscrds.TabIndex = 50
        Me.Lblscrds.TabStop = False
        '
        'Lblpurchases
        '
        Me.Lblpurchases.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblpurchases.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Lblpurchases.Location = New System.Drawing.Point(345, 103)
        Me.Lblpurchases.Name = "Lblpurchases"
        Me.Lblpurchases.ReadOnly = True
        Me.Lblpurchases.Size = New System.Drawing.Size(354, 23)
        Me.Lblpurchases.TabIndex = 50
        Me.Lblpurchases.TabStop = False
        '
        'Lblcashinhand
        '
        Me.Lblcashinhand.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblcashinhand.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Lblcashinhand.Location = New System.Drawing.Point(345, 19)
        Me.Lblcashinhand.Name = "Lblcashinhand"
        Me.Lblcashinhand.ReadOnly = True
        Me.Lblcashinhand.Size = New System.Drawing.Size(354, 23)
        Me.Lblcashinhand.TabIndex = 50
        Me.Lblcashinhand.TabStop = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.White
        Me.Label30.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(40, 104)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(105, 17)
        Me.Label30.TabIndex = 42
        Me.Label30.Text = "Purchase Group"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.White
        Me.Label31.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(40, 132)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(80, 17)
        Me.Label31.TabIndex = 40
        Me.Label31.Text = "Sales Group"
        '
        'txtchargescode
        '
        Me.txtchargescode.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtchargescode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtchargescode.Location = New System.Drawing.Point(221, 243)
        Me.txtchargescode.Name = "txtchargescode"
        Me.txtchargescode.Size = New System.Drawing.Size(118, 23)
        Me.txtchargescode.TabIndex = 57
        '
        'TxtSundryDebtorsGroup
        '
        Me.TxtSundryDebtorsGroup.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSundryDebtorsGroup.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtSundryDebtorsGroup.Location = New System.Drawing.Point(221, 159)
        Me.TxtSundryDebtorsGroup.Name = "TxtSundryDebtorsGroup"
        Me.TxtSundryDebtorsGroup.Size = New System.Drawing.Size(118, 23)
        Me.TxtSundryDebtorsGroup.TabIndex = 54
        '
        'TxtBankGroup
        '
        Me.TxtBankGroup.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBankGroup.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtBankGroup.Location = New System.Drawing.Point(221, 75)
        Me.TxtBankGroup.Name = "TxtBankGroup"
        Me.TxtBankGroup.Size = New System.Drawing.Size(118, 23)
        Me.TxtBankGroup.TabIndex = 51
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.White
        Me.Label33.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(40, 76)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(80, 17)
        Me.Label33.TabIndex = 38
        Me.Label33.Text = "Bank Group"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.White
        Me.Label34.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(40, 244)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(91, 17)
        Me.Label34.TabIndex = 37
        Me.Label34.Text = "Bank Charges"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.White
        Me.Label35.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(40, 216)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(96, 17)
        Me.Label35.TabIndex = 36
        Me.Label35.Text = "Discount Code"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.White
        Me.Label36.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(40, 188)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(105, 17)
        Me.Label36.TabIndex = 41
        Me.Label36.Text = "Sundry Creditor"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.White
        Me.Label37.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(40, 160)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(98, 17)
        Me.Label37.TabIndex = 43
        Me.Label37.Text = "Sundry Debtor"
        '
        'Others
        '
        Me.Others.BackColor = System.Drawing.Color.White
        Me.Others.Controls.Add(Me.Txtmarg)
        Me.Others.Controls.Add(Me.Label55)
        Me.Others.Controls.Add(Me.Cmbsupmust)
        Me.Others.Controls.Add(Me.Label54)
        Me.Others.Controls.Add(Me.TxtPovalidity)
        Me.Others.Controls.Add(Me.Label53)
        Me.Others.Controls.Add(Me.TxtJobCod)
        Me.Others.Controls.Add(Me.LblJobcod)
        Me.Others.Controls.Add(Me.Label52)
        Me.Others.Controls.Add(Me.TxtSpos)
        Me.Others.Controls.Add(Me.Label50)
        Me.Others.Controls.Add(Me.Btnbrowse)
        Me.Others.Controls.Add(Me.Label32)
        Me.Others.Controls.Add(Me.TxtTemPdir)
        Me.Others.Location = New System.Drawing.Point(4, 29)
        Me.Others.Name = "Others"
        Me.Others.Padding = New System.Windows.Forms.Padding(3)
        Me.Others.Size = New System.Drawing.Size(888, 453)
        Me.Others.TabIndex = 3
        Me.Others.Text = "Others                             "
        '
        'Txtmarg
        '
        Me.Txtmarg.BackColor = System.Drawing.Color.White
        Me.Txtmarg.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtmarg.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txtmarg.Location = New System.Drawing.Point(370, 166)
        Me.Txtmarg.MaxLength = 100
        Me.Txtmarg.Name = "Txtmarg"
        Me.Txtmarg.Size = New System.Drawing.Size(52, 23)
        Me.Txtmarg.TabIndex = 155
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(250, 166)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(54, 15)
        Me.Label55.TabIndex = 156
        Me.Label55.Text = "Margin%"
        '
        'Cmbsupmust
        '
        Me.Cmbsupmust.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmbsupmust.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Cmbsupmust.FormattingEnabled = True
        Me.Cmbsupmust.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmbsupmust.Location = New System.Drawing.Point(370, 137)
        Me.Cmbsupmust.Name = "Cmbsupmust"
        Me.Cmbsupmust.Size = New System.Drawing.Size(118, 23)
        Me.Cmbsupmust.TabIndex = 154
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.White
        Me.Label54.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Black
        Me.Label54.Location = New System.Drawing.Point(249, 139)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(92, 17)
        Me.Label54.TabIndex = 153
        Me.Label54.Text = "Supplier Must"
        '
        'TxtPovalidity
        '
        Me.TxtPovalidity.BackColor = System.Drawing.Color.White
        Me.TxtPovalidity.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPovalidity.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TxtPovalidity.Location = New System.Drawing.Point(370, 108)
        Me.TxtPovalidity.MaxLength = 100
        Me.TxtPovalidity.Name = "TxtPovalidity"
        Me.TxtPovalidity.Size = New System.Drawing.Size(52, 23)
        Me.TxtPovalidity.TabIndex = 151
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(250, 108)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(66, 15)
        Me.Label53.TabIndex = 152
        Me.Label53.Text = "PO Validity"
        '
        'TxtJobCod
        '
        Me.TxtJobCod.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtJobCod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtJobCod.Location = New System.Drawing.Point(370, 79)
        Me.TxtJobCod.Name = "TxtJobCod"
        Me.TxtJobCod.Size = New System.Drawing.Size(118, 23)
        Me.TxtJobCod.TabIndex = 150
        '
        'LblJobcod
        '
        Me.LblJobcod.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblJobcod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblJobcod.Location = New System.Drawing.Point(494, 79)
        Me.LblJobcod.Name = "LblJobcod"
        Me.LblJobcod.ReadOnly = True
        Me.LblJobcod.Size = New System.Drawing.Size(354, 23)
        Me.LblJobcod.TabIndex = 149
        Me.LblJobcod.TabStop = False
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.White
        Me.Label52.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.Black
        Me.Label52.Location = New System.Drawing.Point(253, 80)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(111, 17)
        Me.Label52.TabIndex = 148
        Me.Label52.Text = "Default Job Code"
        '
        'TxtSpos
        '
        Me.TxtSpos.BackColor = System.Drawing.Color.White
        Me.TxtSpos.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSpos.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TxtSpos.Location = New System.Drawing.Point(373, 46)
        Me.TxtSpos.MaxLength = 100
        Me.TxtSpos.Name = "TxtSpos"
        Me.TxtSpos.Size = New System.Drawing.Size(52, 23)
        Me.TxtSpos.TabIndex = 146
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(253, 46)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(114, 15)
        Me.Label50.TabIndex = 147
        Me.Label50.Text = "Name Split Position"
        '
        'Btnbrowse
        '
        Me.Btnbrowse.Font = New System.Drawing.Font("Book Antiqua", 10.0!)
        Me.Btnbrowse.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Btnbrowse.Location = New System.Drawing.Point(411, 312)
        Me.Btnbrowse.Name = "Btnbrowse"
        Me.Btnbrowse.Size = New System.Drawing.Size(75, 23)
        Me.Btnbrowse.TabIndex = 57
        Me.Btnbrowse.Text = "Browse"
        Me.Btnbrowse.UseVisualStyleBackColor = True
        Me.Btnbrowse.Visible = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.White
        Me.Label32.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(270, 274)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(135, 17)
        Me.Label32.TabIndex = 52
        Me.Label32.Text = "Temporary work files"
        Me.Label32.Visible = False
        '
        'TxtTemPdir
        '
        Me.TxtTemPdir.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTemPdir.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtTemPdir.Location = New System.Drawing.Point(411, 273)
        Me.TxtTemPdir.Name = "TxtTemPdir"
        Me.TxtTemPdir.Size = New System.Drawing.Size(354, 23)
        Me.TxtTemPdir.TabIndex = 54
        Me.TxtTemPdir.Visible = False
        '
        'Loyalty
        '
        Me.Loyalty.Controls.Add(Me.CmbsamedayRedeem)
        Me.Loyalty.Controls.Add(Me.Label138)
        Me.Loyalty.Controls.Add(Me.TxtMinRedeem)
        Me.Loyalty.Controls.Add(Me.Label137)
        Me.Loyalty.Controls.Add(Me.TxtPointAmt)
        Me.Loyalty.Controls.Add(Me.Label61)
        Me.Loyalty.Controls.Add(Me.ChkEnableLoyalty)
        Me.Loyalty.Controls.Add(Me.TxtPoint)
        Me.Loyalty.Controls.Add(Me.Label62)
        Me.Loyalty.Controls.Add(Me.Label155)
        Me.Loyalty.Location = New System.Drawing.Point(4, 29)
        Me.Loyalty.Name = "Loyalty"
        Me.Loyalty.Padding = New System.Windows.Forms.Padding(3)
        Me.Loyalty.Size = New System.Drawing.Size(888, 453)
        Me.Loyalty.TabIndex = 4
        Me.Loyalty.Text = "Loyalty                                                   "
        Me.Loyalty.UseVisualStyleBackColor = True
        '
        'CmbsamedayRedeem
        '
        Me.CmbsamedayRedeem.BackColor = System.Drawing.Color.White
        Me.CmbsamedayRedeem.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbsamedayRedeem.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CmbsamedayRedeem.FormattingEnabled = True
        Me.CmbsamedayRedeem.Items.AddRange(New Object() {"No", "Yes"})
        Me.CmbsamedayRedeem.Location = New System.Drawing.Point(451, 298)
        Me.CmbsamedayRedeem.Name = "CmbsamedayRedeem"
        Me.CmbsamedayRedeem.Size = New System.Drawing.Size(113, 23)
        Me.CmbsamedayRedeem.TabIndex = 224
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.BackColor = System.Drawing.Color.Transparent
        Me.Label138.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label138.Location = New System.Drawing.Point(308, 301)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(140, 15)
        Me.Label138.TabIndex = 225
        Me.Label138.Text = "Same day Point Redeem"
        '
        'TxtMinRedeem
        '
        Me.TxtMinRedeem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMinRedeem.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMinRedeem.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TxtMinRedeem.Location = New System.Drawing.Point(451, 269)
        Me.TxtMinRedeem.MaxLength = 0
        Me.TxtMinRedeem.Name = "TxtMinRedeem"
        Me.TxtMinRedeem.Size = New System.Drawing.Size(113, 23)
        Me.TxtMinRedeem.TabIndex = 222
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.BackColor = System.Drawing.Color.Transparent
        Me.Label137.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label137.ForeColor = System.Drawing.Color.DimGray
        Me.Label137.Location = New System.Drawing.Point(307, 270)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(141, 16)
        Me.Label137.TabIndex = 223
        Me.Label137.Text = "Minimum Amt for Redeem"
        '
        'TxtPointAmt
        '
        Me.TxtPointAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPointAmt.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPointAmt.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TxtPointAmt.Location = New System.Drawing.Point(451, 238)
        Me.TxtPointAmt.MaxLength = 0
        Me.TxtPointAmt.Name = "TxtPointAmt"
        Me.TxtPointAmt.Size = New System.Drawing.Size(113, 23)
        Me.TxtPointAmt.TabIndex = 220
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.DimGray
        Me.Label61.Location = New System.Drawing.Point(307, 239)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(109, 16)
        Me.Label61.TabIndex = 221
        Me.Label61.Text = "Amount Per 1 Point"
        '
        'ChkEnableLoyalty
        '
        Me.ChkEnableLoyalty.AutoSize = True
        Me.ChkEnableLoyalty.BackColor = System.Drawing.Color.Transparent
        Me.ChkEnableLoyalty.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkEnableLoyalty.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkEnableLoyalty.Location = New System.Drawing.Point(368, 167)
        Me.ChkEnableLoyalty.Name = "ChkEnableLoyalty"
        Me.ChkEnableLoyalty.Size = New System.Drawing.Size(112, 19)
        Me.ChkEnableLoyalty.TabIndex = 219
        Me.ChkEnableLoyalty.Text = "Enable Program"
        Me.ChkEnableLoyalty.UseVisualStyleBackColor = False
        '
        'TxtPoint
        '
        Me.TxtPoint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPoint.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPoint.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TxtPoint.Location = New System.Drawing.Point(451, 203)
        Me.TxtPoint.MaxLength = 0
        Me.TxtPoint.Name = "TxtPoint"
        Me.TxtPoint.Size = New System.Drawing.Size(113, 23)
        Me.TxtPoint.TabIndex = 217
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.DimGray
        Me.Label62.Location = New System.Drawing.Point(307, 204)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(138, 16)
        Me.Label62.TabIndex = 218
        Me.Label62.Text = "Point per 1 Std Currency"
        '
        'Label155
        '
        Me.Label155.BackColor = System.Drawing.Color.SteelBlue
        Me.Label155.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label155.ForeColor = System.Drawing.Color.White
        Me.Label155.Location = New System.Drawing.Point(303, 136)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(283, 16)
        Me.Label155.TabIndex = 216
        Me.Label155.Text = "Customer Loyalty Program"
        Me.Label155.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdExit.ForeColor = System.Drawing.Color.White
        Me.CmdExit.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.CmdExit.Location = New System.Drawing.Point(917, 252)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(121, 47)
        Me.CmdExit.TabIndex = 40
        Me.CmdExit.Text = "&Close"
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'CmdSave
        '
        Me.CmdSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSave.ForeColor = System.Drawing.Color.White
        Me.CmdSave.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.CmdSave.Location = New System.Drawing.Point(917, 181)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(121, 47)
        Me.CmdSave.TabIndex = 41
        Me.CmdSave.Text = "&Save"
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'DbService1
        '
        Me.DbService1.Url = "http://localhost:64461/WebService.asmx"
        Me.DbService1.UseDefaultCredentials = True
        '
        'cmbRefSr
        '
        Me.cmbRefSr.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRefSr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbRefSr.FormattingEnabled = True
        Me.cmbRefSr.Items.AddRange(New Object() {"No", "Yes"})
        Me.cmbRefSr.Location = New System.Drawing.Point(655, 423)
        Me.cmbRefSr.Name = "cmbRefSr"
        Me.cmbRefSr.Size = New System.Drawing.Size(118, 23)
        Me.cmbRefSr.TabIndex = 86
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.Color.White
        Me.Label63.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Black
        Me.Label63.Location = New System.Drawing.Point(457, 425)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(159, 17)
        Me.Label63.TabIndex = 93
        Me.Label63.Text = "Ref.No mandatory for SR"
        '
        'Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(1060, 509)
        Me.Controls.Add(Me.CmdExit)
        Me.Controls.Add(Me.CmdSave)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ToggleSettings)
        Me.KeyPreview = True
        Me.Name = "Settings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        Me.ToggleSettings.ResumeLayout(False)
        Me.Printer.ResumeLayout(False)
        Me.Printer.PerformLayout()
        Me.General.ResumeLayout(False)
        Me.General.PerformLayout()
        Me.Code.ResumeLayout(False)
        Me.Code.PerformLayout()
        Me.Others.ResumeLayout(False)
        Me.Others.PerformLayout()
        Me.Loyalty.ResumeLayout(False)
        Me.Loyalty.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
