Namespace allaNia
Partial Class TFRBilling
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TFRBilling))
        Me.ErrMsg = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.FraStock = New System.Windows.Forms.GroupBox()
        Me.DgStock = New System.Windows.Forms.DataGridView()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LblStock = New System.Windows.Forms.Label()
        Me.Mscomm1 = New System.IO.Ports.SerialPort(Me.components)
        Me.GrpCancel = New System.Windows.Forms.GroupBox()
        Me.Lblcancelbrcod = New System.Windows.Forms.Label()
        Me.Txtcancbrcod = New System.Windows.Forms.TextBox()
        Me.Lblcapcancel = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtUserID = New System.Windows.Forms.TextBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.BtnCancelOk = New System.Windows.Forms.Button()
        Me.BtnCancelClose = New System.Windows.Forms.Button()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.LblCancelBdate = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.LblCancelAmt = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TxtLno = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.CmbCtype = New System.Windows.Forms.ComboBox()
        Me.GrpCopy = New System.Windows.Forms.GroupBox()
        Me.LblCopyBranch = New System.Windows.Forms.Label()
        Me.TxtCopybranch = New System.Windows.Forms.TextBox()
        Me.Lblcopybranchcaption = New System.Windows.Forms.Label()
        Me.OptPrint = New System.Windows.Forms.RadioButton()
        Me.OptScreen = New System.Windows.Forms.RadioButton()
        Me.BtnCopyOk = New System.Windows.Forms.Button()
        Me.BtnCopyExit = New System.Windows.Forms.Button()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.LblCopydate = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.LblCopyAmt = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.TxtCno = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.CmbCtyp = New System.Windows.Forms.ComboBox()
        Me.FraKey = New System.Windows.Forms.GroupBox()
        Me.FraAlpha = New System.Windows.Forms.GroupBox()
        Me.CmdMinus = New System.Windows.Forms.Button()
        Me.CmdPlus = New System.Windows.Forms.Button()
        Me.CmdExcl = New System.Windows.Forms.Button()
        Me.CmdOk = New System.Windows.Forms.Button()
        Me.CmdHash = New System.Windows.Forms.Button()
        Me.CmdClear = New System.Windows.Forms.Button()
        Me.CmdStar = New System.Windows.Forms.Button()
        Me.CmdZ = New System.Windows.Forms.Button()
        Me.CmdY = New System.Windows.Forms.Button()
        Me.CmdX = New System.Windows.Forms.Button()
        Me.CmdW = New System.Windows.Forms.Button()
        Me.CmdV = New System.Windows.Forms.Button()
        Me.CmdU = New System.Windows.Forms.Button()
        Me.CmdT = New System.Windows.Forms.Button()
        Me.CmdS = New System.Windows.Forms.Button()
        Me.CmdR = New System.Windows.Forms.Button()
        Me.CmdQ = New System.Windows.Forms.Button()
        Me.CmdP = New System.Windows.Forms.Button()
        Me.CmdO = New System.Windows.Forms.Button()
        Me.CmdN = New System.Windows.Forms.Button()
        Me.cmdM = New System.Windows.Forms.Button()
        Me.CmdG = New System.Windows.Forms.Button()
        Me.CmdF = New System.Windows.Forms.Button()
        Me.CmdL = New System.Windows.Forms.Button()
        Me.CmdK = New System.Windows.Forms.Button()
        Me.CmdJ = New System.Windows.Forms.Button()
        Me.CmdI = New System.Windows.Forms.Button()
        Me.CmdH = New System.Windows.Forms.Button()
        Me.CmdE = New System.Windows.Forms.Button()
        Me.CmdD = New System.Windows.Forms.Button()
        Me.CmdC = New System.Windows.Forms.Button()
        Me.CmdB = New System.Windows.Forms.Button()
        Me.CmdA = New System.Windows.Forms.Button()
        Me.Cmdpoint = New System.Windows.Forms.Button()
        Me.Cmd0 = New System.Windows.Forms.Button()
        Me.Cmd9 = New System.Windows.Forms.Button()
        Me.Cmd8 = New System.Windows.Forms.Button()
        Me.Cmd7 = New System.Windows.Forms.Button()
        Me.Cmd6 = New System.Windows.Forms.Button()
        Me.Cmd5 = New System.Windows.Forms.Button()
        Me.Cmd4 = New System.Windows.Forms.Button()
        Me.Cmd3 = New System.Windows.Forms.Button()
        Me.Cmd2 = New System.Windows.Forms.Button()
        Me.Cmd1 = New System.Windows.Forms.Button()
        Me.Frasales = New System.Windows.Forms.GroupBox()
        Me.CmdSalesPrint = New System.Windows.Forms.Button()
        Me.CmdSaleok = New System.Windows.Forms.Button()
        Me.DgvSales = New System.Windows.Forms.DataGridView()
        Me.TxtCardNo = New System.Windows.Forms.TextBox()
        Me.FrSrpay = New System.Windows.Forms.GroupBox()
        Me.CmdSrpayExit = New System.Windows.Forms.Button()
        Me.CmdSrpayPrint = New System.Windows.Forms.Button()
        Me.TxtSrpaycardno = New System.Windows.Forms.TextBox()
        Me.ListHold = New System.Windows.Forms.ListBox()
        Me.GrpRep = New System.Windows.Forms.GroupBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.TxtDat = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.AltCash = New allaNia.AlteaPanel()
        Me.LblSodamt = New System.Windows.Forms.Label()
        Me.TxtSodqty = New System.Windows.Forms.TextBox()
        Me.TxtSodrate = New System.Windows.Forms.TextBox()
        Me.LblSod = New System.Windows.Forms.Label()
        Me.TxtSod = New System.Windows.Forms.TextBox()
        Me.DgvPay = New System.Windows.Forms.DataGridView()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CmbType = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Lblredeemed = New System.Windows.Forms.Label()
        Me.FraRedeem = New System.Windows.Forms.GroupBox()
        Me.TxtRedeem = New System.Windows.Forms.TextBox()
        Me.BtnRedeem = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.LblRtn = New System.Windows.Forms.Label()
        Me.FraSr = New System.Windows.Forms.GroupBox()
        Me.TxtCrno = New System.Windows.Forms.TextBox()
        Me.CmdSr = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LblColtot = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblBIllamt = New System.Windows.Forms.Label()
        Me.CmbCurrency = New System.Windows.Forms.ComboBox()
        Me.BtnCashOk = New System.Windows.Forms.Button()
        Me.BtnCashExit = New System.Windows.Forms.Button()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.LblBalancetopay = New System.Windows.Forms.Label()
        Me.TxtCashPaid = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.FraHd = New allaNia.AlteaPanel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.LblNmHd = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtHdBillno = New System.Windows.Forms.TextBox()
        Me.LblSodamtHd = New System.Windows.Forms.Label()
        Me.TxtSodQtyHd = New System.Windows.Forms.TextBox()
        Me.TxtSodRateHd = New System.Windows.Forms.TextBox()
        Me.LblSodHd = New System.Windows.Forms.Label()
        Me.TxtSodHd = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LblColtotHd = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.LblHdAmount = New System.Windows.Forms.Label()
        Me.DgvHd = New System.Windows.Forms.DataGridView()
        Me.CmdPrintHd = New System.Windows.Forms.Button()
        Me.CmdCloseHd = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.LblBalancetopayHd = New System.Windows.Forms.Label()
        Me.TxtCashPaidHd = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.AltGrid = New allaNia.AlteaPanel()
        Me.DgvItem = New System.Windows.Forms.DataGridView()
        Me.CyvivioPanel2 = New allaNia.CyvivioPanel()
        Me.Altbot = New System.Windows.Forms.GroupBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.lblOffer = New System.Windows.Forms.Label()
        Me.ChkPrint = New System.Windows.Forms.CheckBox()
        Me.LblDnet = New System.Windows.Forms.Label()
        Me.BtnHd = New System.Windows.Forms.Button()
        Me.CmdSrpay = New System.Windows.Forms.Button()
        Me.CmdCust = New System.Windows.Forms.Button()
        Me.Lbl = New System.Windows.Forms.Label()
        Me.LblTax = New System.Windows.Forms.Label()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnCopy = New System.Windows.Forms.Button()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.BtnUpdate = New System.Windows.Forms.Button()
        Me.btnexit = New System.Windows.Forms.Button()
        Me.Btnsave = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LblNet = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LblDis = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblTot = New System.Windows.Forms.Label()
        Me.LblError = New System.Windows.Forms.Label()
        Me.BtnCost = New System.Windows.Forms.Button()
        Me.AltTop = New allaNia.AlteaPanel()
        Me.LblBranch = New System.Windows.Forms.Label()
        Me.txtBranch = New System.Windows.Forms.TextBox()
        Me.LblBranchCap = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Txtamt = New System.Windows.Forms.TextBox()
        Me.TxtTax = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TxtIdisper = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TxtMrp = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.LblSlno = New System.Windows.Forms.Label()
        Me.TxtFrq = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.AltPayment = New allaNia.AlteaPanel()
        Me.CmbCopyFormat = New System.Windows.Forms.ComboBox()
        Me.FraPartCash = New System.Windows.Forms.GroupBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TxtCashPartpay = New System.Windows.Forms.TextBox()
        Me.LblCacopayCap = New System.Windows.Forms.Label()
        Me.TxtCoCashPer = New System.Windows.Forms.TextBox()
        Me.BtnPaymentOk = New System.Windows.Forms.Button()
        Me.BtnPayexit = New System.Windows.Forms.Button()
        Me.FraCredit = New System.Windows.Forms.GroupBox()
        Me.BtnChageRate = New System.Windows.Forms.Button()
        Me.CmbRtyp = New System.Windows.Forms.ComboBox()
        Me.TxtShip4 = New System.Windows.Forms.TextBox()
        Me.TxtShip3 = New System.Windows.Forms.TextBox()
        Me.TxtShip2 = New System.Windows.Forms.TextBox()
        Me.TxtShip1 = New System.Windows.Forms.TextBox()
        Me.LblRc = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TxtRc = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LblPoint = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtMob = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LblCrcode = New System.Windows.Forms.Label()
        Me.BtnSearch = New System.Windows.Forms.Button()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TxtCrCode = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtDes = New System.Windows.Forms.TextBox()
        Me.TxtRate = New System.Windows.Forms.TextBox()
        Me.ChkWeight = New System.Windows.Forms.CheckBox()
        Me.TxtQty = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtPc = New System.Windows.Forms.TextBox()
        Me.lblpc = New System.Windows.Forms.Label()
        Me.DbService1 = New allaNia.DBService.DBService()
        CType(Me.ErrMsg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraStock.SuspendLayout()
        CType(Me.DgStock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpCancel.SuspendLayout()
        Me.GrpCopy.SuspendLayout()
        Me.FraKey.SuspendLayout()
        Me.FraAlpha.SuspendLayout()
        Me.Frasales.SuspendLayout()
        CType(Me.DgvSales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrSrpay.SuspendLayout()
        Me.GrpRep.SuspendLayout()
        Me.AltCash.SuspendLayout()
        CType(Me.DgvPay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraRedeem.SuspendLayout()
        Me.FraSr.SuspendLayout()
        Me.FraHd.SuspendLayout()
        CType(Me.DgvHd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AltGrid.SuspendLayout()
        CType(Me.DgvItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CyvivioPanel2.SuspendLayout()
        Me.Altbot.SuspendLayout()
        Me.AltTop.SuspendLayout()
        Me.AltPayment.SuspendLayout()
        Me.FraPartCash.SuspendLayout()
        Me.FraCredit.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ErrMsg
        '
        Me.ErrMsg.ContainerControl = Me
        '
        'FraStock
        '
        Me.FraStock.BackColor = System.Drawing.Color.LightSteelBlue
        Me.FraStock.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FraStock.Controls.Add(Me.DgStock)
        Me.FraStock.Controls.Add(Me.Label17)
        Me.FraStock.Controls.Add(Me.LblStock)
        Me.FraStock.Location = New System.Drawing.Point(656, 7)
        Me.FraStock.Name = "FraStock"
        Me.FraStock.Size = New System.Drawing.Size(463, 148)
        Me.FraStock.TabIndex = 92
        Me.FraStock.TabStop = False
        Me.FraStock.Visible = False
        '
        'DgStock
        '
        Me.DgStock.AllowUserToAddRows = False
        Me.DgStock.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.DgStock.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DgStock.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgStock.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DgStock.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgStock.DefaultCellStyle = DataGridViewCellStyle3
        Me.DgStock.Location = New System.Drawing.Point(11, 5)
        Me.DgStock.Name = "DgStock"
        Me.DgStock.RowHeadersVisible = False
        Me.DgStock.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgStock.Size = New System.Drawing.Size(441, 111)
        Me.DgStock.TabIndex = 52
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.DimGray
        Me.Label17.Location = New System.Drawing.Point(72, 124)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(47, 19)
        Me.Label17.TabIndex = 101
        Me.Label17.Text = "Stock"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label17.Visible = False
        '
        'LblStock
        '
        Me.LblStock.AutoSize = True
        Me.LblStock.BackColor = System.Drawing.Color.AliceBlue
        Me.LblStock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblStock.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStock.ForeColor = System.Drawing.Color.DimGray
        Me.LblStock.Location = New System.Drawing.Point(125, 123)
        Me.LblStock.Name = "LblStock"
        Me.LblStock.Size = New System.Drawing.Size(2, 21)
        Me.LblStock.TabIndex = 100
        Me.LblStock.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblStock.Visible = False
        '
        'GrpCancel
        '
        Me.GrpCancel.BackColor = System.Drawing.Color.Transparent
        Me.GrpCancel.CausesValidation = False
        Me.GrpCancel.Controls.Add(Me.Lblcancelbrcod)
        Me.GrpCancel.Controls.Add(Me.Txtcancbrcod)
        Me.GrpCancel.Controls.Add(Me.Lblcapcancel)
        Me.GrpCancel.Controls.Add(Me.Label7)
        Me.GrpCancel.Controls.Add(Me.Label5)
        Me.GrpCancel.Controls.Add(Me.txtUserID)
        Me.GrpCancel.Controls.Add(Me.txtPassword)
        Me.GrpCancel.Controls.Add(Me.BtnCancelOk)
        Me.GrpCancel.Controls.Add(Me.BtnCancelClose)
        Me.GrpCancel.Controls.Add(Me.Label57)
        Me.GrpCancel.Controls.Add(Me.LblCancelBdate)
        Me.GrpCancel.Controls.Add(Me.Label56)
        Me.GrpCancel.Controls.Add(Me.LblCancelAmt)
        Me.GrpCancel.Controls.Add(Me.Label55)
        Me.GrpCancel.Controls.Add(Me.TxtLno)
        Me.GrpCancel.Controls.Add(Me.Label54)
        Me.GrpCancel.Controls.Add(Me.CmbCtype)
        Me.GrpCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpCancel.Location = New System.Drawing.Point(96, 108)
        Me.GrpCancel.Name = "GrpCancel"
        Me.GrpCancel.Size = New System.Drawing.Size(560, 333)
        Me.GrpCancel.TabIndex = 98
        Me.GrpCancel.TabStop = False
        Me.GrpCancel.Text = "Bill Cancel"
        Me.GrpCancel.Visible = False
        '
        'Lblcancelbrcod
        '
        Me.Lblcancelbrcod.BackColor = System.Drawing.Color.AliceBlue
        Me.Lblcancelbrcod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lblcancelbrcod.Location = New System.Drawing.Point(192, 131)
        Me.Lblcancelbrcod.Name = "Lblcancelbrcod"
        Me.Lblcancelbrcod.Size = New System.Drawing.Size(361, 23)
        Me.Lblcancelbrcod.TabIndex = 176
        Me.Lblcancelbrcod.Visible = False
        '
        'Txtcancbrcod
        '
        Me.Txtcancbrcod.BackColor = System.Drawing.Color.White
        Me.Txtcancbrcod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtcancbrcod.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtcancbrcod.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Txtcancbrcod.Location = New System.Drawing.Point(106, 132)
        Me.Txtcancbrcod.MaxLength = 3
        Me.Txtcancbrcod.Name = "Txtcancbrcod"
        Me.Txtcancbrcod.Size = New System.Drawing.Size(82, 22)
        Me.Txtcancbrcod.TabIndex = 102
        Me.Txtcancbrcod.Visible = False
        '
        'Lblcapcancel
        '
        Me.Lblcapcancel.AutoSize = True
        Me.Lblcapcancel.BackColor = System.Drawing.Color.Transparent
        Me.Lblcapcancel.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblcapcancel.ForeColor = System.Drawing.Color.DimGray
        Me.Lblcapcancel.Location = New System.Drawing.Point(49, 134)
        Me.Lblcapcancel.Name = "Lblcapcancel"
        Me.Lblcapcancel.Size = New System.Drawing.Size(51, 15)
        Me.Lblcapcancel.TabIndex = 175
        Me.Lblcapcancel.Text = "Branch :"
        Me.Lblcapcancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Lblcapcancel.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DimGray
        Me.Label7.Location = New System.Drawing.Point(16, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(76, 19)
        Me.Label7.TabIndex = 168
        Me.Label7.Text = "Scan Card"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Location = New System.Drawing.Point(27, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 19)
        Me.Label5.TabIndex = 167
        Me.Label5.Text = "Password"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.Visible = False
        '
        'txtUserID
        '
        Me.txtUserID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUserID.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserID.Location = New System.Drawing.Point(106, 21)
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtUserID.Size = New System.Drawing.Size(179, 27)
        Me.txtUserID.TabIndex = 99
        Me.txtUserID.Visible = False
        '
        'txtPassword
        '
        Me.txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPassword.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(106, 50)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(179, 27)
        Me.txtPassword.TabIndex = 100
        Me.txtPassword.Visible = False
        '
        'BtnCancelOk
        '
        Me.BtnCancelOk.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCancelOk.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCancelOk.ForeColor = System.Drawing.Color.White
        Me.BtnCancelOk.Image = CType(resources.GetObject("BtnCancelOk.Image"), System.Drawing.Image)
        Me.BtnCancelOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCancelOk.Location = New System.Drawing.Point(93, 280)
        Me.BtnCancelOk.Name = "BtnCancelOk"
        Me.BtnCancelOk.Size = New System.Drawing.Size(97, 32)
        Me.BtnCancelOk.TabIndex = 105
        Me.BtnCancelOk.Text = "Ok"
        Me.BtnCancelOk.UseVisualStyleBackColor = False
        '
        'BtnCancelClose
        '
        Me.BtnCancelClose.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCancelClose.CausesValidation = False
        Me.BtnCancelClose.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCancelClose.ForeColor = System.Drawing.Color.White
        Me.BtnCancelClose.Image = CType(resources.GetObject("BtnCancelClose.Image"), System.Drawing.Image)
        Me.BtnCancelClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCancelClose.Location = New System.Drawing.Point(193, 280)
        Me.BtnCancelClose.Name = "BtnCancelClose"
        Me.BtnCancelClose.Size = New System.Drawing.Size(105, 32)
        Me.BtnCancelClose.TabIndex = 106
        Me.BtnCancelClose.TabStop = False
        Me.BtnCancelClose.Text = "&Close       "
        Me.BtnCancelClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCancelClose.UseVisualStyleBackColor = False
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.DimGray
        Me.Label57.Location = New System.Drawing.Point(39, 201)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(66, 19)
        Me.Label57.TabIndex = 153
        Me.Label57.Text = "Bill Date"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCancelBdate
        '
        Me.LblCancelBdate.BackColor = System.Drawing.Color.White
        Me.LblCancelBdate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCancelBdate.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCancelBdate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LblCancelBdate.Location = New System.Drawing.Point(111, 200)
        Me.LblCancelBdate.Name = "LblCancelBdate"
        Me.LblCancelBdate.Size = New System.Drawing.Size(179, 27)
        Me.LblCancelBdate.TabIndex = 103
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.DimGray
        Me.Label56.Location = New System.Drawing.Point(15, 238)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(90, 19)
        Me.Label56.TabIndex = 146
        Me.Label56.Text = "Bill Amount"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCancelAmt
        '
        Me.LblCancelAmt.BackColor = System.Drawing.Color.White
        Me.LblCancelAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCancelAmt.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCancelAmt.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LblCancelAmt.Location = New System.Drawing.Point(111, 236)
        Me.LblCancelAmt.Name = "LblCancelAmt"
        Me.LblCancelAmt.Size = New System.Drawing.Size(179, 27)
        Me.LblCancelAmt.TabIndex = 104
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.DimGray
        Me.Label55.Location = New System.Drawing.Point(47, 174)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(58, 19)
        Me.Label55.TabIndex = 144
        Me.Label55.Text = "Bill No."
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtLno
        '
        Me.TxtLno.BackColor = System.Drawing.Color.White
        Me.TxtLno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLno.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtLno.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TxtLno.Location = New System.Drawing.Point(111, 168)
        Me.TxtLno.MaxLength = 0
        Me.TxtLno.Name = "TxtLno"
        Me.TxtLno.Size = New System.Drawing.Size(179, 27)
        Me.TxtLno.TabIndex = 103
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.DimGray
        Me.Label54.Location = New System.Drawing.Point(63, 84)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(42, 19)
        Me.Label54.TabIndex = 142
        Me.Label54.Text = "Type"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbCtype
        '
        Me.CmbCtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCtype.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbCtype.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CmbCtype.FormattingEnabled = True
        Me.CmbCtype.Items.AddRange(New Object() {"Transfer"})
        Me.CmbCtype.Location = New System.Drawing.Point(111, 84)
        Me.CmbCtype.Name = "CmbCtype"
        Me.CmbCtype.Size = New System.Drawing.Size(133, 27)
        Me.CmbCtype.TabIndex = 101
        '
        'GrpCopy
        '
        Me.GrpCopy.BackColor = System.Drawing.Color.Transparent
        Me.GrpCopy.Controls.Add(Me.LblCopyBranch)
        Me.GrpCopy.Controls.Add(Me.TxtCopybranch)
        Me.GrpCopy.Controls.Add(Me.Lblcopybranchcaption)
        Me.GrpCopy.Controls.Add(Me.OptPrint)
        Me.GrpCopy.Controls.Add(Me.OptScreen)
        Me.GrpCopy.Controls.Add(Me.BtnCopyOk)
        Me.GrpCopy.Controls.Add(Me.BtnCopyExit)
        Me.GrpCopy.Controls.Add(Me.Label58)
        Me.GrpCopy.Controls.Add(Me.LblCopydate)
        Me.GrpCopy.Controls.Add(Me.Label60)
        Me.GrpCopy.Controls.Add(Me.LblCopyAmt)
        Me.GrpCopy.Controls.Add(Me.Label62)
        Me.GrpCopy.Controls.Add(Me.TxtCno)
        Me.GrpCopy.Controls.Add(Me.Label63)
        Me.GrpCopy.Controls.Add(Me.CmbCtyp)
        Me.GrpCopy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpCopy.Location = New System.Drawing.Point(484, 134)
        Me.GrpCopy.Name = "GrpCopy"
        Me.GrpCopy.Size = New System.Drawing.Size(564, 326)
        Me.GrpCopy.TabIndex = 98
        Me.GrpCopy.TabStop = False
        Me.GrpCopy.Text = "Bill Copy"
        Me.GrpCopy.Visible = False
        '
        'LblCopyBranch
        '
        Me.LblCopyBranch.BackColor = System.Drawing.Color.AliceBlue
        Me.LblCopyBranch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCopyBranch.Location = New System.Drawing.Point(197, 68)
        Me.LblCopyBranch.Name = "LblCopyBranch"
        Me.LblCopyBranch.Size = New System.Drawing.Size(361, 23)
        Me.LblCopyBranch.TabIndex = 173
        Me.LblCopyBranch.Visible = False
        '
        'TxtCopybranch
        '
        Me.TxtCopybranch.BackColor = System.Drawing.Color.White
        Me.TxtCopybranch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCopybranch.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCopybranch.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtCopybranch.Location = New System.Drawing.Point(111, 69)
        Me.TxtCopybranch.MaxLength = 3
        Me.TxtCopybranch.Name = "TxtCopybranch"
        Me.TxtCopybranch.Size = New System.Drawing.Size(82, 22)
        Me.TxtCopybranch.TabIndex = 124
        Me.TxtCopybranch.Visible = False
        '
        'Lblcopybranchcaption
        '
        Me.Lblcopybranchcaption.AutoSize = True
        Me.Lblcopybranchcaption.BackColor = System.Drawing.Color.Transparent
        Me.Lblcopybranchcaption.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblcopybranchcaption.ForeColor = System.Drawing.Color.DimGray
        Me.Lblcopybranchcaption.Location = New System.Drawing.Point(54, 71)
        Me.Lblcopybranchcaption.Name = "Lblcopybranchcaption"
        Me.Lblcopybranchcaption.Size = New System.Drawing.Size(51, 15)
        Me.Lblcopybranchcaption.TabIndex = 172
        Me.Lblcopybranchcaption.Text = "Branch :"
        Me.Lblcopybranchcaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Lblcopybranchcaption.Visible = False
        '
        'OptPrint
        '
        Me.OptPrint.AutoSize = True
        Me.OptPrint.ForeColor = System.Drawing.Color.DimGray
        Me.OptPrint.Location = New System.Drawing.Point(142, 221)
        Me.OptPrint.Name = "OptPrint"
        Me.OptPrint.Size = New System.Drawing.Size(57, 20)
        Me.OptPrint.TabIndex = 127
        Me.OptPrint.TabStop = True
        Me.OptPrint.Text = "Print"
        Me.OptPrint.UseVisualStyleBackColor = True
        Me.OptPrint.Visible = False
        '
        'OptScreen
        '
        Me.OptScreen.AutoSize = True
        Me.OptScreen.Checked = True
        Me.OptScreen.ForeColor = System.Drawing.Color.DimGray
        Me.OptScreen.Location = New System.Drawing.Point(30, 220)
        Me.OptScreen.Name = "OptScreen"
        Me.OptScreen.Size = New System.Drawing.Size(75, 20)
        Me.OptScreen.TabIndex = 126
        Me.OptScreen.TabStop = True
        Me.OptScreen.Text = "Screen"
        Me.OptScreen.UseVisualStyleBackColor = True
        Me.OptScreen.Visible = False
        '
        'BtnCopyOk
        '
        Me.BtnCopyOk.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCopyOk.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCopyOk.ForeColor = System.Drawing.Color.White
        Me.BtnCopyOk.Image = CType(resources.GetObject("BtnCopyOk.Image"), System.Drawing.Image)
        Me.BtnCopyOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCopyOk.Location = New System.Drawing.Point(93, 257)
        Me.BtnCopyOk.Name = "BtnCopyOk"
        Me.BtnCopyOk.Size = New System.Drawing.Size(97, 32)
        Me.BtnCopyOk.TabIndex = 128
        Me.BtnCopyOk.Text = "Ok"
        Me.BtnCopyOk.UseVisualStyleBackColor = False
        '
        'BtnCopyExit
        '
        Me.BtnCopyExit.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCopyExit.CausesValidation = False
        Me.BtnCopyExit.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCopyExit.ForeColor = System.Drawing.Color.White
        Me.BtnCopyExit.Image = CType(resources.GetObject("BtnCopyExit.Image"), System.Drawing.Image)
        Me.BtnCopyExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCopyExit.Location = New System.Drawing.Point(193, 256)
        Me.BtnCopyExit.Name = "BtnCopyExit"
        Me.BtnCopyExit.Size = New System.Drawing.Size(105, 32)
        Me.BtnCopyExit.TabIndex = 129
        Me.BtnCopyExit.TabStop = False
        Me.BtnCopyExit.Text = "&Close       "
        Me.BtnCopyExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCopyExit.UseVisualStyleBackColor = False
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.DimGray
        Me.Label58.Location = New System.Drawing.Point(39, 135)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(66, 19)
        Me.Label58.TabIndex = 153
        Me.Label58.Text = "Bill Date"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCopydate
        '
        Me.LblCopydate.BackColor = System.Drawing.Color.White
        Me.LblCopydate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCopydate.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCopydate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LblCopydate.Location = New System.Drawing.Point(111, 134)
        Me.LblCopydate.Name = "LblCopydate"
        Me.LblCopydate.Size = New System.Drawing.Size(139, 27)
        Me.LblCopydate.TabIndex = 126
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.DimGray
        Me.Label60.Location = New System.Drawing.Point(15, 172)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(90, 19)
        Me.Label60.TabIndex = 146
        Me.Label60.Text = "Bill Amount"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCopyAmt
        '
        Me.LblCopyAmt.BackColor = System.Drawing.Color.White
        Me.LblCopyAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCopyAmt.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCopyAmt.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LblCopyAmt.Location = New System.Drawing.Point(111, 170)
        Me.LblCopyAmt.Name = "LblCopyAmt"
        Me.LblCopyAmt.Size = New System.Drawing.Size(138, 27)
        Me.LblCopyAmt.TabIndex = 127
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.DimGray
        Me.Label62.Location = New System.Drawing.Point(47, 108)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(58, 19)
        Me.Label62.TabIndex = 144
        Me.Label62.Text = "Bill No."
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtCno
        '
        Me.TxtCno.BackColor = System.Drawing.Color.White
        Me.TxtCno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCno.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCno.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TxtCno.Location = New System.Drawing.Point(111, 102)
        Me.TxtCno.MaxLength = 0
        Me.TxtCno.Name = "TxtCno"
        Me.TxtCno.Size = New System.Drawing.Size(138, 27)
        Me.TxtCno.TabIndex = 125
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.DimGray
        Me.Label63.Location = New System.Drawing.Point(63, 35)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(42, 19)
        Me.Label63.TabIndex = 142
        Me.Label63.Text = "Type"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbCtyp
        '
        Me.CmbCtyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCtyp.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbCtyp.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CmbCtyp.FormattingEnabled = True
        Me.CmbCtyp.Items.AddRange(New Object() {"Transfer"})
        Me.CmbCtyp.Location = New System.Drawing.Point(111, 35)
        Me.CmbCtyp.Name = "CmbCtyp"
        Me.CmbCtyp.Size = New System.Drawing.Size(133, 27)
        Me.CmbCtyp.TabIndex = 123
        '
        'FraKey
        '
        Me.FraKey.BackColor = System.Drawing.Color.Transparent
        Me.FraKey.CausesValidation = False
        Me.FraKey.Controls.Add(Me.FraAlpha)
        Me.FraKey.Controls.Add(Me.Cmdpoint)
        Me.FraKey.Controls.Add(Me.Cmd0)
        Me.FraKey.Controls.Add(Me.Cmd9)
        Me.FraKey.Controls.Add(Me.Cmd8)
        Me.FraKey.Controls.Add(Me.Cmd7)
        Me.FraKey.Controls.Add(Me.Cmd6)
        Me.FraKey.Controls.Add(Me.Cmd5)
        Me.FraKey.Controls.Add(Me.Cmd4)
        Me.FraKey.Controls.Add(Me.Cmd3)
        Me.FraKey.Controls.Add(Me.Cmd2)
        Me.FraKey.Controls.Add(Me.Cmd1)
        Me.FraKey.Location = New System.Drawing.Point(449, 584)
        Me.FraKey.Name = "FraKey"
        Me.FraKey.Size = New System.Drawing.Size(534, 185)
        Me.FraKey.TabIndex = 99
        Me.FraKey.TabStop = False
        Me.FraKey.Visible = False
        '
        'FraAlpha
        '
        Me.FraAlpha.CausesValidation = False
        Me.FraAlpha.Controls.Add(Me.CmdMinus)
        Me.FraAlpha.Controls.Add(Me.CmdPlus)
        Me.FraAlpha.Controls.Add(Me.CmdExcl)
        Me.FraAlpha.Controls.Add(Me.CmdOk)
        Me.FraAlpha.Controls.Add(Me.CmdHash)
        Me.FraAlpha.Controls.Add(Me.CmdClear)
        Me.FraAlpha.Controls.Add(Me.CmdStar)
        Me.FraAlpha.Controls.Add(Me.CmdZ)
        Me.FraAlpha.Controls.Add(Me.CmdY)
        Me.FraAlpha.Controls.Add(Me.CmdX)
        Me.FraAlpha.Controls.Add(Me.CmdW)
        Me.FraAlpha.Controls.Add(Me.CmdV)
        Me.FraAlpha.Controls.Add(Me.CmdU)
        Me.FraAlpha.Controls.Add(Me.CmdT)
        Me.FraAlpha.Controls.Add(Me.CmdS)
        Me.FraAlpha.Controls.Add(Me.CmdR)
        Me.FraAlpha.Controls.Add(Me.CmdQ)
        Me.FraAlpha.Controls.Add(Me.CmdP)
        Me.FraAlpha.Controls.Add(Me.CmdO)
        Me.FraAlpha.Controls.Add(Me.CmdN)
        Me.FraAlpha.Controls.Add(Me.cmdM)
        Me.FraAlpha.Controls.Add(Me.CmdG)
        Me.FraAlpha.Controls.Add(Me.CmdF)
        Me.FraAlpha.Controls.Add(Me.CmdL)
        Me.FraAlpha.Controls.Add(Me.CmdK)
        Me.FraAlpha.Controls.Add(Me.CmdJ)
        Me.FraAlpha.Controls.Add(Me.CmdI)
        Me.FraAlpha.Controls.Add(Me.CmdH)
        Me.FraAlpha.Controls.Add(Me.CmdE)
        Me.FraAlpha.Controls.Add(Me.CmdD)
        Me.FraAlpha.Controls.Add(Me.CmdC)
        Me.FraAlpha.Controls.Add(Me.CmdB)
        Me.FraAlpha.Controls.Add(Me.CmdA)
        Me.FraAlpha.Location = New System.Drawing.Point(4, 54)
        Me.FraAlpha.Name = "FraAlpha"
        Me.FraAlpha.Size = New System.Drawing.Size(529, 126)
        Me.FraAlpha.TabIndex = 54
        Me.FraAlpha.TabStop = False
        '
        'CmdMinus
        '
        Me.CmdMinus.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdMinus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdMinus.CausesValidation = False
        Me.CmdMinus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdMinus.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdMinus.ForeColor = System.Drawing.Color.White
        Me.CmdMinus.Location = New System.Drawing.Point(383, 83)
        Me.CmdMinus.Name = "CmdMinus"
        Me.CmdMinus.Size = New System.Drawing.Size(44, 42)
        Me.CmdMinus.TabIndex = 106
        Me.CmdMinus.TabStop = False
        Me.CmdMinus.Text = "-"
        Me.CmdMinus.UseVisualStyleBackColor = False
        '
        'CmdPlus
        '
        Me.CmdPlus.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdPlus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdPlus.CausesValidation = False
        Me.CmdPlus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdPlus.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdPlus.ForeColor = System.Drawing.Color.White
        Me.CmdPlus.Location = New System.Drawing.Point(337, 83)
        Me.CmdPlus.Name = "CmdPlus"
        Me.CmdPlus.Size = New System.Drawing.Size(44, 42)
        Me.CmdPlus.TabIndex = 105
        Me.CmdPlus.TabStop = False
        Me.CmdPlus.Text = "+"
        Me.CmdPlus.UseVisualStyleBackColor = False
        '
        'CmdExcl
        '
        Me.CmdExcl.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdExcl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdExcl.CausesValidation = False
        Me.CmdExcl.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdExcl.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdExcl.ForeColor = System.Drawing.Color.White
        Me.CmdExcl.Location = New System.Drawing.Point(287, 84)
        Me.CmdExcl.Name = "CmdExcl"
        Me.CmdExcl.Size = New System.Drawing.Size(44, 42)
        Me.CmdExcl.TabIndex = 73
        Me.CmdExcl.TabStop = False
        Me.CmdExcl.Text = "!"
        Me.CmdExcl.UseVisualStyleBackColor = False
        '
        'CmdOk
        '
        Me.CmdOk.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdOk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdOk.CausesValidation = False
        Me.CmdOk.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdOk.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdOk.ForeColor = System.Drawing.Color.White
        Me.CmdOk.Image = CType(resources.GetObject("CmdOk.Image"), System.Drawing.Image)
        Me.CmdOk.Location = New System.Drawing.Point(482, 84)
        Me.CmdOk.Name = "CmdOk"
        Me.CmdOk.Size = New System.Drawing.Size(44, 42)
        Me.CmdOk.TabIndex = 72
        Me.CmdOk.TabStop = False
        Me.CmdOk.UseVisualStyleBackColor = False
        '
        'CmdHash
        '
        Me.CmdHash.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdHash.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdHash.CausesValidation = False
        Me.CmdHash.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdHash.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdHash.ForeColor = System.Drawing.Color.White
        Me.CmdHash.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdHash.Location = New System.Drawing.Point(245, 83)
        Me.CmdHash.Name = "CmdHash"
        Me.CmdHash.Size = New System.Drawing.Size(44, 42)
        Me.CmdHash.TabIndex = 104
        Me.CmdHash.TabStop = False
        Me.CmdHash.Text = "#"
        Me.CmdHash.UseVisualStyleBackColor = False
        '
        'CmdClear
        '
        Me.CmdClear.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdClear.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdClear.CausesValidation = False
        Me.CmdClear.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdClear.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClear.ForeColor = System.Drawing.Color.White
        Me.CmdClear.Image = CType(resources.GetObject("CmdClear.Image"), System.Drawing.Image)
        Me.CmdClear.Location = New System.Drawing.Point(431, 83)
        Me.CmdClear.Name = "CmdClear"
        Me.CmdClear.Size = New System.Drawing.Size(44, 42)
        Me.CmdClear.TabIndex = 70
        Me.CmdClear.TabStop = False
        Me.CmdClear.UseVisualStyleBackColor = False
        '
        'CmdStar
        '
        Me.CmdStar.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdStar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdStar.CausesValidation = False
        Me.CmdStar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdStar.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdStar.ForeColor = System.Drawing.Color.White
        Me.CmdStar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdStar.Location = New System.Drawing.Point(196, 83)
        Me.CmdStar.Name = "CmdStar"
        Me.CmdStar.Size = New System.Drawing.Size(44, 42)
        Me.CmdStar.TabIndex = 103
        Me.CmdStar.TabStop = False
        Me.CmdStar.Text = "*"
        Me.CmdStar.UseVisualStyleBackColor = False
        '
        'CmdZ
        '
        Me.CmdZ.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdZ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdZ.CausesValidation = False
        Me.CmdZ.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdZ.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdZ.ForeColor = System.Drawing.Color.White
        Me.CmdZ.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdZ.Location = New System.Drawing.Point(153, 83)
        Me.CmdZ.Name = "CmdZ"
        Me.CmdZ.Size = New System.Drawing.Size(44, 42)
        Me.CmdZ.TabIndex = 102
        Me.CmdZ.TabStop = False
        Me.CmdZ.Text = "Z"
        Me.CmdZ.UseVisualStyleBackColor = False
        '
        'CmdY
        '
        Me.CmdY.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdY.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdY.CausesValidation = False
        Me.CmdY.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdY.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdY.ForeColor = System.Drawing.Color.White
        Me.CmdY.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdY.Location = New System.Drawing.Point(103, 83)
        Me.CmdY.Name = "CmdY"
        Me.CmdY.Size = New System.Drawing.Size(44, 42)
        Me.CmdY.TabIndex = 101
        Me.CmdY.TabStop = False
        Me.CmdY.Text = "Y"
        Me.CmdY.UseVisualStyleBackColor = False
        '
        'CmdX
        '
        Me.CmdX.BackColor = System.Drawing.Color.SteelBlue
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()

    End Sub
End Class
End Namespace
