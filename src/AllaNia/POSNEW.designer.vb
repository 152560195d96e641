Namespace allaNia
Partial Class POSNEW
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(POSNEW))
        Me.TxtPc = New System.Windows.Forms.TextBox()
        Me.LblPc = New System.Windows.Forms.TextBox()
        Me.DgvItem = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PnlSub = New System.Windows.Forms.Panel()
        Me.TxtRc = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.LblRc = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.LblTax = New System.Windows.Forms.TextBox()
        Me.DgvPack = New System.Windows.Forms.DataGridView()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtMobile = New System.Windows.Forms.TextBox()
        Me.LblError = New System.Windows.Forms.Label()
        Me.DgvOffer = New System.Windows.Forms.DataGridView()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LblDnet = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtQty = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Lblnet = New System.Windows.Forms.TextBox()
        Me.LblOfferAmt = New System.Windows.Forms.TextBox()
        Me.Lbldis = New System.Windows.Forms.TextBox()
        Me.LblTot = New System.Windows.Forms.TextBox()
        Me.FraAlpha = New System.Windows.Forms.GroupBox()
        Me.CmdB = New System.Windows.Forms.Button()
        Me.CmdMinus = New System.Windows.Forms.Button()
        Me.CmdPlus = New System.Windows.Forms.Button()
        Me.CmdExcl = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CmdHash = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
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
        Me.CmdA = New System.Windows.Forms.Button()
        Me.FraStock = New System.Windows.Forms.GroupBox()
        Me.DgStock = New System.Windows.Forms.DataGridView()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LblStock = New System.Windows.Forms.Label()
        Me.PnlMain = New System.Windows.Forms.Panel()
        Me.PnlSub2 = New System.Windows.Forms.Panel()
        Me.AltCash = New System.Windows.Forms.Panel()
        Me.FraSr = New System.Windows.Forms.GroupBox()
        Me.TxtCrno = New System.Windows.Forms.TextBox()
        Me.GrpCredit = New System.Windows.Forms.GroupBox()
        Me.BtnCreditExit = New System.Windows.Forms.Button()
        Me.BtnCreditOk = New System.Windows.Forms.Button()
        Me.TxtCreditAmt = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LblCreditcode = New System.Windows.Forms.Label()
        Me.BtnCussrch = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TxtCreditCode = New System.Windows.Forms.TextBox()
        Me.BtnCredit = New System.Windows.Forms.Button()
        Me.BtnCashExit = New System.Windows.Forms.Button()
        Me.BtnCashOk = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LblBalancetopay = New System.Windows.Forms.Label()
        Me.LblColtot = New System.Windows.Forms.Label()
        Me.LblHome = New System.Windows.Forms.Label()
        Me.BtnHome = New System.Windows.Forms.Button()
        Me.BtnRedeem = New System.Windows.Forms.Button()
        Me.Lblredeemed = New System.Windows.Forms.Label()
        Me.FraRedeem = New System.Windows.Forms.GroupBox()
        Me.TxtRedeem = New System.Windows.Forms.TextBox()
        Me.BtnDis = New System.Windows.Forms.Button()
        Me.LblDisvouamt = New System.Windows.Forms.Label()
        Me.FraDisc = New System.Windows.Forms.GroupBox()
        Me.TxtDisvouno = New System.Windows.Forms.TextBox()
        Me.BtnCard = New System.Windows.Forms.Button()
        Me.TxtCardpay = New System.Windows.Forms.TextBox()
        Me.BtnCash = New System.Windows.Forms.Button()
        Me.TxtCashPaid = New System.Windows.Forms.TextBox()
        Me.CmbCurrency = New System.Windows.Forms.ComboBox()
        Me.LblBillamt = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CmdSr = New System.Windows.Forms.Button()
        Me.BtnPinelab = New System.Windows.Forms.Button()
        Me.LblSodamt = New System.Windows.Forms.Label()
        Me.TxtSodqty = New System.Windows.Forms.TextBox()
        Me.TxtSodrate = New System.Windows.Forms.TextBox()
        Me.LblSod = New System.Windows.Forms.Label()
        Me.TxtSod = New System.Windows.Forms.TextBox()
        Me.DgvPay = New System.Windows.Forms.DataGridView()
        Me.LblRtn = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.FraHd = New System.Windows.Forms.Panel()
        Me.TxtSodHd = New System.Windows.Forms.TextBox()
        Me.GrpCreditH = New System.Windows.Forms.GroupBox()
        Me.LblSodHd = New System.Windows.Forms.TextBox()
        Me.LblSodAmtHd = New System.Windows.Forms.TextBox()
        Me.TxtSodRateHd = New System.Windows.Forms.TextBox()
        Me.TxtSodQtyHd = New System.Windows.Forms.TextBox()
        Me.BtnCreditHdExit = New System.Windows.Forms.Button()
        Me.BtnCreditHdOk = New System.Windows.Forms.Button()
        Me.TxtCreditAmtHd = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.LblCreditcodeHd = New System.Windows.Forms.Label()
        Me.BtncusrchHd = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TxtCreditCodeHd = New System.Windows.Forms.TextBox()
        Me.LblNmHd = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.LblHdAmount = New System.Windows.Forms.Label()
        Me.TxtHdBillno = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.BtnHdCredit = New System.Windows.Forms.Button()
        Me.CmdCloseHd = New System.Windows.Forms.Button()
        Me.CmdPrintHd = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.LblBalancetopayHd = New System.Windows.Forms.Label()
        Me.LblColtotHd = New System.Windows.Forms.Label()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.TxtCardPaidHd = New System.Windows.Forms.TextBox()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.TxtCashPaidHd = New System.Windows.Forms.TextBox()
        Me.DgvHd = New System.Windows.Forms.DataGridView()
        Me.GrpCancel = New System.Windows.Forms.GroupBox()
        Me.GrpC1 = New System.Windows.Forms.GroupBox()
        Me.LblCancelAmt = New System.Windows.Forms.Label()
        Me.LblCancelBdate = New System.Windows.Forms.Label()
        Me.TxtLno = New System.Windows.Forms.TextBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.CmbCtype = New System.Windows.Forms.ComboBox()
        Me.DgvNostock = New System.Windows.Forms.DataGridView()
        Me.txtUserID = New System.Windows.Forms.TextBox()
        Me.Lblscancard = New System.Windows.Forms.Label()
        Me.FraFinger = New System.Windows.Forms.GroupBox()
        Me.cboReaders2 = New System.Windows.Forms.ComboBox()
        Me.txtReaderSelected = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.pbFingerprint = New System.Windows.Forms.PictureBox()
        Me.btnCapture = New System.Windows.Forms.Button()
        Me.BtnCancelOk = New System.Windows.Forms.Button()
        Me.BtnCancelClose = New System.Windows.Forms.Button()
        Me.GrpCopy = New System.Windows.Forms.GroupBox()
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
        Me.AltPayment = New System.Windows.Forms.GroupBox()
        Me.TxtCuname = New System.Windows.Forms.TextBox()
        Me.BtnPaymentOk = New System.Windows.Forms.Button()
        Me.BtnPayexit = New System.Windows.Forms.Button()
        Me.LblPoint = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtMob = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LblCrcode = New System.Windows.Forms.Label()
        Me.BtnSearch = New System.Windows.Forms.Button()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TxtCrCode = New System.Windows.Forms.TextBox()
        Me.FrSrpay = New System.Windows.Forms.GroupBox()
        Me.TxtSrpaycardno = New System.Windows.Forms.TextBox()
        Me.CmdSrpayExit = New System.Windows.Forms.Button()
        Me.CmdSrpayPrint = New System.Windows.Forms.Button()
        Me.FraCardpayment = New System.Windows.Forms.GroupBox()
        Me.LblBillamtCard = New System.Windows.Forms.Button()
        Me.BtnCardExit = New System.Windows.Forms.Button()
        Me.BtnCardOk = New System.Windows.Forms.Button()
        Me.FraCashPayment = New System.Windows.Forms.GroupBox()
        Me.LblBillamt2 = New System.Windows.Forms.Button()
        Me.BtnCashExit2 = New System.Windows.Forms.Button()
        Me.BtnCashOk2 = New System.Windows.Forms.Button()
        Me.LblBalancetopay2 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtCashPaid2 = New System.Windows.Forms.TextBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.PanelEDIT = New System.Windows.Forms.Panel()
        Me.Txtidisper = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.BtnMinus = New System.Windows.Forms.Button()
        Me.BtnPlus = New System.Windows.Forms.Button()
        Me.BtnEditOk = New System.Windows.Forms.Button()
        Me.TxtEdRate = New System.Windows.Forms.TextBox()
        Me.TxtEdQty = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.LblEpmnm = New System.Windows.Forms.Label()
        Me.Lblfirm = New System.Windows.Forms.Label()
        Me.PicLogo = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LblHeading = New System.Windows.Forms.Label()
        Me.Panelstatusbar = New System.Windows.Forms.Panel()
        Me.LblStat = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.BtnCashdraw = New System.Windows.Forms.Button()
        Me.BtnFav5 = New System.Windows.Forms.Button()
        Me.Btnfav4 = New System.Windows.Forms.Button()
        Me.Btnfav3 = New System.Windows.Forms.Button()
        Me.BtnFav2 = New System.Windows.Forms.Button()
        Me.BtnFav1 = New System.Windows.Forms.Button()
        Me.CmdOk = New System.Windows.Forms.Button()
        Me.Panelpaybuttons = New System.Windows.Forms.Panel()
        Me.BtnPayCash = New System.Windows.Forms.Button()
        Me.BtnPayOther = New System.Windows.Forms.Button()
        Me.BtnPayCard = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.CmdPoint = New System.Windows.Forms.Button()
        Me.BtnHd = New System.Windows.Forms.Button()
        Me.CmdSrpay = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnUpdate = New System.Windows.Forms.Button()
        Me.cmd9 = New System.Windows.Forms.Button()
        Me.BtnCopy = New System.Windows.Forms.Button()
        Me.BtnCashDisc = New System.Windows.Forms.Button()
        Me.Cmd7 = New System.Windows.Forms.Button()
        Me.cmd8 = New System.Windows.Forms.Button()
        Me.Cmd3 = New System.Windows.Forms.Button()
        Me.cmd4 = New System.Windows.Forms.Button()
        Me.CmdCust = New System.Windows.Forms.Button()
        Me.cmd1 = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.Cmd6 = New System.Windows.Forms.Button()
        Me.BtnCheckOffer = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.CmdClear = New System.Windows.Forms.Button()
        Me.Cmd0 = New System.Windows.Forms.Button()
        Me.BtnLeft = New System.Windows.Forms.Button()
        Me.BtnRight = New System.Windows.Forms.Button()
        Me.Cmd00 = New System.Windows.Forms.Button()
        Me.Cmd5 = New System.Windows.Forms.Button()
        Me.Cmd2 = New System.Windows.Forms.Button()
        Me.PanelFav = New System.Windows.Forms.Panel()
        Me.BtnFavOk = New System.Windows.Forms.Button()
        Me.DgvFav = New System.Windows.Forms.DataGridView()
        Me.ErrMsg = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Mscomm1 = New System.IO.Ports.SerialPort(Me.components)
        Me.ListHold = New System.Windows.Forms.ListBox()
        CType(Me.DgvItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlSub.SuspendLayout()
        CType(Me.DgvPack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvOffer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraAlpha.SuspendLayout()
        Me.FraStock.SuspendLayout()
        CType(Me.DgStock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlMain.SuspendLayout()
        Me.PnlSub2.SuspendLayout()
        Me.AltCash.SuspendLayout()
        Me.FraSr.SuspendLayout()
        Me.GrpCredit.SuspendLayout()
        Me.FraRedeem.SuspendLayout()
        Me.FraDisc.SuspendLayout()
        CType(Me.DgvPay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraHd.SuspendLayout()
        Me.GrpCreditH.SuspendLayout()
        CType(Me.DgvHd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpCancel.SuspendLayout()
        Me.GrpC1.SuspendLayout()
        CType(Me.DgvNostock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraFinger.SuspendLayout()
        CType(Me.pbFingerprint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpCopy.SuspendLayout()
        Me.AltPayment.SuspendLayout()
        Me.FrSrpay.SuspendLayout()
        Me.FraCardpayment.SuspendLayout()
        Me.FraCashPayment.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.PanelEDIT.SuspendLayout()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panelstatusbar.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panelpaybuttons.SuspendLayout()
        Me.PanelFav.SuspendLayout()
        CType(Me.DgvFav, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrMsg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtPc
        '
        Me.TxtPc.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtPc.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPc.Location = New System.Drawing.Point(12, 26)
        Me.TxtPc.Name = "TxtPc"
        Me.TxtPc.Size = New System.Drawing.Size(132, 25)
        Me.TxtPc.TabIndex = 0
        '
        'LblPc
        '
        Me.LblPc.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblPc.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPc.Location = New System.Drawing.Point(146, 26)
        Me.LblPc.Name = "LblPc"
        Me.LblPc.ReadOnly = True
        Me.LblPc.Size = New System.Drawing.Size(298, 25)
        Me.LblPc.TabIndex = 1
        Me.LblPc.TabStop = False
        '
        'DgvItem
        '
        Me.DgvItem.AllowUserToAddRows = False
        Me.DgvItem.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvItem.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvItem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvItem.DefaultCellStyle = DataGridViewCellStyle13
        Me.DgvItem.Location = New System.Drawing.Point(12, 54)
        Me.DgvItem.Name = "DgvItem"
        Me.DgvItem.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvItem.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DgvItem.RowHeadersVisible = False
        Me.DgvItem.Size = New System.Drawing.Size(506, 335)
        Me.DgvItem.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(11, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(119, 15)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "Scan / Enter the Item"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(144, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 15)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Item Description"
        '
        'PnlSub
        '
        Me.PnlSub.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PnlSub.Controls.Add(Me.TxtRc)
        Me.PnlSub.Controls.Add(Me.Label33)
        Me.PnlSub.Controls.Add(Me.LblRc)
        Me.PnlSub.Controls.Add(Me.Label32)
        Me.PnlSub.Controls.Add(Me.LblTax)
        Me.PnlSub.Controls.Add(Me.DgvPack)
        Me.PnlSub.Controls.Add(Me.Label10)
        Me.PnlSub.Controls.Add(Me.TxtMobile)
        Me.PnlSub.Controls.Add(Me.LblError)
        Me.PnlSub.Controls.Add(Me.DgvOffer)
        Me.PnlSub.Controls.Add(Me.Label7)
        Me.PnlSub.Controls.Add(Me.Label2)
        Me.PnlSub.Controls.Add(Me.Label6)
        Me.PnlSub.Controls.Add(Me.Label1)
        Me.PnlSub.Controls.Add(Me.Label5)
        Me.PnlSub.Controls.Add(Me.LblPc)
        Me.PnlSub.Controls.Add(Me.DgvItem)
        Me.PnlSub.Controls.Add(Me.TxtPc)
        Me.PnlSub.Controls.Add(Me.LblDnet)
        Me.PnlSub.Controls.Add(Me.Label4)
        Me.PnlSub.Controls.Add(Me.TxtQty)
        Me.PnlSub.Controls.Add(Me.Label3)
        Me.PnlSub.Controls.Add(Me.Lblnet)
        Me.PnlSub.Controls.Add(Me.LblOfferAmt)
        Me.PnlSub.Controls.Add(Me.Lbldis)
        Me.PnlSub.Controls.Add(Me.LblTot)
        Me.PnlSub.Controls.Add(Me.FraAlpha)
        Me.PnlSub.Controls.Add(Me.FraStock)
        Me.PnlSub.Location = New System.Drawing.Point(12, 38)
        Me.PnlSub.Name = "PnlSub"
        Me.PnlSub.Size = New System.Drawing.Size(527, 638)
        Me.PnlSub.TabIndex = 0
        '
        'TxtRc
        '
        Me.TxtRc.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRc.ForeColor = System.Drawing.Color.Black
        Me.TxtRc.Location = New System.Drawing.Point(79, 510)
        Me.TxtRc.Name = "TxtRc"
        Me.TxtRc.Size = New System.Drawing.Size(49, 23)
        Me.TxtRc.TabIndex = 0
        Me.TxtRc.TabStop = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(4, 513)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(69, 17)
        Me.Label33.TabIndex = 176
        Me.Label33.Text = "Sales Man"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblRc
        '
        Me.LblRc.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblRc.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblRc.Location = New System.Drawing.Point(131, 510)
        Me.LblRc.Name = "LblRc"
        Me.LblRc.ReadOnly = True
        Me.LblRc.Size = New System.Drawing.Size(95, 23)
        Me.LblRc.TabIndex = 175
        Me.LblRc.TabStop = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label32.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(407, 577)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(25, 15)
        Me.Label32.TabIndex = 173
        Me.Label32.Text = "Tax"
        '
        'LblTax
        '
        Me.LblTax.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblTax.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTax.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblTax.Location = New System.Drawing.Point(438, 573)
        Me.LblTax.Name = "LblTax"
        Me.LblTax.ReadOnly = True
        Me.LblTax.Size = New System.Drawing.Size(81, 25)
        Me.LblTax.TabIndex = 172
        Me.LblTax.TabStop = False
        '
        'DgvPack
        '
        Me.DgvPack.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvPack.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DgvPack.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightCoral
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvPack.DefaultCellStyle = DataGridViewCellStyle4
        Me.DgvPack.Location = New System.Drawing.Point(12, 321)
        Me.DgvPack.Name = "DgvPack"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvPack.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DgvPack.Size = New System.Drawing.Size(504, 140)
        Me.DgvPack.TabIndex = 171
        Me.DgvPack.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DimGray
        Me.Label10.Location = New System.Drawing.Point(4, 537)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(45, 15)
        Me.Label10.TabIndex = 170
        Me.Label10.Text = "Mobile"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtMobile
        '
        Me.TxtMobile.BackColor = System.Drawing.Color.White
        Me.TxtMobile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMobile.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMobile.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtMobile.HideSelection = False
        Me.TxtMobile.Location = New System.Drawing.Point(52, 536)
        Me.TxtMobile.MaxLength = 10
        Me.TxtMobile.Name = "TxtMobile"
        Me.TxtMobile.Size = New System.Drawing.Size(128, 23)
        Me.TxtMobile.TabIndex = 169
        '
        'LblError
        '
        Me.LblError.AutoSize = True
        Me.LblError.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblError.ForeColor = System.Drawing.Color.Red
        Me.ErrMsg.SetIconAlignment(Me.LblError, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.LblError.Location = New System.Drawing.Point(500, 258)
        Me.LblError.Name = "LblError"
        Me.LblError.Size = New System.Drawing.Size(0, 19)
        Me.LblError.TabIndex = 162
        '
        'DgvOffer
        '
        Me.DgvOffer.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvOffer.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DgvOffer.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvOffer.DefaultCellStyle = DataGridViewCellStyle11
        Me.DgvOffer.Location = New System.Drawing.Point(12, 397)
        Me.DgvOffer.Name = "DgvOffer"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvOffer.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DgvOffer.Size = New System.Drawing.Size(506, 111)
        Me.DgvOffer.TabIndex = 160
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label7.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(443, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 15)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "Quantity"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(232, 607)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(73, 15)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "Net Amount"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(232, 577)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 15)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "Offer Amount"
        '
        'LblDnet
        '
        Me.LblDnet.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblDnet.Enabled = False
        Me.LblDnet.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LblDnet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblDnet.Font = New System.Drawing.Font("Segoe UI Semibold", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDnet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.LblDnet.Location = New System.Drawing.Point(12, 562)
        Me.LblDnet.Name = "LblDnet"
        Me.LblDnet.Size = New System.Drawing.Size(217, 68)
        Me.LblDnet.TabIndex = 0
        Me.LblDnet.TabStop = False
        Me.LblDnet.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblDnet.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(232, 550)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 15)
        Me.Label4.TabIndex = 34
        Me.Label4.Text = "Discount"
        '
        'TxtQty
        '
        Me.TxtQty.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtQty.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtQty.Location = New System.Drawing.Point(446, 26)
        Me.TxtQty.Name = "TxtQty"
        Me.TxtQty.Size = New System.Drawing.Size(72, 25)
        Me.TxtQty.TabIndex = 1
        Me.TxtQty.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(232, 522)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 15)
        Me.Label3.TabIndex = 34
        Me.Label3.Text = "Total Amount"
        '
        'Lblnet
        '
        Me.Lblnet.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Lblnet.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblnet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Lblnet.Location = New System.Drawing.Point(326, 597)
        Me.Lblnet.Name = "Lblnet"
        Me.Lblnet.ReadOnly = True
        Me.Lblnet.Size = New System.Drawing.Size(193, 33)
        Me.Lblnet.TabIndex = 1
        Me.Lblnet.TabStop = False
        '
        'LblOfferAmt
        '
        Me.LblOfferAmt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblOfferAmt.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblOfferAmt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblOfferAmt.Location = New System.Drawing.Point(326, 570)
        Me.LblOfferAmt.Name = "LblOfferAmt"
        Me.LblOfferAmt.ReadOnly = True
        Me.LblOfferAmt.Size = New System.Drawing.Size(81, 25)
        Me.LblOfferAmt.TabIndex = 1
        Me.LblOfferAmt.TabStop = False
        '
        'Lbldis
        '
        Me.Lbldis.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Lbldis.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbldis.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Lbldis.Location = New System.Drawing.Point(326, 543)
        Me.Lbldis.Name = "Lbldis"
        Me.Lbldis.ReadOnly = True
        Me.Lbldis.Size = New System.Drawing.Size(193, 25)
        Me.Lbldis.TabIndex = 1
        '
        'LblTot
        '
        Me.LblTot.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblTot.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTot.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblTot.Location = New System.Drawing.Point(326, 516)
        Me.LblTot.Name = "LblTot"
        Me.LblTot.ReadOnly = True
        Me.LblTot.Size = New System.Drawing.Size(193, 25)
        Me.LblTot.TabIndex = 1
        Me.LblTot.TabStop = False
        '
        'FraAlpha
        '
        Me.FraAlpha.CausesValidation = False
        Me.FraAlpha.Controls.Add(Me.CmdB)
        Me.FraAlpha.Controls.Add(Me.CmdMinus)
        Me.FraAlpha.Controls.Add(Me.CmdPlus)
        Me.FraAlpha.Controls.Add(Me.CmdExcl)
        Me.FraAlpha.Controls.Add(Me.Button1)
        Me.FraAlpha.Controls.Add(Me.CmdHash)
        Me.FraAlpha.Controls.Add(Me.Button2)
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
        Me.FraAlpha.Controls.Add(Me.CmdA)
        Me.FraAlpha.Location = New System.Drawing.Point(152, 163)
        Me.FraAlpha.Name = "FraAlpha"
        Me.FraAlpha.Size = New System.Drawing.Size(696, 208)
        Me.FraAlpha.TabIndex = 165
        Me.FraAlpha.TabStop = False
        Me.FraAlpha.Visible = False
        '
        'CmdB
        '
        Me.CmdB.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdB.CausesValidation = False
        Me.CmdB.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdB.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdB.ForeColor = System.Drawing.Color.White
        Me.CmdB.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdB.Location = New System.Drawing.Point(353, 112)
        Me.CmdB.Name = "CmdB"
        Me.CmdB.Size = New System.Drawing.Size(64, 52)
        Me.CmdB.TabIndex = 107
        Me.CmdB.TabStop = False
        Me.CmdB.Text = "B"
        Me.CmdB.UseVisualStyleBackColor = False
        '
        'CmdMinus
        '
        Me.CmdMinus.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdMinus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdMinus.CausesValidation = False
        Me.CmdMinus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdMinus.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdMinus.ForeColor = System.Drawing.Color.White
        Me.CmdMinus.Location = New System.Drawing.Point(19, 112)
        Me.CmdMinus.Name = "CmdMinus"
        Me.CmdMinus.Size = New System.Drawing.Size(64, 52)
        Me.CmdMinus.TabIndex = 106
        Me.CmdMinus.TabStop = False
        Me.CmdMinus.Text = "-"
        Me.CmdMinus.UseVisualStyleBackColor = False
        '
        'CmdPlus
        '
        Me.CmdPlus.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdPlus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdPlus.CausesValidation = False
        Me.CmdPlus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdPlus.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdPlus.ForeColor = System.Drawing.Color.White
        Me.CmdPlus.Location = New System.Drawing.Point(420, 219)
        Me.CmdPlus.Name = "CmdPlus"
        Me.CmdPlus.Size = New System.Drawing.Size(64, 52)
        Me.CmdPlus.TabIndex = 105
        Me.CmdPlus.TabStop = False
        Me.CmdPlus.Text = "+"
        Me.CmdPlus.UseVisualStyleBackColor = False
        '
        'CmdExcl
        '
        Me.CmdExcl.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdExcl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdExcl.CausesValidation = False
        Me.CmdExcl.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdExcl.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdExcl.ForeColor = System.Drawing.Color.White
        Me.CmdExcl.Location = New System.Drawing.Point(557, 267)
        Me.CmdExcl.Name = "CmdExcl"
        Me.CmdExcl.Size = New System.Drawing.Size(64, 52)
        Me.CmdExcl.TabIndex = 73
        Me.CmdExcl.TabStop = False
        Me.CmdExcl.Text = "!"
        Me.CmdExcl.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button1.CausesValidation = False
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(627, 54)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(64, 106)
        Me.Button1.TabIndex = 72
        Me.Button1.TabStop = False
        Me.Button1.UseVisualStyleBackColor = False
        '
        'CmdHash
        '
        Me.CmdHash.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdHash.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdHash.CausesValidation = False
        Me.CmdHash.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdHash.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdHash.ForeColor = System.Drawing.Color.White
        Me.CmdHash.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdHash.Location = New System.Drawing.Point(627, 267)
        Me.CmdHash.Name = "CmdHash"
        Me.CmdHash.Size = New System.Drawing.Size(64, 52)
        Me.CmdHash.TabIndex = 104
        Me.CmdHash.TabStop = False
        Me.CmdHash.Text = "#"
        Me.CmdHash.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button2.CausesValidation = False
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button2.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(557, 112)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(64, 52)
        Me.Button2.TabIndex = 70
        Me.Button2.TabStop = False
        Me.Button2.UseVisualStyleBackColor = False
        '
        'CmdStar
        '
        Me.CmdStar.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdStar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdStar.CausesValidation = False
        Me.CmdStar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdStar.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdStar.ForeColor = System.Drawing.Color.White
        Me.CmdStar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdStar.Location = New System.Drawing.Point(627, 219)
        Me.CmdStar.Name = "CmdStar"
        Me.CmdStar.Size = New System.Drawing.Size(64, 52)
        Me.CmdStar.TabIndex = 103
        Me.CmdStar.TabStop = False
        Me.CmdStar.Text = "*"
        Me.CmdStar.UseVisualStyleBackColor = False
        '
        'CmdZ
        '
        Me.CmdZ.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdZ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdZ.CausesValidation = False
        Me.CmdZ.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdZ.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdZ.ForeColor = System.Drawing.Color.White
        Me.CmdZ.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdZ.Location = New System.Drawing.Point(88, 112)
        Me.CmdZ.Name = "CmdZ"
        Me.CmdZ.Size = New System.Drawing.Size(64, 52)
        Me.CmdZ.TabIndex = 102
        Me.CmdZ.TabStop = False
        Me.CmdZ.Text = "Z"
        Me.CmdZ.UseVisualStyleBackColor = False
        '
        'CmdY
        '
        Me.CmdY.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdY.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdY.CausesValidation = False
        Me.CmdY.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdY.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdY.ForeColor = System.Drawing.Color.White
        Me.CmdY.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdY.Location = New System.Drawing.Point(353, -2)
        Me.CmdY.Name = "CmdY"
        Me.CmdY.Size = New System.Drawing.Size(64, 52)
        Me.CmdY.TabIndex = 101
        Me.CmdY.TabStop = False
        Me.CmdY.Text = "Y"
        Me.CmdY.UseVisualStyleBackColor = False
        '
        'CmdX
        '
        Me.CmdX.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdX.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdX.CausesValidation = False
        Me.CmdX.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdX.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdX.ForeColor = System.Drawing.Color.White
        Me.CmdX.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdX.Location = New System.Drawing.Point(146, 112)
        Me.CmdX.Name = "CmdX"
        Me.CmdX.Size = New System.Drawing.Size(64, 52)
        Me.CmdX.TabIndex = 100
        Me.CmdX.TabStop = False
        Me.CmdX.Text = "X"
        Me.CmdX.UseVisualStyleBackColor = False
        '
        'CmdW
        '
        Me.CmdW.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdW.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdW.CausesValidation = False
        Me.CmdW.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdW.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdW.ForeColor = System.Drawing.Color.White
        Me.CmdW.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdW.Location = New System.Drawing.Point(88, -2)
        Me.CmdW.Name = "CmdW"
        Me.CmdW.Size = New System.Drawing.Size(64, 52)
        Me.CmdW.TabIndex = 99
        Me.CmdW.TabStop = False
        Me.CmdW.Text = "W"
        Me.CmdW.UseVisualStyleBackColor = False
        '
        'CmdV
        '
        Me.CmdV.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdV.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdV.CausesValidation = False
        Me.CmdV.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdV.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdV.ForeColor = System.Drawing.Color.White
        Me.CmdV.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdV.Location = New System.Drawing.Point(285, 112)
        Me.CmdV.Name = "CmdV"
        Me.CmdV.Size = New System.Drawing.Size(64, 52)
        Me.CmdV.TabIndex = 98
        Me.CmdV.TabStop = False
        Me.CmdV.Text = "V"
        Me.CmdV.UseVisualStyleBackColor = False
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub

End Class
End Namespace
