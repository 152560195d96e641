Namespace allaNia
Partial Class POSOLD
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle101 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle102 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle103 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle104 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle105 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle106 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle107 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle108 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle109 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle110 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle111 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle112 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle113 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle114 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle115 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle116 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle117 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle118 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle119 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle120 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle121 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle122 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle123 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle124 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle125 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle126 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle127 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle128 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle129 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle130 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle131 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle132 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle133 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.LblEpmnm = New System.Windows.Forms.Label()
        Me.BtnFav5 = New System.Windows.Forms.Button()
        Me.Btnfav4 = New System.Windows.Forms.Button()
        Me.Btnfav3 = New System.Windows.Forms.Button()
        Me.BtnFav2 = New System.Windows.Forms.Button()
        Me.BtnFav1 = New System.Windows.Forms.Button()
        Me.CmdOk = New System.Windows.Forms.Button()
        Me.PanelFav = New System.Windows.Forms.Panel()
        Me.DgvFav = New System.Windows.Forms.DataGridView()
        Me.BtnFavOk = New System.Windows.Forms.Button()
        Me.BtnMinus = New System.Windows.Forms.Button()
        Me.BtnPlus = New System.Windows.Forms.Button()
        Me.ListHold = New System.Windows.Forms.ListBox()
        Me.BtnCashdraw = New System.Windows.Forms.Button()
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
        Me.CmdJ = New System.Windows.Forms.Button()
        Me.CmdI = New System.Windows.Forms.Button()
        Me.CmdH = New System.Windows.Forms.Button()
        Me.CmdE = New System.Windows.Forms.Button()
        Me.CmdD = New System.Windows.Forms.Button()
        Me.CmdC = New System.Windows.Forms.Button()
        Me.CmdA = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtMobile = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.CmdPoint = New System.Windows.Forms.Button()
        Me.BtnHd = New System.Windows.Forms.Button()
        Me.CmdSrpay = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnUpdate = New System.Windows.Forms.Button()
        Me.cmd9 = New System.Windows.Forms.Button()
        Me.BtnCopy = New System.Windows.Forms.Button()
        Me.BtnCost = New System.Windows.Forms.Button()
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
        Me.DgvPack = New System.Windows.Forms.DataGridView()
        Me.Panelpaybuttons = New System.Windows.Forms.Panel()
        Me.BtnPayCash = New System.Windows.Forms.Button()
        Me.BtnPayOther = New System.Windows.Forms.Button()
        Me.BtnPayCard = New System.Windows.Forms.Button()
        Me.Panelstatusbar = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LblHeading = New System.Windows.Forms.Label()
        Me.Lblfirm = New System.Windows.Forms.Label()
        Me.PicLogo = New System.Windows.Forms.PictureBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.LblStat = New System.Windows.Forms.Label()
        Me.PanelEDIT = New System.Windows.Forms.Panel()
        Me.BtnEditOk = New System.Windows.Forms.Button()
        Me.TxtEdRate = New System.Windows.Forms.TextBox()
        Me.TxtEdQty = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TxtPc = New System.Windows.Forms.TextBox()
        Me.LblPc = New System.Windows.Forms.TextBox()
        Me.DgvItem = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PnlSub = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Lblnet = New System.Windows.Forms.TextBox()
        Me.LblOfferAmt = New System.Windows.Forms.TextBox()
        Me.Lbldis = New System.Windows.Forms.TextBox()
        Me.LblTot = New System.Windows.Forms.TextBox()
        Me.TxtQty = New System.Windows.Forms.TextBox()
        Me.LblDnet = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PnlMain = New System.Windows.Forms.Panel()
        Me.LblTax = New System.Windows.Forms.Label()
        Me.DgvOffer = New System.Windows.Forms.DataGridView()
        Me.FraStock = New System.Windows.Forms.GroupBox()
        Me.DgStock = New System.Windows.Forms.DataGridView()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LblStock = New System.Windows.Forms.Label()
        Me.ErrMsg = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.LblError = New System.Windows.Forms.Label()
        Me.Mscomm1 = New System.IO.Ports.SerialPort(Me.components)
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
        Me.LblBalancetopay2 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtCashPaid2 = New System.Windows.Forms.TextBox()
        CType(Me.DgvFav, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvHd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvNostock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFingerprint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvPack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvOffer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgStock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrMsg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelFav.SuspendLayout()
        Me.PnlSub2.SuspendLayout()
        Me.AltCash.SuspendLayout()
        Me.FraSr.SuspendLayout()
        Me.GrpCredit.SuspendLayout()
        Me.FraRedeem.SuspendLayout()
        Me.FraDisc.SuspendLayout()
        Me.FraHd.SuspendLayout()
        Me.GrpCreditH.SuspendLayout()
        Me.GrpCancel.SuspendLayout()
        Me.GrpC1.SuspendLayout()
        Me.FraFinger.SuspendLayout()
        Me.GrpCopy.SuspendLayout()
        Me.AltPayment.SuspendLayout()
        Me.FrSrpay.SuspendLayout()
        Me.FraCardpayment.SuspendLayout()
        Me.FraCashPayment.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panelpaybuttons.SuspendLayout()
        Me.Panelstatusbar.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PanelEDIT.SuspendLayout()
        Me.PnlSub.SuspendLayout()
        Me.PnlMain.SuspendLayout()
        Me.FraStock.SuspendLayout()
        Me.FraAlpha.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblEpmnm
        '
        Me.LblEpmnm.AutoSize = True
        Me.LblEpmnm.BackColor = System.Drawing.Color.Transparent
        Me.LblEpmnm.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEpmnm.ForeColor = System.Drawing.Color.DimGray
        Me.LblEpmnm.Location = New System.Drawing.Point(26, 5)
        Me.LblEpmnm.Name = "LblEpmnm"
        Me.LblEpmnm.Size = New System.Drawing.Size(108, 20)
        Me.LblEpmnm.TabIndex = 141
        Me.LblEpmnm.Text = "Product Name"
        Me.LblEpmnm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnFav5
        '
        Me.BtnFav5.BackColor = System.Drawing.Color.LightCyan
        Me.BtnFav5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFav5.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnFav5.ForeColor = System.Drawing.Color.Gold
        Me.BtnFav5.Location = New System.Drawing.Point(378, 484)
        Me.BtnFav5.Name = "BtnFav5"
        Me.BtnFav5.Size = New System.Drawing.Size(91, 45)
        Me.BtnFav5.TabIndex = 7
        Me.BtnFav5.TabStop = False
        Me.BtnFav5.Text = "Fav-5"
        Me.BtnFav5.UseVisualStyleBackColor = False
        '
        'Btnfav4
        '
        Me.Btnfav4.BackColor = System.Drawing.Color.LightCyan
        Me.Btnfav4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btnfav4.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btnfav4.ForeColor = System.Drawing.Color.Gold
        Me.Btnfav4.Location = New System.Drawing.Point(286, 484)
        Me.Btnfav4.Name = "Btnfav4"
        Me.Btnfav4.Size = New System.Drawing.Size(91, 45)
        Me.Btnfav4.TabIndex = 6
        Me.Btnfav4.TabStop = False
        Me.Btnfav4.Text = "Fav-4"
        Me.Btnfav4.UseVisualStyleBackColor = False
        '
        'Btnfav3
        '
        Me.Btnfav3.BackColor = System.Drawing.Color.LightCyan
        Me.Btnfav3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btnfav3.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btnfav3.ForeColor = System.Drawing.Color.Gold
        Me.Btnfav3.Location = New System.Drawing.Point(194, 484)
        Me.Btnfav3.Name = "Btnfav3"
        Me.Btnfav3.Size = New System.Drawing.Size(91, 45)
        Me.Btnfav3.TabIndex = 5
        Me.Btnfav3.TabStop = False
        Me.Btnfav3.Text = "Fav-3"
        Me.Btnfav3.UseVisualStyleBackColor = False
        '
        'BtnFav2
        '
        Me.BtnFav2.BackColor = System.Drawing.Color.LightCyan
        Me.BtnFav2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFav2.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnFav2.ForeColor = System.Drawing.Color.Gold
        Me.BtnFav2.Location = New System.Drawing.Point(102, 485)
        Me.BtnFav2.Name = "BtnFav2"
        Me.BtnFav2.Size = New System.Drawing.Size(91, 45)
        Me.BtnFav2.TabIndex = 4
        Me.BtnFav2.TabStop = False
        Me.BtnFav2.Text = "Fav-2"
        Me.BtnFav2.UseVisualStyleBackColor = False
        '
        'BtnFav1
        '
        Me.BtnFav1.BackColor = System.Drawing.Color.LightCyan
        Me.BtnFav1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFav1.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnFav1.ForeColor = System.Drawing.Color.Gold
        Me.BtnFav1.Location = New System.Drawing.Point(8, 486)
        Me.BtnFav1.Name = "BtnFav1"
        Me.BtnFav1.Size = New System.Drawing.Size(93, 45)
        Me.BtnFav1.TabIndex = 3
        Me.BtnFav1.TabStop = False
        Me.BtnFav1.Text = "Fav-1"
        Me.BtnFav1.UseVisualStyleBackColor = False
        '
        'CmdOk
        '
        Me.CmdOk.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdOk.Font = New System.Drawing.Font("Segoe UI Semibold", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdOk.ForeColor = System.Drawing.Color.White
        Me.CmdOk.Location = New System.Drawing.Point(289, 282)
        Me.CmdOk.Name = "CmdOk"
        Me.CmdOk.Size = New System.Drawing.Size(180, 67)
        Me.CmdOk.TabIndex = 2
        Me.CmdOk.TabStop = False
        Me.CmdOk.Text = "Enter"
        Me.CmdOk.UseVisualStyleBackColor = False
        '
        'PanelFav
        '
        Me.PanelFav.Controls.Add(Me.BtnFavOk)
        Me.PanelFav.Controls.Add(Me.DgvFav)
        Me.PanelFav.Location = New System.Drawing.Point(529, 151)
        Me.PanelFav.Name = "PanelFav"
        Me.PanelFav.Size = New System.Drawing.Size(480, 532)
        Me.PanelFav.TabIndex = 40
        Me.PanelFav.Visible = False
        '
        'DgvFav
        '
        Me.DgvFav.AllowUserToAddRows = False
        Me.DgvFav.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle101.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle101.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle101.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle101.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle101.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle101.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle101.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvFav.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle101
        Me.DgvFav.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle102.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle102.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle102.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle102.ForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle102.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle102.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle102.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvFav.DefaultCellStyle = DataGridViewCellStyle102
        Me.DgvFav.Location = New System.Drawing.Point(8, 5)
        Me.DgvFav.Name = "DgvFav"
        DataGridViewCellStyle103.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle103.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle103.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle103.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle103.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle103.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle103.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvFav.RowHeadersDefaultCellStyle = DataGridViewCellStyle103
        Me.DgvFav.RowHeadersVisible = False
        Me.DgvFav.Size = New System.Drawing.Size(463, 451)
        Me.DgvFav.TabIndex = 3
        '
        'BtnFavOk
        '
        Me.BtnFavOk.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnFavOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFavOk.Font = New System.Drawing.Font("Segoe UI", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnFavOk.ForeColor = System.Drawing.Color.White
        Me.BtnFavOk.Location = New System.Drawing.Point(10, 465)
        Me.BtnFavOk.Name = "BtnFavOk"
        Me.BtnFavOk.Size = New System.Drawing.Size(460, 52)
        Me.BtnFavOk.TabIndex = 147
        Me.BtnFavOk.TabStop = False
        Me.BtnFavOk.Text = "Ok"
        Me.BtnFavOk.UseVisualStyleBackColor = False
        '
        'BtnMinus
        '
        Me.BtnMinus.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnMinus.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMinus.ForeColor = System.Drawing.Color.White
        Me.BtnMinus.Location = New System.Drawing.Point(312, 31)
        Me.BtnMinus.Name = "BtnMinus"
        Me.BtnMinus.Size = New System.Drawing.Size(45, 39)
        Me.BtnMinus.TabIndex = 148
        Me.BtnMinus.TabStop = False
        Me.BtnMinus.Text = "-"
        Me.BtnMinus.UseVisualStyleBackColor = False
        '
        'BtnPlus
        '
        Me.BtnPlus.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnPlus.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPlus.ForeColor = System.Drawing.Color.White
        Me.BtnPlus.Location = New System.Drawing.Point(241, 31)
        Me.BtnPlus.Name = "BtnPlus"
        Me.BtnPlus.Size = New System.Drawing.Size(45, 39)
        Me.BtnPlus.TabIndex = 147
        Me.BtnPlus.TabStop = False
        Me.BtnPlus.Text = "+"
        Me.BtnPlus.UseVisualStyleBackColor = False
        '
        'ListHold
        '
        Me.ListHold.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListHold.ForeColor = System.Drawing.Color.SeaGreen
        Me.ListHold.FormattingEnabled = True
        Me.ListHold.ItemHeight = 20
        Me.ListHold.Location = New System.Drawing.Point(444, 241)
        Me.ListHold.Name = "ListHold"
        Me.ListHold.Size = New System.Drawing.Size(136, 224)
        Me.ListHold.TabIndex = 1
        Me.ListHold.TabStop = False
        Me.ListHold.Visible = False
        '
        'BtnCashdraw
        '
        Me.BtnCashdraw.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCashdraw.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCashdraw.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCashdraw.ForeColor = System.Drawing.Color.White
        Me.BtnCashdraw.Location = New System.Drawing.Point(290, 216)
        Me.BtnCashdraw.Name = "BtnCashdraw"
        Me.BtnCashdraw.Size = New System.Drawing.Size(180, 63)
        Me.BtnCashdraw.TabIndex = 0
        Me.BtnCashdraw.TabStop = False
        Me.BtnCashdraw.Text = "Open Cashdraw"
        Me.BtnCashdraw.UseVisualStyleBackColor = False
        '
        'PnlSub2
        '
        Me.PnlSub2.BackColor = System.Drawing.Color.White
        Me.PnlSub2.Controls.Add(Me.AltCash)
        Me.PnlSub2.Controls.Add(Me.FraHd)
        Me.PnlSub2.Controls.Add(Me.GrpCancel)
        Me.PnlSub2.Controls.Add(Me.GrpCopy)
        Me.PnlSub2.Controls.Add(Me.AltPayment)
        Me.PnlSub2.Controls.Add(Me.FrSrpay)
        Me.PnlSub2.Controls.Add(Me.FraCardpayment)
        Me.PnlSub2.Controls.Add(Me.FraCashPayment)
        Me.PnlSub2.Location = New System.Drawing.Point(4, 35)
        Me.PnlSub2.Name = "PnlSub2"
        Me.PnlSub2.Size = New System.Drawing.Size(527, 641)
        Me.PnlSub2.TabIndex = 35
        Me.PnlSub2.Visible = False
        '
        'AltCash
        '
        Me.AltCash.Controls.Add(Me.FraSr)
        Me.AltCash.Controls.Add(Me.GrpCredit)
        Me.AltCash.Controls.Add(Me.BtnCredit)
        Me.AltCash.Controls.Add(Me.BtnCashExit)
        Me.AltCash.Controls.Add(Me.BtnCashOk)
        Me.AltCash.Controls.Add(Me.Label13)
        Me.AltCash.Controls.Add(Me.Label12)
        Me.AltCash.Controls.Add(Me.LblBalancetopay)
        Me.AltCash.Controls.Add(Me.LblColtot)
        Me.AltCash.Controls.Add(Me.LblHome)
        Me.AltCash.Controls.Add(Me.BtnHome)
        Me.AltCash.Controls.Add(Me.BtnRedeem)
        Me.AltCash.Controls.Add(Me.Lblredeemed)
        Me.AltCash.Controls.Add(Me.FraRedeem)
        Me.AltCash.Controls.Add(Me.BtnDis)
        Me.AltCash.Controls.Add(Me.LblDisvouamt)
        Me.AltCash.Controls.Add(Me.FraDisc)
        Me.AltCash.Controls.Add(Me.BtnCard)
        Me.AltCash.Controls.Add(Me.TxtCardpay)
        Me.AltCash.Controls.Add(Me.BtnCash)
        Me.AltCash.Controls.Add(Me.TxtCashPaid)
        Me.AltCash.Controls.Add(Me.CmbCurrency)
        Me.AltCash.Controls.Add(Me.LblBillamt)
        Me.AltCash.Controls.Add(Me.Label20)
        Me.AltCash.Controls.Add(Me.CmdSr)
        Me.AltCash.Controls.Add(Me.BtnPinelab)
        Me.AltCash.Controls.Add(Me.LblSodamt)
        Me.AltCash.Controls.Add(Me.TxtSodqty)
        Me.AltCash.Controls.Add(Me.TxtSodrate)
        Me.AltCash.Controls.Add(Me.LblSod)
        Me.AltCash.Controls.Add(Me.TxtSod)
        Me.AltCash.Controls.Add(Me.DgvPay)
        Me.AltCash.Controls.Add(Me.LblRtn)
        Me.AltCash.Controls.Add(Me.Label45)
        Me.AltCash.Location = New System.Drawing.Point(3, 14)
        Me.AltCash.Name = "AltCash"
        Me.AltCash.Size = New System.Drawing.Size(515, 513)
        Me.AltCash.TabIndex = 174
        Me.AltCash.Visible = False
        '
        'FraSr
        '
        Me.FraSr.BackColor = System.Drawing.Color.Transparent
        Me.FraSr.Controls.Add(Me.TxtCrno)
        Me.FraSr.Location = New System.Drawing.Point(98, 268)
        Me.FraSr.Name = "FraSr"
        Me.FraSr.Size = New System.Drawing.Size(156, 49)
        Me.FraSr.TabIndex = 210
        Me.FraSr.TabStop = False
        Me.FraSr.Text = "Scan/Return No."
        Me.FraSr.Visible = False
        '
        'TxtCrno
        '
        Me.TxtCrno.BackColor = System.Drawing.Color.White
        Me.TxtCrno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCrno.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCrno.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtCrno.Location = New System.Drawing.Point(3, 15)
        Me.TxtCrno.MaxLength = 0
        Me.TxtCrno.Name = "TxtCrno"
        Me.TxtCrno.Size = New System.Drawing.Size(148, 27)
        Me.TxtCrno.TabIndex = 127
        Me.TxtCrno.TabStop = False
        '
        'GrpCredit
        '
        Me.GrpCredit.BackColor = System.Drawing.Color.Transparent
        Me.GrpCredit.Controls.Add(Me.BtnCreditExit)
        Me.GrpCredit.Controls.Add(Me.BtnCreditOk)
        Me.GrpCredit.Controls.Add(Me.TxtCreditAmt)
        Me.GrpCredit.Controls.Add(Me.Label18)
        Me.GrpCredit.Controls.Add(Me.LblCreditcode)
        Me.GrpCredit.Controls.Add(Me.BtnCussrch)
        Me.GrpCredit.Controls.Add(Me.Label15)
        Me.GrpCredit.Controls.Add(Me.TxtCreditCode)
        Me.GrpCredit.Location = New System.Drawing.Point(4, 59)
        Me.GrpCredit.Name = "GrpCredit"
        Me.GrpCredit.Size = New System.Drawing.Size(500, 289)
        Me.GrpCredit.TabIndex = 209
        Me.GrpCredit.TabStop = False
        Me.GrpCredit.Text = "Credit Bill"
        Me.GrpCredit.Visible = False
        '
        'BtnCreditExit
        '
        Me.BtnCreditExit.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCreditExit.CausesValidation = False
        Me.BtnCreditExit.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCreditExit.ForeColor = System.Drawing.Color.White
        Me.BtnCreditExit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnCreditExit.Location = New System.Drawing.Point(200, 190)
        Me.BtnCreditExit.Name = "BtnCreditExit"
        Me.BtnCreditExit.Size = New System.Drawing.Size(146, 53)
        Me.BtnCreditExit.TabIndex = 187
        Me.BtnCreditExit.TabStop = False
        Me.BtnCreditExit.Text = "&Close"
        Me.BtnCreditExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnCreditExit.UseVisualStyleBackColor = False
        '
        'BtnCreditOk
        '
        Me.BtnCreditOk.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCreditOk.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCreditOk.ForeColor = System.Drawing.Color.White
        Me.BtnCreditOk.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnCreditOk.Location = New System.Drawing.Point(36, 190)
        Me.BtnCreditOk.Name = "BtnCreditOk"
        Me.BtnCreditOk.Size = New System.Drawing.Size(146, 53)
        Me.BtnCreditOk.TabIndex = 186
        Me.BtnCreditOk.Text = "Ok"
        Me.BtnCreditOk.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnCreditOk.UseVisualStyleBackColor = False
        '
        'TxtCreditAmt
        '
        Me.TxtCreditAmt.BackColor = System.Drawing.Color.White
        Me.TxtCreditAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCreditAmt.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCreditAmt.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtCreditAmt.Location = New System.Drawing.Point(195, 114)
        Me.TxtCreditAmt.MaxLength = 0
        Me.TxtCreditAmt.Name = "TxtCreditAmt"
        Me.TxtCreditAmt.Size = New System.Drawing.Size(225, 37)
        Me.TxtCreditAmt.TabIndex = 185
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.SteelBlue
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Font = New System.Drawing.Font("Book Antiqua", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(12, 114)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(180, 39)
        Me.Label18.TabIndex = 184
        Me.Label18.Text = "Amount"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCreditcode
        '
        Me.LblCreditcode.BackColor = System.Drawing.Color.White
        Me.LblCreditcode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCreditcode.Font = New System.Drawing.Font("Book Antiqua", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCreditcode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.LblCreditcode.Location = New System.Drawing.Point(14, 70)
        Me.LblCreditcode.Name = "LblCreditcode"
        Me.LblCreditcode.Size = New System.Drawing.Size(458, 34)
        Me.LblCreditcode.TabIndex = 183
        Me.LblCreditcode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnCussrch
        '
        Me.BtnCussrch.BackColor = System.Drawing.Color.Transparent
        Me.BtnCussrch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnCussrch.CausesValidation = False
        Me.BtnCussrch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnCussrch.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BtnCussrch.ForeColor = System.Drawing.Color.White
        Me.BtnCussrch.Location = New System.Drawing.Point(195, 21)
        Me.BtnCussrch.Name = "BtnCussrch"
        Me.BtnCussrch.Size = New System.Drawing.Size(50, 38)
        Me.BtnCussrch.TabIndex = 182
        Me.BtnCussrch.TabStop = False
        Me.BtnCussrch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCussrch.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.SteelBlue
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Font = New System.Drawing.Font("Book Antiqua", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(12, 21)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(180, 39)
        Me.Label15.TabIndex = 181
        Me.Label15.Text = "Cust.Code"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtCreditCode
        '
        Me.TxtCreditCode.BackColor = System.Drawing.Color.White
        Me.TxtCreditCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCreditCode.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCreditCode.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtCreditCode.Location = New System.Drawing.Point(251, 21)
        Me.TxtCreditCode.MaxLength = 0
        Me.TxtCreditCode.Name = "TxtCreditCode"
        Me.TxtCreditCode.Size = New System.Drawing.Size(225, 37)
        Me.TxtCreditCode.TabIndex = 126
        '
        'BtnCredit
        '
        Me.BtnCredit.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCredit.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCredit.ForeColor = System.Drawing.Color.White
        Me.BtnCredit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCredit.Location = New System.Drawing.Point(14, 452)
        Me.BtnCredit.Name = "BtnCredit"
        Me.BtnCredit.Size = New System.Drawing.Size(146, 53)
        Me.BtnCredit.TabIndex = 208
        Me.BtnCredit.Text = "Credit"
        Me.BtnCredit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnCredit.UseVisualStyleBackColor = False
        '
        'BtnCashExit
        '
        Me.BtnCashExit.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCashExit.CausesValidation = False
        Me.BtnCashExit.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCashExit.ForeColor = System.Drawing.Color.White
        Me.BtnCashExit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnCashExit.Location = New System.Drawing.Point(336, 453)
        Me.BtnCashExit.Name = "BtnCashExit"
        Me.BtnCashExit.Size = New System.Drawing.Size(146, 53)
        Me.BtnCashExit.TabIndex = 207
        Me.BtnCashExit.TabStop = False
        Me.BtnCashExit.Text = "&Close"
        Me.BtnCashExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnCashExit.UseVisualStyleBackColor = False
        '
        'BtnCashOk
        '
        Me.BtnCashOk.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCashOk.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCashOk.ForeColor = System.Drawing.Color.White
        Me.BtnCashOk.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnCashOk.Location = New System.Drawing.Point(174, 453)
        Me.BtnCashOk.Name = "BtnCashOk"
        Me.BtnCashOk.Size = New System.Drawing.Size(146, 53)
        Me.BtnCashOk.TabIndex = 206
        Me.BtnCashOk.Text = "F2 Print"
        Me.BtnCashOk.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnCashOk.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.SteelBlue
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("Book Antiqua", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(8, 376)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(180, 30)
        Me.Label13.TabIndex = 205
        Me.Label13.Text = "Total"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.SteelBlue
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("Book Antiqua", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(8, 412)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(180, 34)
        Me.Label12.TabIndex = 204
        Me.Label12.Text = "Balance"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblBalancetopay
        '
        Me.LblBalancetopay.BackColor = System.Drawing.Color.White
        Me.LblBalancetopay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblBalancetopay.Font = New System.Drawing.Font("Book Antiqua", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBalancetopay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.LblBalancetopay.Location = New System.Drawing.Point(210, 412)
        Me.LblBalancetopay.Name = "LblBalancetopay"
        Me.LblBalancetopay.Size = New System.Drawing.Size(273, 30)
        Me.LblBalancetopay.TabIndex = 203
        Me.LblBalancetopay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblColtot
        '
        Me.LblColtot.BackColor = System.Drawing.Color.White
        Me.LblColtot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblColtot.Font = New System.Drawing.Font("Book Antiqua", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblColtot.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.LblColtot.Location = New System.Drawing.Point(210, 376)
        Me.LblColtot.Name = "LblColtot"
        Me.LblColtot.Size = New System.Drawing.Size(273, 30)
        Me.LblColtot.TabIndex = 202
        Me.LblColtot.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblHome
        '
        Me.LblHome.BackColor = System.Drawing.Color.White
        Me.LblHome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblHome.Font = New System.Drawing.Font("Segoe UI Semibold", 24.0!, System.Drawing.FontStyle.Bold)
        Me.LblHome.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.LblHome.Location = New System.Drawing.Point(210, 321)
        Me.LblHome.Name = "LblHome"
        Me.LblHome.Size = New System.Drawing.Size(273, 50)
        Me.LblHome.TabIndex = 201
        Me.LblHome.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnHome
        '
        Me.BtnHome.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnHome.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHome.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnHome.ForeColor = System.Drawing.Color.White
        Me.BtnHome.Location = New System.Drawing.Point(8, 319)
        Me.BtnHome.Name = "BtnHome"
        Me.BtnHome.Size = New System.Drawing.Size(180, 53)
        Me.BtnHome.TabIndex = 200
        Me.BtnHome.TabStop = False
        Me.BtnHome.Text = "Home Delivery"
        Me.BtnHome.UseVisualStyleBackColor = False
        '
        'BtnRedeem
        '
        Me.BtnRedeem.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnRedeem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnRedeem.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRedeem.ForeColor = System.Drawing.Color.White
        Me.BtnRedeem.Location = New System.Drawing.Point(6, 223)
        Me.BtnRedeem.Name = "BtnRedeem"
        Me.BtnRedeem.Size = New System.Drawing.Size(73, 42)
        Me.BtnRedeem.TabIndex = 199
        Me.BtnRedeem.TabStop = False
        Me.BtnRedeem.Text = "Point"
        Me.BtnRedeem.UseVisualStyleBackColor = False
        '
        'Lblredeemed
        '
        Me.Lblredeemed.BackColor = System.Drawing.Color.White
        Me.Lblredeemed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lblredeemed.Font = New System.Drawing.Font("Segoe UI Semibold", 24.0!, System.Drawing.FontStyle.Bold)
        Me.Lblredeemed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.Lblredeemed.Location = New System.Drawing.Point(262, 224)
        Me.Lblredeemed.Name = "Lblredeemed"
        Me.Lblredeemed.Size = New System.Drawing.Size(221, 50)
        Me.Lblredeemed.TabIndex = 198
        Me.Lblredeemed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FraRedeem
        '
        Me.FraRedeem.BackColor = System.Drawing.Color.Transparent
        Me.FraRedeem.Controls.Add(Me.TxtRedeem)
        Me.FraRedeem.Location = New System.Drawing.Point(95, 224)
        Me.FraRedeem.Name = "FraRedeem"
        Me.FraRedeem.Size = New System.Drawing.Size(161, 52)
        Me.FraRedeem.TabIndex = 197
        Me.FraRedeem.TabStop = False
        Me.FraRedeem.Text = "Scan/Redeem Voucher NO"
        Me.FraRedeem.Visible = False
        '
        'TxtRedeem
        '
        Me.TxtRedeem.BackColor = System.Drawing.Color.White
        Me.TxtRedeem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRedeem.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRedeem.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtRedeem.Location = New System.Drawing.Point(6, 14)
        Me.TxtRedeem.MaxLength = 0
        Me.TxtRedeem.Name = "TxtRedeem"
        Me.TxtRedeem.Size = New System.Drawing.Size(148, 27)
        Me.TxtRedeem.TabIndex = 126
        '
        'BtnDis
        '
        Me.BtnDis.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnDis.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDis.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDis.ForeColor = System.Drawing.Color.White
        Me.BtnDis.Location = New System.Drawing.Point(5, 166)
        Me.BtnDis.Name = "BtnDis"
        Me.BtnDis.Size = New System.Drawing.Size(73, 42)
        Me.BtnDis.TabIndex = 196
        Me.BtnDis.TabStop = False
        Me.BtnDis.Text = "Discount"
        Me.BtnDis.UseVisualStyleBackColor = False
        '
        'LblDisvouamt
        '
        Me.LblDisvouamt.BackColor = System.Drawing.Color.White
        Me.LblDisvouamt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDisvouamt.Font = New System.Drawing.Font("Segoe UI Semibold", 24.0!, System.Drawing.FontStyle.Bold)
        Me.LblDisvouamt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.LblDisvouamt.Location = New System.Drawing.Point(262, 166)
        Me.LblDisvouamt.Name = "LblDisvouamt"
        Me.LblDisvouamt.Size = New System.Drawing.Size(221, 50)
        Me.LblDisvouamt.TabIndex = 195
        Me.LblDisvouamt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FraDisc
        '
        Me.FraDisc.BackColor = System.Drawing.Color.Transparent
        Me.FraDisc.Controls.Add(Me.TxtDisvouno)
        Me.FraDisc.Location = New System.Drawing.Point(95, 166)
        Me.FraDisc.Name = "FraDisc"
        Me.FraDisc.Size = New System.Drawing.Size(162, 50)
        Me.FraDisc.TabIndex = 194
        Me.FraDisc.TabStop = False
        Me.FraDisc.Text = "Scan/Discount Vou. NO"
        Me.FraDisc.Visible = False
        '
        'TxtDisvouno
        '
        Me.TxtDisvouno.BackColor = System.Drawing.Color.White
        Me.TxtDisvouno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDisvouno.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDisvouno.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtDisvouno.Location = New System.Drawing.Point(8, 21)
        Me.TxtDisvouno.MaxLength = 0
        Me.TxtDisvouno.Name = "TxtDisvouno"
        Me.TxtDisvouno.Size = New System.Drawing.Size(148, 27)
        Me.TxtDisvouno.TabIndex = 126
        '
        'BtnCard
        '
        Me.BtnCard.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCard.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCard.ForeColor = System.Drawing.Color.White
        Me.BtnCard.Location = New System.Drawing.Point(8, 102)
        Me.BtnCard.Name = "BtnCard"
        Me.BtnCard.Size = New System.Drawing.Size(180, 53)
        Me.BtnCard.TabIndex = 193
        Me.BtnCard.TabStop = False
        Me.BtnCard.Text = "Card"
        Me.BtnCard.UseVisualStyleBackColor = False
        '
        'TxtCardpay
        '
        Me.TxtCardpay.BackColor = System.Drawing.Color.White
        Me.TxtCardpay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCardpay.Font = New System.Drawing.Font("Segoe UI Semibold", 24.0!, System.Drawing.FontStyle.Bold)
        Me.TxtCardpay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.TxtCardpay.Location = New System.Drawing.Point(208, 102)
        Me.TxtCardpay.MaxLength = 0
        Me.TxtCardpay.Name = "TxtCardpay"
        Me.TxtCardpay.Size = New System.Drawing.Size(273, 50)
        Me.TxtCardpay.TabIndex = 192
        Me.TxtCardpay.TabStop = False
        Me.TxtCardpay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BtnCash
        '
        Me.BtnCash.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCash.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCash.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCash.ForeColor = System.Drawing.Color.White
        Me.BtnCash.Location = New System.Drawing.Point(8, 43)
        Me.BtnCash.Name = "BtnCash"
        Me.BtnCash.Size = New System.Drawing.Size(180, 53)
        Me.BtnCash.TabIndex = 191
        Me.BtnCash.TabStop = False
        Me.BtnCash.Text = "Cash"
        Me.BtnCash.UseVisualStyleBackColor = False
        '
        'TxtCashPaid
        '
        Me.TxtCashPaid.BackColor = System.Drawing.Color.White
        Me.TxtCashPaid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCashPaid.Font = New System.Drawing.Font("Segoe UI Semibold", 24.0!, System.Drawing.FontStyle.Bold)
        Me.TxtCashPaid.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.TxtCashPaid.Location = New System.Drawing.Point(209, 43)
        Me.TxtCashPaid.Name = "TxtCashPaid"
        Me.TxtCashPaid.Size = New System.Drawing.Size(272, 50)
        Me.TxtCashPaid.TabIndex = 190
        Me.TxtCashPaid.TabStop = False
        '
        'CmbCurrency
        '
        Me.CmbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCurrency.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbCurrency.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CmbCurrency.FormattingEnabled = True
        Me.CmbCurrency.Items.AddRange(New Object() {"Credit Card", "Cash", "Insurance", "Branch", "Credit Customer", "Performa"})
        Me.CmbCurrency.Location = New System.Drawing.Point(257, 4)
        Me.CmbCurrency.Name = "CmbCurrency"
        Me.CmbCurrency.Size = New System.Drawing.Size(177, 27)
        Me.CmbCurrency.TabIndex = 189
        Me.CmbCurrency.TabStop = False
        Me.CmbCurrency.Visible = False
        '
        'LblBillamt
        '
        Me.LblBillamt.BackColor = System.Drawing.Color.White
        Me.LblBillamt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblBillamt.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBillamt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.LblBillamt.Location = New System.Drawing.Point(213, 4)
        Me.LblBillamt.Name = "LblBillamt"
        Me.LblBillamt.Size = New System.Drawing.Size(267, 29)
        Me.LblBillamt.TabIndex = 187
        Me.LblBillamt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.SteelBlue
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Font = New System.Drawing.Font("Book Antiqua", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(10, 4)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(177, 39)
        Me.Label20.TabIndex = 188
        Me.Label20.Text = "Bill Amount"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmdSr
        '
        Me.CmdSr.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSr.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSr.ForeColor = System.Drawing.Color.White
        Me.CmdSr.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdSr.Location = New System.Drawing.Point(5, 271)
        Me.CmdSr.Name = "CmdSr"
        Me.CmdSr.Size = New System.Drawing.Size(73, 42)
        CmdSr.TabIndex = 215
        CmdSr.Text = "SR"
        CmdSr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        CmdSr.UseVisualStyleBackColor = False
        BtnPinelab.BackColor = System.Drawing.Color.SteelBlue
        BtnPinelab.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        BtnPinelab.ForeColor = System.Drawing.Color.White
        BtnPinelab.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        BtnPinelab.Location = New System.Drawing.Point(71, 199)
        BtnPinelab.Name = "BtnPinelab"
        BtnPinelab.Size = New System.Drawing.Size(74, 57)
        BtnPinelab.TabIndex = 216
        BtnPinelab.Text = "Pine&Lab "
        BtnPinelab.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        BtnPinelab.UseVisualStyleBackColor = False
        BtnPinelab.Visible = False
        LblSodamt.BackColor = System.Drawing.Color.White
        LblSodamt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        LblSodamt.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblSodamt.Location = New System.Drawing.Point(350, 290)
        LblSodamt.Name = "LblSodamt"
        LblSodamt.Size = New System.Drawing.Size(105, 27)
        LblSodamt.TabIndex = 218
        LblSodamt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        LblSodamt.Visible = False
        TxtSodqty.BackColor = System.Drawing.Color.White
        TxtSodqty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TxtSodqty.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtSodqty.ForeColor = System.Drawing.Color.RoyalBlue
        TxtSodqty.Location = New System.Drawing.Point(299, 290)
        TxtSodqty.MaxLength = 0
        TxtSodqty.Name = "TxtSodqty"
        TxtSodqty.Size = New System.Drawing.Size(50, 27)
        TxtSodqty.TabIndex = 214
        TxtSodqty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TxtSodqty.Visible = False
        TxtSodrate.BackColor = System.Drawing.Color.White
        TxtSodrate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TxtSodrate.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtSodrate.ForeColor = System.Drawing.Color.RoyalBlue
        TxtSodrate.Location = New System.Drawing.Point(219, 290)
        TxtSodrate.MaxLength = 0
        TxtSodrate.Name = "TxtSodrate"
        TxtSodrate.Size = New System.Drawing.Size(78, 27)
        TxtSodrate.TabIndex = 213
        TxtSodrate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        TxtSodrate.Visible = False
        LblSod.BackColor = System.Drawing.Color.White
        LblSod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        LblSod.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblSod.Location = New System.Drawing.Point(71, 290)
        LblSod.Name = "LblSod"
        LblSod.Size = New System.Drawing.Size(148, 27)
        LblSod.TabIndex = 217
        LblSod.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        LblSod.Visible = False
        TxtSod.BackColor = System.Drawing.Color.White
        TxtSod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TxtSod.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        TxtSod.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtSod.ForeColor = System.Drawing.Color.RoyalBlue
        TxtSod.Location = New System.Drawing.Point(-9, 290)
        TxtSod.MaxLength = 0
        TxtSod.Name = "TxtSod"
        TxtSod.Size = New System.Drawing.Size(78, 27)
        TxtSod.TabIndex = 212
        TxtSod.TabStop = False
        TxtSod.Visible = False
        DgvPay.AllowUserToAddRows = False
        DataGridViewCellStyle104.BackColor = System.Drawing.Color.AliceBlue
        DgvPay.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle104
        DgvPay.BackgroundColor = System.Drawing.Color.White
        DgvPay.CausesValidation = False
        DataGridViewCellStyle105.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle105.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle105.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle105.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle105.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle105.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle105.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DgvPay.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle105
        DgvPay.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle106.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle106.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle106.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle106.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle106.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle106.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle106.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        DgvPay.DefaultCellStyle = DataGridViewCellStyle106
        DgvPay.Location = New System.Drawing.Point(-9, 203)
        DgvPay.Name = "DgvPay"
        DataGridViewCellStyle107.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle107.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle107.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle107.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle107.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle107.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle107.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DgvPay.RowHeadersDefaultCellStyle = DataGridViewCellStyle107
        DgvPay.RowHeadersVisible = False
        DgvPay.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DgvPay.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        DgvPay.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        DgvPay.Size = New System.Drawing.Size(464, 86)
        DgvPay.TabIndex = 211
        DgvPay.Visible = False
        LblRtn.BackColor = System.Drawing.Color.White
        LblRtn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        LblRtn.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblRtn.Location = New System.Drawing.Point(262, 283)
        LblRtn.Name = "LblRtn"
        LblRtn.Size = New System.Drawing.Size(217, 26)
        LblRtn.TabIndex = 220
        LblRtn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Label45.AutoSize = True
        Label45.BackColor = System.Drawing.Color.Transparent
        Label45.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label45.ForeColor = System.Drawing.Color.DimGray
        Label45.Location = New System.Drawing.Point(-7, 10)
        Label45.Name = "Label45"
        Label45.Size = New System.Drawing.Size(56, 19)
        Label45.TabIndex = 219
        Label45.Text = "Return"
        Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Label45.Visible = False
        FraHd.BackColor = System.Drawing.Color.MintCream
        FraHd.Controls.Add(TxtSodHd)
        FraHd.Controls.Add(GrpCreditH)
        FraHd.Controls.Add(LblNmHd)
        FraHd.Controls.Add(Label25)
        FraHd.Controls.Add(LblHdAmount)
        FraHd.Controls.Add(TxtHdBillno)
        FraHd.Controls.Add(Label27)
        FraHd.Controls.Add(Label36)
        FraHd.Controls.Add(BtnHdCredit)
        FraHd.Controls.Add(CmdCloseHd)
        FraHd.Controls.Add(CmdPrintHd)
        FraHd.Controls.Add(Label24)
        FraHd.Controls.Add(Label26)
        FraHd.Controls.Add(LblBalancetopayHd)
        FraHd.Controls.Add(LblColtotHd)
        FraHd.Controls.Add(Button12)
        FraHd.Controls.Add(TxtCardPaidHd)
        FraHd.Controls.Add(Button13)
        FraHd.Controls.Add(TxtCashPaidHd)
        FraHd.Controls.Add(DgvHd)
        FraHd.Location = New System.Drawing.Point(5, 11)
        FraHd.Name = "FraHd"
        FraHd.Size = New System.Drawing.Size(515, 513)
        FraHd.TabIndex = 179
        FraHd.Visible = False
        TxtSodHd.BackColor = System.Drawing.Color.White
        TxtSodHd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TxtSodHd.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtSodHd.ForeColor = System.Drawing.Color.RoyalBlue
        TxtSodHd.Location = New System.Drawing.Point(218, 243)
        TxtSodHd.MaxLength = 0
        TxtSodHd.Name = "TxtSodHd"
        TxtSodHd.Size = New System.Drawing.Size(78, 27)
        TxtSodHd.TabIndex = 226
        TxtSodHd.TabStop = False
        TxtSodHd.Visible = False
        GrpCreditH.BackColor = System.Drawing.Color.Transparent
        GrpCreditH.Controls.Add(LblSodHd)
        GrpCreditH.Controls.Add(LblSodAmtHd)
        GrpCreditH.Controls.Add(TxtSodRateHd)
        GrpCreditH.Controls.Add(TxtSodQtyHd)
        GrpCreditH.Controls.Add(BtnCreditHdExit)
        GrpCreditH.Controls.Add(BtnCreditHdOk)
        GrpCreditH.Controls.Add(TxtCreditAmtHd)
        GrpCreditH.Controls.Add(Label21)
        GrpCreditH.Controls.Add(LblCreditcodeHd)
        GrpCreditH.Controls.Add(BtncusrchHd)
        GrpCreditH.Controls.Add(Label23)
        GrpCreditH.Controls.Add(TxtCreditCodeHd)
        GrpCreditH.Location = New System.Drawing.Point(6, 47)
        GrpCreditH.Name = "GrpCreditH"
        GrpCreditH.Size = New System.Drawing.Size(500, 289)
        GrpCreditH.TabIndex = 209
        GrpCreditH.TabStop = False
        GrpCreditH.Text = "Credit Bill"
        GrpCreditH.Visible = False
        LblSodHd.BackColor = System.Drawing.Color.White
        LblSodHd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        LblSodHd.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblSodHd.ForeColor = System.Drawing.Color.RoyalBlue
        LblSodHd.Location = New System.Drawing.Point(168, 251)
        LblSodHd.MaxLength = 0
        LblSodHd.Name = "LblSodHd"
        LblSodHd.Size = New System.Drawing.Size(78, 27)
        LblSodHd.TabIndex = 227
        LblSodHd.TabStop = False
        LblSodHd.Visible = False
        LblSodAmtHd.BackColor = System.Drawing.Color.White
        LblSodAmtHd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        LblSodAmtHd.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblSodAmtHd.ForeColor = System.Drawing.Color.RoyalBlue
        LblSodAmtHd.Location = New System.Drawing.Point(45, 245)
        LblSodAmtHd.MaxLength = 0
        LblSodAmtHd.Name = "LblSodAmtHd"
        LblSodAmtHd.Size = New System.Drawing.Size(78, 27)
        LblSodAmtHd.TabIndex = 228
        LblSodAmtHd.TabStop = False
        LblSodAmtHd.Visible = False
        TxtSodRateHd.BackColor = System.Drawing.Color.White
        TxtSodRateHd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TxtSodRateHd.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtSodRateHd.ForeColor = System.Drawing.Color.RoyalBlue
        TxtSodRateHd.Location = New System.Drawing.Point(392, 203)
        TxtSodRateHd.MaxLength = 0
        TxtSodRateHd.Name = "TxtSodRateHd"
        TxtSodRateHd.Size = New System.Drawing.Size(78, 27)
        TxtSodRateHd.TabIndex = 227
        TxtSodRateHd.TabStop = False
        TxtSodRateHd.Visible = False
        TxtSodQtyHd.BackColor = System.Drawing.Color.White
        TxtSodQtyHd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TxtSodQtyHd.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtSodQtyHd.ForeColor = System.Drawing.Color.RoyalBlue
        TxtSodQtyHd.Location = New System.Drawing.Point(303, 206)
        TxtSodQtyHd.MaxLength = 0
        TxtSodQtyHd.Name = "TxtSodQtyHd"
        TxtSodQtyHd.Size = New System.Drawing.Size(78, 27)
        TxtSodQtyHd.TabIndex = 227
        TxtSodQtyHd.TabStop = False
        TxtSodQtyHd.Visible = False
        BtnCreditHdExit.BackColor = System.Drawing.Color.SteelBlue
        BtnCreditHdExit.CausesValidation = False
        BtnCreditHdExit.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        BtnCreditHdExit.ForeColor = System.Drawing.Color.White
        BtnCreditHdExit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        BtnCreditHdExit.Location = New System.Drawing.Point(200, 190)
        BtnCreditHdExit.Name = "BtnCreditHdExit"
        BtnCreditHdExit.Size = New System.Drawing.Size(146, 53)
        BtnCreditHdExit.TabIndex = 187
        BtnCreditHdExit.TabStop = False
        BtnCreditHdExit.Text = "&Close"
        BtnCreditHdExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        BtnCreditHdExit.UseVisualStyleBackColor = False
        BtnCreditHdOk.BackColor = System.Drawing.Color.SteelBlue
        BtnCreditHdOk.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        BtnCreditHdOk.ForeColor = System.Drawing.Color.White
        BtnCreditHdOk.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        BtnCreditHdOk.Location = New System.Drawing.Point(36, 190)
        BtnCreditHdOk.Name = "BtnCreditHdOk"
        BtnCreditHdOk.Size = New System.Drawing.Size(146, 53)
        BtnCreditHdOk.TabIndex = 186
        BtnCreditHdOk.Text = "Ok"
        BtnCreditHdOk.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        BtnCreditHdOk.UseVisualStyleBackColor = False
        TxtCreditAmtHd.BackColor = System.Drawing.Color.White
        TxtCreditAmtHd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TxtCreditAmtHd.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtCreditAmtHd.ForeColor = System.Drawing.Color.RoyalBlue
        TxtCreditAmtHd.Location = New System.Drawing.Point(195, 114)
        TxtCreditAmtHd.MaxLength = 0
        TxtCreditAmtHd.Name = "TxtCreditAmtHd"
        TxtCreditAmtHd.Size = New System.Drawing.Size(225, 37)
        TxtCreditAmtHd.TabIndex = 185
        Label21.BackColor = System.Drawing.Color.SteelBlue
        Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label21.Font = New System.Drawing.Font("Book Antiqua", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label21.ForeColor = System.Drawing.Color.White
        Label21.Location = New System.Drawing.Point(12, 114)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(180, 39)
        Label21.TabIndex = 184
        Label21.Text = "Amount"
        Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        LblCreditcodeHd.BackColor = System.Drawing.Color.White
        LblCreditcodeHd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        LblCreditcodeHd.Font = New System.Drawing.Font("Book Antiqua", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblCreditcodeHd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        LblCreditcodeHd.Location = New System.Drawing.Point(14, 70)
        LblCreditcodeHd.Name = "LblCreditcodeHd"
        LblCreditcodeHd.Size = New System.Drawing.Size(458, 34)
        LblCreditcodeHd.TabIndex = 183
        LblCreditcodeHd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        BtncusrchHd.BackColor = System.Drawing.Color.Transparent
        BtncusrchHd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        BtncusrchHd.CausesValidation = False
        BtncusrchHd.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        BtncusrchHd.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        BtncusrchHd.ForeColor = System.Drawing.Color.White
        BtncusrchHd.Location = New System.Drawing.Point(195, 21)
        BtncusrchHd.Name = "BtncusrchHd"
        BtncusrchHd.Size = New System.Drawing.Size(50, 38)
        BtncusrchHd.TabIndex = 182
        BtncusrchHd.TabStop = False
        BtncusrchHd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        BtncusrchHd.UseVisualStyleBackColor = False
        Label23.BackColor = System.Drawing.Color.SteelBlue
        Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label23.Font = New System.Drawing.Font("Book Antiqua", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label23.ForeColor = System.Drawing.Color.White
        Label23.Location = New System.Drawing.Point(12, 21)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(180, 39)
        Label23.TabIndex = 181
        Label23.Text = "Cust.Code"
        Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        TxtCreditCodeHd.BackColor = System.Drawing.Color.White
        TxtCreditCodeHd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TxtCreditCodeHd.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtCreditCodeHd.ForeColor = System.Drawing.Color.RoyalBlue
        TxtCreditCodeHd.Location = New System.Drawing.Point(251, 21)
        TxtCreditCodeHd.MaxLength = 0
        TxtCreditCodeHd.Name = "TxtCreditCodeHd"
        TxtCreditCodeHd.Size = New System.Drawing.Size(225, 37)
        TxtCreditCodeHd.TabIndex = 126
        LblNmHd.BackColor = System.Drawing.Color.White
        LblNmHd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        LblNmHd.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblNmHd.Location = New System.Drawing.Point(86, 43)
        LblNmHd.Name = "LblNmHd"
        LblNmHd.Size = New System.Drawing.Size(407, 26)
        LblNmHd.TabIndex = 224
        LblNmHd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Label25.AutoSize = True
        Label25.BackColor = System.Drawing.Color.Transparent
        Label25.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label25.ForeColor = System.Drawing.Color.DimGray
        Label25.Location = New System.Drawing.Point(22, 46)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(46, 19)
        Label25.TabIndex = 223
        Label25.Text = "Party"
        Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        LblHdAmount.BackColor = System.Drawing.Color.White
        LblHdAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        LblHdAmount.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblHdAmount.Location = New System.Drawing.Point(340, 13)
        LblHdAmount.Name = "LblHdAmount"
        LblHdAmount.Size = New System.Drawing.Size(144, 26)
        LblHdAmount.TabIndex = 222
        LblHdAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        TxtHdBillno.BackColor = System.Drawing.Color.White
        TxtHdBillno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TxtHdBillno.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtHdBillno.ForeColor = System.Drawing.Color.RoyalBlue
        TxtHdBillno.Location = New System.Drawing.Point(96, 11)
        TxtHdBillno.MaxLength = 0
        TxtHdBillno.Name = "TxtHdBillno"
        TxtHdBillno.Size = New System.Drawing.Size(148, 27)
        TxtHdBillno.TabIndex = 221
        Label27.AutoSize = True
        Label27.BackColor = System.Drawing.Color.Transparent
        Label27.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label27.ForeColor = System.Drawing.Color.DimGray
        Label27.Location = New System.Drawing.Point(31, 13)
        Label27.Name = "Label27"
        Label27.Size = New System.Drawing.Size(58, 19)
        Label27.TabIndex = 220
        Label27.Text = "Bill No."
        Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Label36.AutoSize = True
        Label36.BackColor = System.Drawing.Color.Transparent
        Label36.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label36.ForeColor = System.Drawing.Color.DimGray
        Label36.Location = New System.Drawing.Point(261, 14)
        Label36.Name = "Label36"
        Label36.Size = New System.Drawing.Size(65, 19)
        Label36.TabIndex = 219
        Label36.Text = "Amount"
        Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        BtnHdCredit.BackColor = System.Drawing.Color.SteelBlue
        BtnHdCredit.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        BtnHdCredit.ForeColor = System.Drawing.Color.White
        BtnHdCredit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        BtnHdCredit.Location = New System.Drawing.Point(14, 452)
        BtnHdCredit.Name = "BtnHdCredit"
        BtnHdCredit.Size = New System.Drawing.Size(146, 53)
        BtnHdCredit.TabIndex = 208
        BtnHdCredit.Text = "Credit"
        BtnHdCredit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        BtnHdCredit.UseVisualStyleBackColor = False
        CmdCloseHd.BackColor = System.Drawing.Color.SteelBlue
        CmdCloseHd.CausesValidation = False
        CmdCloseHd.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CmdCloseHd.ForeColor = System.Drawing.Color.White
        CmdCloseHd.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        CmdCloseHd.Location = New System.Drawing.Point(336, 453)
        CmdCloseHd.Name = "CmdCloseHd"
        CmdCloseHd.Size = New System.Drawing.Size(146, 53)
        CmdCloseHd.TabIndex = 207
        CmdCloseHd.TabStop = False
        CmdCloseHd.Text = "&Close"
        CmdCloseHd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        CmdCloseHd.UseVisualStyleBackColor = False
        CmdPrintHd.BackColor = System.Drawing.Color.SteelBlue
        CmdPrintHd.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CmdPrintHd.ForeColor = System.Drawing.Color.White
        CmdPrintHd.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        CmdPrintHd.Location = New System.Drawing.Point(174, 453)
        CmdPrintHd.Name = "CmdPrintHd"
        CmdPrintHd.Size = New System.Drawing.Size(146, 53)
        CmdPrintHd.TabIndex = 206
        CmdPrintHd.Text = "OK"
        CmdPrintHd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        CmdPrintHd.UseVisualStyleBackColor = False
        Label24.BackColor = System.Drawing.Color.SteelBlue
        Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label24.Font = New System.Drawing.Font("Segoe UI Semibold", 24.0!, System.Drawing.FontStyle.Bold)
        Label24.ForeColor = System.Drawing.Color.White
        Label24.Location = New System.Drawing.Point(8, 338)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(180, 53)
        Label24.TabIndex = 205
        Label24.Text = "Total"
        Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Label26.BackColor = System.Drawing.Color.SteelBlue
        Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label26.Font = New System.Drawing.Font("Segoe UI Semibold", 24.0!, System.Drawing.FontStyle.Bold)
        Label26.ForeColor = System.Drawing.Color.White
        Label26.Location = New System.Drawing.Point(8, 396)
        Label26.Name = "Label26"
        Label26.Size = New System.Drawing.Size(180, 53)
        Label26.TabIndex = 204
        Label26.Text = "Balance"
        Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        LblBalancetopayHd.BackColor = System.Drawing.Color.White
        LblBalancetopayHd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        LblBalancetopayHd.Font = New System.Drawing.Font("Segoe UI Semibold", 24.0!, System.Drawing.FontStyle.Bold)
        LblBalancetopayHd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        LblBalancetopayHd.Location = New System.Drawing.Point(210, 396)
        LblBalancetopayHd.Name = "LblBalancetopayHd"
        LblBalancetopayHd.Size = New System.Drawing.Size(273, 50)
        LblBalancetopayHd.TabIndex = 203
        LblBalancetopayHd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        LblColtotHd.BackColor = System.Drawing.Color.White
        LblColtotHd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        LblColtotHd.Font = New System.Drawing.Font("Segoe UI Semibold", 24.0!, System.Drawing.FontStyle.Bold)
        LblColtotHd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        LblColtotHd.Location = New System.Drawing.Point(210, 338)
        LblColtotHd.Name = "LblColtotHd"
        LblColtotHd.Size = New System.Drawing.Size(273, 50)
        LblColtotHd.TabIndex = 202
        LblColtotHd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Button12.BackColor = System.Drawing.Color.SteelBlue
        Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Button12.Font = New System.Drawing.Font("Book Antiqua", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Button12.ForeColor = System.Drawing.Color.White
        Button12.Location = New System.Drawing.Point(8, 117)
        Button12.Name = "Button12"
        Button12.Size = New System.Drawing.Size(180, 33)
        Button12.TabIndex = 193
        Button12.TabStop = False
        Button12.Text = "Card"
        Button12.UseVisualStyleBackColor = False
        TxtCardPaidHd.BackColor = System.Drawing.Color.White
        TxtCardPaidHd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TxtCardPaidHd.Font = New System.Drawing.Font("Book Antiqua", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtCardPaidHd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        TxtCardPaidHd.Location = New System.Drawing.Point(208, 117)
        TxtCardPaidHd.MaxLength = 0
        TxtCardPaidHd.Name = "TxtCardPaidHd"
        TxtCardPaidHd.Size = New System.Drawing.Size(273, 33)
        TxtCardPaidHd.TabIndex = 192
        TxtCardPaidHd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Button13.BackColor = System.Drawing.Color.SteelBlue
        Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Button13.Font = New System.Drawing.Font("Book Antiqua", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Button13.ForeColor = System.Drawing.Color.White
        Button13.Location = New System.Drawing.Point(8, 74)
        Button13.Name = "Button13"
        Button13.Size = New System.Drawing.Size(180, 39)
        Button13.TabIndex = 191
        Button13.TabStop = False
        Button13.Text = "Cash"
        Button13.UseVisualStyleBackColor = False
        TxtCashPaidHd.BackColor = System.Drawing.Color.White
        TxtCashPaidHd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TxtCashPaidHd.Font = New System.Drawing.Font("Book Antiqua", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtCashPaidHd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        TxtCashPaidHd.Location = New System.Drawing.Point(209, 74)
        TxtCashPaidHd.MaxLength = 0
        TxtCashPaidHd.Name = "TxtCashPaidHd"
        TxtCashPaidHd.Size = New System.Drawing.Size(272, 33)
        TxtCashPaidHd.TabIndex = 190
        TxtCashPaidHd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        DgvHd.AllowUserToAddRows = False
        DataGridViewCellStyle108.BackColor = System.Drawing.Color.AliceBlue
        DgvHd.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle108
        DgvHd.BackgroundColor = System.Drawing.Color.White
        DgvHd.CausesValidation = False
        DataGridViewCellStyle109.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle109.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle109.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle109.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle109.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle109.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle109.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DgvHd.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle109
        DgvHd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle110.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle110.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle110.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle110.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle110.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle110.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle110.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        DgvHd.DefaultCellStyle = DataGridViewCellStyle110
        DgvHd.Location = New System.Drawing.Point(23, 200)
        DgvHd.Name = "DgvHd"
        DataGridViewCellStyle111.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle111.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle111.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle111.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle111.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle111.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle111.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DgvHd.RowHeadersDefaultCellStyle = DataGridViewCellStyle111
        DgvHd.RowHeadersVisible = False
        DgvHd.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DgvHd.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        DgvHd.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        DgvHd.Size = New System.Drawing.Size(468, 113)
        DgvHd.TabIndex = 225
        DgvHd.Visible = False
        GrpCancel.BackColor = System.Drawing.Color.Transparent
        GrpCancel.CausesValidation = False
        GrpCancel.Controls.Add(GrpC1)
        GrpCancel.Controls.Add(DgvNostock)
        GrpCancel.Controls.Add(txtUserID)
        GrpCancel.Controls.Add(Lblscancard)
        GrpCancel.Controls.Add(FraFinger)
        GrpCancel.Controls.Add(BtnCancelOk)
        GrpCancel.Controls.Add(BtnCancelClose)
        GrpCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GrpCancel.Location = New System.Drawing.Point(60, 113)
        GrpCancel.Name = "GrpCancel"
        GrpCancel.Size = New System.Drawing.Size(325, 306)
        GrpCancel.TabIndex = 176
        GrpCancel.TabStop = False
        GrpCancel.Text = "Bill Cancel"
        GrpCancel.Visible = False
        GrpC1.Controls.Add(LblCancelAmt)
        GrpC1.Controls.Add(LblCancelBdate)
        GrpC1.Controls.Add(TxtLno)
        GrpC1.Controls.Add(txtPassword)
        GrpC1.Controls.Add(Label11)
        GrpC1.Controls.Add(Label57)
        GrpC1.Controls.Add(Label56)
        GrpC1.Controls.Add(Label55)
        GrpC1.Controls.Add(Label54)
        GrpC1.Controls.Add(CmbCtype)
        GrpC1.Location = New System.Drawing.Point(12, 46)
        GrpC1.Name = "GrpC1"
        GrpC1.Size = New System.Drawing.Size(291, 179)
        GrpC1.TabIndex = 100
        GrpC1.TabStop = False
        LblCancelAmt.BackColor = System.Drawing.Color.White
        LblCancelAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        LblCancelAmt.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblCancelAmt.ForeColor = System.Drawing.Color.MidnightBlue
        LblCancelAmt.Location = New System.Drawing.Point(98, 149)
        LblCancelAmt.Name = "LblCancelAmt"
        LblCancelAmt.Size = New System.Drawing.Size(179, 27)
        LblCancelAmt.TabIndex = 170
        LblCancelBdate.BackColor = System.Drawing.Color.White
        LblCancelBdate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        LblCancelBdate.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblCancelBdate.ForeColor = System.Drawing.Color.MidnightBlue
        LblCancelBdate.Location = New System.Drawing.Point(99, 116)
        LblCancelBdate.Name = "LblCancelBdate"
        LblCancelBdate.Size = New System.Drawing.Size(179, 27)
        LblCancelBdate.TabIndex = 169
        TxtLno.BackColor = System.Drawing.Color.White
        TxtLno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TxtLno.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtLno.ForeColor = System.Drawing.Color.MidnightBlue
        TxtLno.Location = New System.Drawing.Point(98, 84)
        TxtLno.MaxLength = 0
        TxtLno.Name = "TxtLno"
        TxtLno.Size = New System.Drawing.Size(179, 27)
        TxtLno.TabIndex = 102
        txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtPassword.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtPassword.Location = New System.Drawing.Point(98, 14)
        txtPassword.Name = "txtPassword"
        txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        txtPassword.Size = New System.Drawing.Size(179, 27)
        txtPassword.TabIndex = 100
        txtPassword.Visible = False
        Label11.AutoSize = True
        Label11.BackColor = System.Drawing.Color.Transparent
        Label11.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label11.ForeColor = System.Drawing.Color.DimGray
        Label11.Location = New System.Drawing.Point(15, 18)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(74, 19)
        Label11.TabIndex = 167
        Label11.Text = "Password"
        Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Label11.Visible = False
        Label57.AutoSize = True
        Label57.BackColor = System.Drawing.Color.Transparent
        Label57.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label57.ForeColor = System.Drawing.Color.DimGray
        Label57.Location = New System.Drawing.Point(27, 119)
        Label57.Name = "Label57"
        Label57.Size = New System.Drawing.Size(66, 19)
        Label57.TabIndex = 153
        Label57.Text = "Bill Date"
        Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Label56.AutoSize = True
        Label56.BackColor = System.Drawing.Color.Transparent
        Label56.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label56.ForeColor = System.Drawing.Color.DimGray
        Label56.Location = New System.Drawing.Point(3, 156)
        Label56.Name = "Label56"
        Label56.Size = New System.Drawing.Size(90, 19)
        Label56.TabIndex = 146
        Label56.Text = "Bill Amount"
        Label56.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Label55.AutoSize = True
        Label55.BackColor = System.Drawing.Color.Transparent
        Label55.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label55.ForeColor = System.Drawing.Color.DimGray
        Label55.Location = New System.Drawing.Point(35, 92)
        Label55.Name = "Label55"
        Label55.Size = New System.Drawing.Size(58, 19)
        Label55.TabIndex = 144
        Label55.Text = "Bill No."
        Label55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Label54.AutoSize = True
        Label54.BackColor = System.Drawing.Color.Transparent
        Label54.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label54.ForeColor = System.Drawing.Color.DimGray
        Label54.Location = New System.Drawing.Point(51, 46)
        Label54.Name = "Label54"
        Label54.Size = New System.Drawing.Size(42, 19)
        Label54.TabIndex = 142
        Label54.Text = "Type"
        Label54.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Label54.Visible = False
        CmbCtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CmbCtype.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CmbCtype.ForeColor = System.Drawing.Color.MidnightBlue
        CmbCtype.FormattingEnabled = True
        CmbCtype.Items.AddRange(New Object() {"B2C", "B2B"})
        CmbCtype.Location = New System.Drawing.Point(99, 46)
        CmbCtype.Name = "CmbCtype"
        CmbCtype.Size = New System.Drawing.Size(133, 27)
        CmbCtype.TabIndex = 101
        CmbCtype.Visible = False
        DgvNostock.AllowUserToAddRows = False
        DataGridViewCellStyle112.BackColor = System.Drawing.Color.AliceBlue
        DgvNostock.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle112
        DgvNostock.BackgroundColor = System.Drawing.Color.White
        DgvNostock.CausesValidation = False
        DataGridViewCellStyle113.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle113.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle113.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle113.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle113.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle113.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle113.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DgvNostock.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle113
        DgvNostock.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DgvNostock.Location = New System.Drawing.Point(620, 101)
        DgvNostock.Name = "DgvNostock"
        DgvNostock.ReadOnly = True
        DgvNostock.RowHeadersVisible = False
        DgvNostock.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DgvNostock.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        DgvNostock.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        DgvNostock.Size = New System.Drawing.Size(233, 113)
        DgvNostock.TabIndex = 179
        DgvNostock.Visible = False
        txtUserID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        txtUserID.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtUserID.Location = New System.Drawing.Point(109, 16)
        txtUserID.Name = "txtUserID"
        txtUserID.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        txtUserID.Size = New System.Drawing.Size(179, 27)
        txtUserID.TabIndex = 99
        txtUserID.Visible = False
        Lblscancard.AutoSize = True
        Lblscancard.BackColor = System.Drawing.Color.Transparent
        Lblscancard.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lblscancard.ForeColor = System.Drawing.Color.DimGray
        Lblscancard.Location = New System.Drawing.Point(15, 18)
        Lblscancard.Name = "Lblscancard"
        Lblscancard.Size = New System.Drawing.Size(76, 19)
        Lblscancard.TabIndex = 178
        Lblscancard.Text = "Scan Card"
        Lblscancard.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Lblscancard.Visible = False
        FraFinger.Controls.Add(cboReaders2)
        FraFinger.Controls.Add(txtReaderSelected)
        FraFinger.Controls.Add(Label19)
        FraFinger.Controls.Add(txtName)
        FraFinger.Controls.Add(pbFingerprint)
        FraFinger.Controls.Add(btnCapture)
        FraFinger.Location = New System.Drawing.Point(335, 17)
        FraFinger.Name = "FraFinger"
        FraFinger.Size = New System.Drawing.Size(313, 252)
        FraFinger.TabIndex = 175
        FraFinger.TabStop = False
        FraFinger.Text = "Finger Print"
        FraFinger.Visible = False
        cboReaders2.FormattingEnabled = True
        cboReaders2.Location = New System.Drawing.Point(97, -18)
        cboReaders2.Name = "cboReaders2"
        cboReaders2.Size = New System.Drawing.Size(220, 24)
        cboReaders2.TabIndex = 179
        cboReaders2.Visible = False
        txtReaderSelected.Font = New System.Drawing.Font("Tahoma", 8.0!)
        txtReaderSelected.Location = New System.Drawing.Point(-5, 1)
        txtReaderSelected.Name = "txtReaderSelected"
        txtReaderSelected.ReadOnly = True
        txtReaderSelected.Size = New System.Drawing.Size(233, 20)
        txtReaderSelected.TabIndex = 178
        txtReaderSelected.Visible = False
        Label19.AutoSize = True
        Label19.BackColor = System.Drawing.Color.Transparent
        Label19.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label19.ForeColor = System.Drawing.Color.DimGray
        Label19.Location = New System.Drawing.Point(10, 31)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(64, 16)
        Label19.TabIndex = 177
        Label19.Text = "Use Name:"
        Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Label19.Visible = False
        txtName.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtName.ForeColor = System.Drawing.Color.RoyalBlue
        txtName.Location = New System.Drawing.Point(80, 27)
        txtName.MaxLength = 15
        txtName.Name = "txtName"
        txtName.Size = New System.Drawing.Size(216, 22)
        txtName.TabIndex = 175
        txtName.Visible = False
        pbFingerprint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pbFingerprint.Location = New System.Drawing.Point(58, 88)
        pbFingerprint.Name = "pbFingerprint"
        pbFingerprint.Size = New System.Drawing.Size(202, 137)
        pbFingerprint.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        pbFingerprint.TabIndex = 173
        pbFingerprint.TabStop = False
        btnCapture.Enabled = False
        btnCapture.Location = New System.Drawing.Point(77, 58)
        btnCapture.Name = "btnCapture"
        btnCapture.Size = New System.Drawing.Size(115, 23)
        btnCapture.TabIndex = 171
        btnCapture.Text = "Capture"
        BtnCancelOk.BackColor = System.Drawing.Color.SteelBlue
        BtnCancelOk.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        BtnCancelOk.ForeColor = System.Drawing.Color.White
        BtnCancelOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        BtnCancelOk.Location = New System.Drawing.Point(93, 239)
        BtnCancelOk.Name = "BtnCancelOk"
        BtnCancelOk.Size = New System.Drawing.Size(97, 58)
        BtnCancelOk.TabIndex = 105
        BtnCancelOk.Text = "Ok"
        BtnCancelOk.UseVisualStyleBackColor = False
        BtnCancelClose.BackColor = System.Drawing.Color.SteelBlue
        BtnCancelClose.CausesValidation = False
        BtnCancelClose.Font = New System.Drawing.Font("Calibri", 12.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        BtnCancelClose.ForeColor = System.Drawing.Color.White
        BtnCancelClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        BtnCancelClose.Location = New System.Drawing.Point(193, 239)
        BtnCancelClose.Name = "BtnCancelClose"
        BtnCancelClose.Size = New System.Drawing.Size(97, 58)
        BtnCancelClose.TabIndex = 106
        BtnCancelClose.TabStop = False
        BtnCancelClose.Text = "&Close       "
        BtnCancelClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        BtnCancelClose.UseVisualStyleBackColor = False
        '
        'BtnPinelab
        '
        Me.BtnPinelab.Location = New System.Drawing.Point(8, 8)
        Me.BtnPinelab.Name = "BtnPinelab"
        Me.BtnPinelab.Size = New System.Drawing.Size(80, 30)
        Me.BtnPinelab.Text = "Pinelab"
        '
        'LblSodamt
        '
        Me.LblSodamt.BackColor = System.Drawing.Color.White
        Me.LblSodamt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSodamt.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSodamt.Location = New System.Drawing.Point(374, 159)
        Me.LblSodamt.Name = "LblSodamt"
        Me.LblSodamt.Size = New System.Drawing.Size(105, 27)
        Me.LblSodamt.TabIndex = 135
        Me.LblSodamt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtSodqty
        '
        Me.TxtSodqty.BackColor = System.Drawing.Color.White
        Me.TxtSodqty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSodqty.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSodqty.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtSodqty.Location = New System.Drawing.Point(322, 159)
        Me.TxtSodqty.MaxLength = 0
        Me.TxtSodqty.Name = "TxtSodqty"
        Me.TxtSodqty.ReadOnly = True
        Me.TxtSodqty.Size = New System.Drawing.Size(50, 27)
        Me.TxtSodqty.TabIndex = 124
        Me.TxtSodqty.TabStop = False
        Me.TxtSodqty.Text = "1"
        Me.TxtSodqty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtSodrate
        '
        Me.TxtSodrate.BackColor = System.Drawing.Color.White
        Me.TxtSodrate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSodrate.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSodrate.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtSodrate.Location = New System.Drawing.Point(243, 159)
        Me.TxtSodrate.MaxLength = 0
        Me.TxtSodrate.Name = "TxtSodrate"
        Me.TxtSodrate.Size = New System.Drawing.Size(78, 27)
        Me.TxtSodrate.TabIndex = 123
        Me.TxtSodrate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblSod
        '
        Me.LblSod.BackColor = System.Drawing.Color.White
        Me.LblSod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSod.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSod.Location = New System.Drawing.Point(94, 159)
        Me.LblSod.Name = "LblSod"
        Me.LblSod.Size = New System.Drawing.Size(148, 27)
        Me.LblSod.TabIndex = 132
        Me.LblSod.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtSod
        '
        Me.TxtSod.BackColor = System.Drawing.Color.White
        Me.TxtSod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSod.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtSod.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSod.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtSod.Location = New System.Drawing.Point(15, 159)
        Me.TxtSod.MaxLength = 0
        Me.TxtSod.Name = "TxtSod"
        Me.TxtSod.Size = New System.Drawing.Size(78, 27)
        Me.TxtSod.TabIndex = 122
        Me.TxtSod.TabStop = False
        '
        'DgvPay
        '
        Me.DgvPay.AllowUserToAddRows = False
        DataGridViewCellStyle114.BackColor = System.Drawing.Color.AliceBlue
        Me.DgvPay.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle114
        Me.DgvPay.BackgroundColor = System.Drawing.Color.White
        Me.DgvPay.CausesValidation = False
        DataGridViewCellStyle115.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle115.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle115.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle115.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle115.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle115.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle115.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvPay.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle115
        Me.DgvPay.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DgvPay.Location = New System.Drawing.Point(15, 43)
        Me.DgvPay.Name = "DgvPay"
        DataGridViewCellStyle116.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle116.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle116.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle116.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle116.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle116.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle116.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvPay.RowHeadersDefaultCellStyle = DataGridViewCellStyle116
        Me.DgvPay.RowHeadersVisible = False
        Me.DgvPay.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DgvPay.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.DgvPay.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgvPay.Size = New System.Drawing.Size(464, 113)
        Me.DgvPay.TabIndex = 121
        '
        'LblRtn
        '
        LblRtn.BackColor = System.Drawing.Color.White
        LblRtn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        LblRtn.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblRtn.Location = New System.Drawing.Point(333, 189)
        LblRtn.Name = "LblRtn"
        LblRtn.Size = New System.Drawing.Size(146, 26)
        LblRtn.TabIndex = 138
        LblRtn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(138, 8)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(100, 20)
        Me.Label45.Text = ""
        '
        'FraHd
        '
        Me.FraHd.Location = New System.Drawing.Point(268, 8)
        Me.FraHd.Name = "FraHd"
        Me.FraHd.Size = New System.Drawing.Size(400, 200)
        Me.FraHd.Visible = False
        '
        'TxtSodHd
        '
        TxtSodHd.BackColor = System.Drawing.Color.White
        TxtSodHd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TxtSodHd.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtSodHd.ForeColor = System.Drawing.Color.RoyalBlue
        TxtSodHd.Location = New System.Drawing.Point(15, 191)
        TxtSodHd.MaxLength = 0
        TxtSodHd.Name = "TxtSodHd"
        TxtSodHd.Size = New System.Drawing.Size(78, 27)
        TxtSodHd.TabIndex = 142
        TxtSodHd.TabStop = False
        Me.Controls.Add(Me.TxtSodHd)
        '
        'GrpCreditH
        '
        Me.GrpCreditH.Location = New System.Drawing.Point(398, 8)
        Me.GrpCreditH.Name = "GrpCreditH"
        Me.GrpCreditH.Size = New System.Drawing.Size(400, 200)
        Me.GrpCreditH.Text = "CreditH"
        Me.GrpCreditH.Visible = False
        Me.Controls.Add(Me.GrpCreditH)
        '
        'LblSodHd
        '
        Me.LblSodHd.Location = New System.Drawing.Point(528, 8)
        Me.LblSodHd.Name = "LblSodHd"
        Me.LblSodHd.Size = New System.Drawing.Size(120, 22)
        Me.Controls.Add(Me.LblSodHd)
        '
        'LblSodAmtHd
        '
        Me.LblSodAmtHd.Location = New System.Drawing.Point(658, 8)
        Me.LblSodAmtHd.Name = "LblSodAmtHd"
        Me.LblSodAmtHd.Size = New System.Drawing.Size(120, 22)
        Me.Controls.Add(Me.LblSodAmtHd)
        '
        'TxtSodRateHd
        '
        TxtSodRateHd.BackColor = System.Drawing.Color.White
        TxtSodRateHd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TxtSodRateHd.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtSodRateHd.ForeColor = System.Drawing.Color.RoyalBlue
        TxtSodRateHd.Location = New System.Drawing.Point(243, 191)
        TxtSodRateHd.MaxLength = 0
        TxtSodRateHd.Name = "TxtSodRateHd"
        TxtSodRateHd.Size = New System.Drawing.Size(78, 27)
        TxtSodRateHd.TabIndex = 143
        TxtSodRateHd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TxtSodRateHd)
        '
        'TxtSodQtyHd
        '
        TxtSodQtyHd.BackColor = System.Drawing.Color.White
        TxtSodQtyHd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TxtSodQtyHd.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtSodQtyHd.ForeColor = System.Drawing.Color.RoyalBlue
        TxtSodQtyHd.Location = New System.Drawing.Point(322, 191)
        TxtSodQtyHd.MaxLength = 0
        TxtSodQtyHd.Name = "TxtSodQtyHd"
        TxtSodQtyHd.Size = New System.Drawing.Size(50, 27)
        TxtSodQtyHd.TabIndex = 144
        TxtSodQtyHd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TxtSodQtyHd)
        '
        'BtnCreditHdExit
        '
        Me.BtnCreditHdExit.Location = New System.Drawing.Point(8, 38)
        Me.BtnCreditHdExit.Name = "BtnCreditHdExit"
        Me.BtnCreditHdExit.Size = New System.Drawing.Size(80, 30)
        Me.BtnCreditHdExit.Text = "CreditHdExit"
        Me.Controls.Add(Me.BtnCreditHdExit)
        '
        'BtnCreditHdOk
        '
        Me.BtnCreditHdOk.Location = New System.Drawing.Point(138, 38)
        Me.BtnCreditHdOk.Name = "BtnCreditHdOk"
        Me.BtnCreditHdOk.Size = New System.Drawing.Size(80, 30)
        Me.BtnCreditHdOk.Text = "CreditHdOk"
        Me.Controls.Add(Me.BtnCreditHdOk)
        '
        'TxtCreditAmtHd
        '
        Me.TxtCreditAmtHd.Location = New System.Drawing.Point(268, 38)
        Me.TxtCreditAmtHd.Name = "TxtCreditAmtHd"
        Me.TxtCreditAmtHd.Size = New System.Drawing.Size(120, 22)
        Me.Controls.Add(Me.TxtCreditAmtHd)
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(10, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(223, 45)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(86, 19)
        Me.Label21.TabIndex = 150
        Me.Label21.Text = "Description"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label21.Visible = False
        Me.Controls.Add(Me.Label21)
        '
        'LblCreditcodeHd
        '
        Me.LblCreditcodeHd.Location = New System.Drawing.Point(398, 38)
        Me.LblCreditcodeHd.Name = "LblCreditcodeHd"
        Me.LblCreditcodeHd.Size = New System.Drawing.Size(100, 20)
        Me.LblCreditcodeHd.Text = "CreditcodeHd"
        Me.Controls.Add(Me.LblCreditcodeHd)
        '
        'BtncusrchHd
        '
        Me.BtncusrchHd.Location = New System.Drawing.Point(528, 38)
        Me.BtncusrchHd.Name = "BtncusrchHd"
        Me.BtncusrchHd.Size = New System.Drawing.Size(80, 30)
        Me.BtncusrchHd.Text = "cusrchHd"
        Me.Controls.Add(Me.BtncusrchHd)
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.SteelBlue
        Me.Label23.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(192, 165)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(323, 19)
        Me.Label23.TabIndex = 153
        Me.Label23.Text = "Product"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label23.Visible = False
        Me.Controls.Add(Me.Label23)
        '
        'TxtCreditCodeHd
        '
        Me.TxtCreditCodeHd.Location = New System.Drawing.Point(658, 38)
        Me.TxtCreditCodeHd.Name = "TxtCreditCodeHd"
        Me.TxtCreditCodeHd.Size = New System.Drawing.Size(120, 22)
        Me.Controls.Add(Me.TxtCreditCodeHd)
        '
        'LblNmHd
        '
        LblNmHd.BackColor = System.Drawing.Color.White
        LblNmHd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        LblNmHd.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblNmHd.Location = New System.Drawing.Point(69, 48)
        LblNmHd.Name = "LblNmHd"
        LblNmHd.Size = New System.Drawing.Size(407, 26)
        LblNmHd.TabIndex = 140
        LblNmHd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Controls.Add(Me.LblNmHd)
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.SteelBlue
        Me.Label25.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(518, 165)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(81, 19)
        Me.Label25.TabIndex = 154
        Me.Label25.Text = "Qty"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label25.Visible = False
        Me.Controls.Add(Me.Label25)
        '
        'LblHdAmount
        '
        LblHdAmount.BackColor = System.Drawing.Color.White
        LblHdAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        LblHdAmount.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblHdAmount.Location = New System.Drawing.Point(332, 11)
        LblHdAmount.Name = "LblHdAmount"
        LblHdAmount.Size = New System.Drawing.Size(144, 26)
        LblHdAmount.TabIndex = 127
        LblHdAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Controls.Add(Me.LblHdAmount)
        '
        'TxtHdBillno
        '
        TxtHdBillno.BackColor = System.Drawing.Color.White
        TxtHdBillno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TxtHdBillno.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtHdBillno.ForeColor = System.Drawing.Color.RoyalBlue
        TxtHdBillno.Location = New System.Drawing.Point(69, 11)
        TxtHdBillno.MaxLength = 0
        TxtHdBillno.Name = "TxtHdBillno"
        TxtHdBillno.Size = New System.Drawing.Size(148, 27)
        TxtHdBillno.TabIndex = 141
        Me.Controls.Add(Me.TxtHdBillno)
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.SteelBlue
        Me.Label27.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(602, 165)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(75, 19)
        Me.Label27.TabIndex = 158
        Me.Label27.Text = "Free"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label27.Visible = False
        Me.Controls.Add(Me.Label27)
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.SteelBlue
        Me.Label36.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(987, 165)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(108, 19)
        Me.Label36.TabIndex = 168
        Me.Label36.Text = "Amount"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label36.Visible = False
        Me.Controls.Add(Me.Label36)
        '
        'BtnHdCredit
        '
        Me.BtnHdCredit.Location = New System.Drawing.Point(8, 68)
        Me.BtnHdCredit.Name = "BtnHdCredit"
        Me.BtnHdCredit.Size = New System.Drawing.Size(80, 30)
        Me.BtnHdCredit.Text = "HdCredit"
        Me.Controls.Add(Me.BtnHdCredit)
        '
        'CmdCloseHd
        '
        CmdCloseHd.BackColor = System.Drawing.Color.SteelBlue
        CmdCloseHd.CausesValidation = False
        CmdCloseHd.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CmdCloseHd.ForeColor = System.Drawing.Color.White
        CmdCloseHd.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        CmdCloseHd.Location = New System.Drawing.Point(435, 321)
        CmdCloseHd.Name = "CmdCloseHd"
        CmdCloseHd.Size = New System.Drawing.Size(74, 57)
        CmdCloseHd.TabIndex = 147
        CmdCloseHd.Text = "&Close"
        CmdCloseHd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        CmdCloseHd.UseVisualStyleBackColor = False
        Me.Controls.Add(Me.CmdCloseHd)
        '
        'CmdPrintHd
        '
        CmdPrintHd.BackColor = System.Drawing.Color.SteelBlue
        CmdPrintHd.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CmdPrintHd.ForeColor = System.Drawing.Color.White
        CmdPrintHd.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        CmdPrintHd.Location = New System.Drawing.Point(342, 321)
        CmdPrintHd.Name = "CmdPrintHd"
        CmdPrintHd.Size = New System.Drawing.Size(74, 57)
        CmdPrintHd.TabIndex = 146
        CmdPrintHd.Text = "Ok"
        CmdPrintHd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        CmdPrintHd.UseVisualStyleBackColor = False
        Me.Controls.Add(Me.CmdPrintHd)
        '
        'Label24
        '
        Label24.AutoSize = True
        Label24.BackColor = System.Drawing.Color.Transparent
        Label24.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(10, Byte), Integer))
        Label24.Location = New System.Drawing.Point(250, 227)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(74, 19)
        Label24.TabIndex = 123
        Label24.Text = "Cash Paid"
        Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Controls.Add(Me.Label24)
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.SteelBlue
        Me.Label26.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(11, 165)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(44, 19)
        Me.Label26.TabIndex = 157
        Me.Label26.Text = "Sn"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label26.Visible = False
        Me.Controls.Add(Me.Label26)
        '
        'LblBalancetopayHd
        '
        LblBalancetopayHd.BackColor = System.Drawing.Color.White
        LblBalancetopayHd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        LblBalancetopayHd.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblBalancetopayHd.Location = New System.Drawing.Point(333, 284)
        LblBalancetopayHd.Name = "LblBalancetopayHd"
        LblBalancetopayHd.Size = New System.Drawing.Size(146, 26)
        LblBalancetopayHd.TabIndex = 124
        LblBalancetopayHd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Controls.Add(Me.LblBalancetopayHd)
        '
        'LblColtotHd
        '
        LblColtotHd.BackColor = System.Drawing.Color.White
        LblColtotHd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        LblColtotHd.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblColtotHd.Location = New System.Drawing.Point(332, 254)
        LblColtotHd.Name = "LblColtotHd"
        LblColtotHd.Size = New System.Drawing.Size(147, 26)
        LblColtotHd.TabIndex = 129
        LblColtotHd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Controls.Add(Me.LblColtotHd)
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(138, 68)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(80, 30)
        Me.Button12.Text = "Button12"
        Me.Controls.Add(Me.Button12)
        '
        'TxtCardPaidHd
        '
        Me.TxtCardPaidHd.Location = New System.Drawing.Point(268, 68)
        Me.TxtCardPaidHd.Name = "TxtCardPaidHd"
        Me.TxtCardPaidHd.Size = New System.Drawing.Size(120, 22)
        Me.Controls.Add(Me.TxtCardPaidHd)
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(398, 68)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(80, 30)
        Me.Button13.Text = "Button13"
        Me.Controls.Add(Me.Button13)
        '
        'TxtCashPaidHd
        '
        TxtCashPaidHd.BackColor = System.Drawing.Color.White
        TxtCashPaidHd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TxtCashPaidHd.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtCashPaidHd.ForeColor = System.Drawing.Color.RoyalBlue
        TxtCashPaidHd.Location = New System.Drawing.Point(331, 220)
        TxtCashPaidHd.MaxLength = 0
        TxtCashPaidHd.Name = "TxtCashPaidHd"
        TxtCashPaidHd.Size = New System.Drawing.Size(148, 27)
        TxtCashPaidHd.TabIndex = 145
        TxtCashPaidHd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TxtCashPaidHd)
        '
        'DgvHd
        '
        DgvHd.AllowUserToAddRows = False
        DataGridViewCellStyle117.BackColor = System.Drawing.Color.AliceBlue
        DgvHd.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle117
        DgvHd.BackgroundColor = System.Drawing.Color.White
        DgvHd.CausesValidation = False
        DataGridViewCellStyle118.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle118.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle118.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle118.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle118.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle118.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle118.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DgvHd.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle118
        DgvHd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DgvHd.Location = New System.Drawing.Point(15, 82)
        DgvHd.Name = "DgvHd"
        DataGridViewCellStyle119.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle119.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle119.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle119.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle119.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle119.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle119.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DgvHd.RowHeadersDefaultCellStyle = DataGridViewCellStyle119
        DgvHd.RowHeadersVisible = False
        DgvHd.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DgvHd.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        DgvHd.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        DgvHd.Size = New System.Drawing.Size(464, 113)
        DgvHd.TabIndex = 121
        Me.Controls.Add(Me.DgvHd)
        '
        'GrpCancel
        '
        Me.GrpCancel.BackColor = System.Drawing.Color.Transparent
        Me.GrpCancel.CausesValidation = False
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
        'GrpC1
        '
        Me.GrpC1.Location = New System.Drawing.Point(528, 68)
        Me.GrpC1.Name = "GrpC1"
        Me.GrpC1.Size = New System.Drawing.Size(400, 200)
        Me.GrpC1.Text = "C1"
        Me.GrpC1.Visible = False
        Me.Controls.Add(Me.GrpC1)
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
        'Label11
        '
        Label11.AutoSize = True
        Label11.BackColor = System.Drawing.Color.Transparent
        Label11.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label11.ForeColor = System.Drawing.Color.DimGray
        Label11.Location = New System.Drawing.Point(893, 19)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(28, 15)
        Label11.TabIndex = 101
        Label11.Text = "NET"
        Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Controls.Add(Me.Label11)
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
        'DgvNostock
        '
        Me.DgvNostock.Location = New System.Drawing.Point(658, 68)
        Me.DgvNostock.Name = "DgvNostock"
        Me.DgvNostock.Size = New System.Drawing.Size(400, 150)
        Me.Controls.Add(Me.DgvNostock)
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
        'Lblscancard
        '
        Me.Lblscancard.Location = New System.Drawing.Point(8, 98)
        Me.Lblscancard.Name = "Lblscancard"
        Me.Lblscancard.Size = New System.Drawing.Size(100, 20)
        Me.Lblscancard.Text = "scancard"
        Me.Controls.Add(Me.Lblscancard)
        '
        'FraFinger
        '
        Me.FraFinger.Location = New System.Drawing.Point(138, 98)
        Me.FraFinger.Name = "FraFinger"
        Me.FraFinger.Size = New System.Drawing.Size(400, 200)
        Me.FraFinger.Text = "Finger"
        Me.FraFinger.Visible = False
        Me.Controls.Add(Me.FraFinger)
        '
        'cboReaders2
        '
        Me.cboReaders2.Location = New System.Drawing.Point(268, 98)
        Me.cboReaders2.Name = "cboReaders2"
        Me.cboReaders2.Size = New System.Drawing.Size(120, 22)
        Me.Controls.Add(Me.cboReaders2)
        '
        'txtReaderSelected
        '
        Me.txtReaderSelected.Location = New System.Drawing.Point(398, 98)
        Me.txtReaderSelected.Name = "txtReaderSelected"
        Me.txtReaderSelected.Size = New System.Drawing.Size(120, 22)
        Me.Controls.Add(Me.txtReaderSelected)
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.DimGray
        Me.Label19.Location = New System.Drawing.Point(8, 124)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(35, 19)
        Me.Label19.TabIndex = 148
        Me.Label19.Text = "Rep"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Controls.Add(Me.Label19)
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(528, 98)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(120, 22)
        Me.Controls.Add(Me.txtName)
        '
        'pbFingerprint
        '
        Me.pbFingerprint.Location = New System.Drawing.Point(658, 98)
        Me.pbFingerprint.Name = "pbFingerprint"
        Me.pbFingerprint.Size = New System.Drawing.Size(100, 22)
        Me.Controls.Add(Me.pbFingerprint)
        '
        'btnCapture
        '
        Me.btnCapture.Location = New System.Drawing.Point(8, 128)
        Me.btnCapture.Name = "btnCapture"
        Me.btnCapture.Size = New System.Drawing.Size(80, 30)
        Me.btnCapture.Text = "Capture"
        Me.Controls.Add(Me.btnCapture)
        '
        'BtnCancelOk
        '
        Me.BtnCancelOk.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCancelOk.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCancelOk.ForeColor = System.Drawing.Color.White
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
        'GrpCopy
        '
        Me.GrpCopy.BackColor = System.Drawing.Color.Transparent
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
        Me.GrpCopy.Location = New System.Drawing.Point(93, 68)
        Me.GrpCopy.Name = "GrpCopy"
        Me.GrpCopy.Size = New System.Drawing.Size(391, 287)
        Me.GrpCopy.TabIndex = 178
        Me.GrpCopy.TabStop = False
        Me.GrpCopy.Text = "Bill Copy"
        Me.GrpCopy.Visible = False
        '
        'OptPrint
        '
        Me.OptPrint.AutoSize = True
        Me.OptPrint.ForeColor = System.Drawing.Color.Black
        Me.OptPrint.Location = New System.Drawing.Point(142, 178)
        Me.OptPrint.Name = "OptPrint"
        Me.OptPrint.Size = New System.Drawing.Size(57, 20)
        Me.OptPrint.TabIndex = 126
        Me.OptPrint.TabStop = True
        Me.OptPrint.Text = "Print"
        Me.OptPrint.UseVisualStyleBackColor = True
        '
        'OptScreen
        '
        Me.OptScreen.AutoSize = True
        Me.OptScreen.Checked = True
        Me.OptScreen.ForeColor = System.Drawing.Color.Black
        Me.OptScreen.Location = New System.Drawing.Point(30, 177)
        Me.OptScreen.Name = "OptScreen"
        Me.OptScreen.Size = New System.Drawing.Size(75, 20)
        Me.OptScreen.TabIndex = 125
        Me.OptScreen.TabStop = True
        Me.OptScreen.Text = "Screen"
        Me.OptScreen.UseVisualStyleBackColor = True
        '
        'BtnCopyOk
        '
        Me.BtnCopyOk.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCopyOk.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCopyOk.ForeColor = System.Drawing.Color.White
        Me.BtnCopyOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCopyOk.Location = New System.Drawing.Point(93, 204)
        Me.BtnCopyOk.Name = "BtnCopyOk"
        Me.BtnCopyOk.Size = New System.Drawing.Size(97, 58)
        Me.BtnCopyOk.TabIndex = 127
        Me.BtnCopyOk.Text = "Ok"
        Me.BtnCopyOk.UseVisualStyleBackColor = False
        '
        'BtnCopyExit
        '
        Me.BtnCopyExit.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCopyExit.CausesValidation = False
        Me.BtnCopyExit.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCopyExit.ForeColor = System.Drawing.Color.White
        Me.BtnCopyExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCopyExit.Location = New System.Drawing.Point(193, 203)
        Me.BtnCopyExit.Name = "BtnCopyExit"
        Me.BtnCopyExit.Size = New System.Drawing.Size(97, 58)
        Me.BtnCopyExit.TabIndex = 128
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
        Me.Label58.ForeColor = System.Drawing.Color.Black
        Me.Label58.Location = New System.Drawing.Point(39, 108)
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
        Me.LblCopydate.Location = New System.Drawing.Point(111, 107)
        Me.LblCopydate.Name = "LblCopydate"
        Me.LblCopydate.Size = New System.Drawing.Size(139, 27)
        Me.LblCopydate.TabIndex = 152
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.Black
        Me.Label60.Location = New System.Drawing.Point(15, 145)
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
        Me.LblCopyAmt.Location = New System.Drawing.Point(111, 143)
        Me.LblCopyAmt.Name = "LblCopyAmt"
        Me.LblCopyAmt.Size = New System.Drawing.Size(138, 27)
        Me.LblCopyAmt.TabIndex = 145
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.Black
        Me.Label62.Location = New System.Drawing.Point(47, 81)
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
        Me.TxtCno.Location = New System.Drawing.Point(111, 75)
        Me.TxtCno.MaxLength = 0
        Me.TxtCno.Name = "TxtCno"
        Me.TxtCno.Size = New System.Drawing.Size(138, 27)
        Me.TxtCno.TabIndex = 124
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Black
        Me.Label63.Location = New System.Drawing.Point(63, 42)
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
        Me.CmbCtyp.Items.AddRange(New Object() {"B2C", "B2B"})
        Me.CmbCtyp.Location = New System.Drawing.Point(111, 42)
        Me.CmbCtyp.Name = "CmbCtyp"
        Me.CmbCtyp.Size = New System.Drawing.Size(133, 27)
        Me.CmbCtyp.TabIndex = 123
        '
        'AltPayment
        '
        Me.AltPayment.BackColor = System.Drawing.Color.Transparent
        Me.AltPayment.Controls.Add(Me.TxtCuname)
        Me.AltPayment.Controls.Add(Me.BtnPaymentOk)
        Me.AltPayment.Controls.Add(Me.BtnPayexit)
        Me.AltPayment.Controls.Add(Me.LblPoint)
        Me.AltPayment.Controls.Add(Me.Label9)
        Me.AltPayment.Controls.Add(Me.TxtMob)
        Me.AltPayment.Controls.Add(Me.Label8)
        Me.AltPayment.Controls.Add(Me.LblCrcode)
        Me.AltPayment.Controls.Add(Me.BtnSearch)
        Me.AltPayment.Controls.Add(Me.Label31)
        Me.AltPayment.Controls.Add(Me.TxtCrCode)
        Me.AltPayment.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AltPayment.Location = New System.Drawing.Point(34, 120)
        Me.AltPayment.Name = "AltPayment"
        Me.AltPayment.Size = New System.Drawing.Size(419, 268)
        Me.AltPayment.TabIndex = 177
        Me.AltPayment.TabStop = False
        Me.AltPayment.Text = "Customer Detail"
        Me.AltPayment.Visible = False
        '
        'TxtCuname
        '
        Me.TxtCuname.BackColor = System.Drawing.Color.White
        Me.TxtCuname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCuname.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCuname.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtCuname.HideSelection = False
        Me.TxtCuname.Location = New System.Drawing.Point(14, 153)
        Me.TxtCuname.MaxLength = 25
        Me.TxtCuname.Name = "TxtCuname"
        Me.TxtCuname.Size = New System.Drawing.Size(391, 27)
        Me.TxtCuname.TabIndex = 169
        Me.TxtCuname.Visible = False
        '
        'BtnPaymentOk
        '
        Me.BtnPaymentOk.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnPaymentOk.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPaymentOk.ForeColor = System.Drawing.Color.White
        Me.BtnPaymentOk.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnPaymentOk.Location = New System.Drawing.Point(138, 189)
        Me.BtnPaymentOk.Name = "BtnPaymentOk"
        Me.BtnPaymentOk.Size = New System.Drawing.Size(97, 58)
        Me.BtnPaymentOk.TabIndex = 146
        Me.BtnPaymentOk.Text = "&Ok"
        Me.BtnPaymentOk.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnPaymentOk.UseVisualStyleBackColor = False
        '
        'BtnPayexit
        '
        Me.BtnPayexit.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnPayexit.CausesValidation = False
        Me.BtnPayexit.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPayexit.ForeColor = System.Drawing.Color.White
        Me.BtnPayexit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnPayexit.Location = New System.Drawing.Point(240, 189)
        Me.BtnPayexit.Name = "BtnPayexit"
        Me.BtnPayexit.Size = New System.Drawing.Size(97, 58)
        Me.BtnPayexit.TabIndex = 147
        Me.BtnPayexit.TabStop = False
        Me.BtnPayexit.Text = "&Close"
        Me.BtnPayexit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnPayexit.UseVisualStyleBackColor = False
        '
        'LblPoint
        '
        Me.LblPoint.BackColor = System.Drawing.Color.AliceBlue
        Me.LblPoint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPoint.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPoint.Location = New System.Drawing.Point(92, 126)
        Me.LblPoint.Name = "LblPoint"
        Me.LblPoint.Size = New System.Drawing.Size(64, 25)
        Me.LblPoint.TabIndex = 129
        Me.LblPoint.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DimGray
        Me.Label9.Location = New System.Drawing.Point(32, 128)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 19)
        Me.Label9.TabIndex = 128
        Me.Label9.Text = "Points"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtMob
        '
        Me.TxtMob.BackColor = System.Drawing.Color.White
        Me.TxtMob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMob.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMob.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtMob.HideSelection = False
        Me.TxtMob.Location = New System.Drawing.Point(92, 90)
        Me.TxtMob.MaxLength = 20
        Me.TxtMob.Name = "TxtMob"
        Me.TxtMob.Size = New System.Drawing.Size(164, 27)
        Me.TxtMob.TabIndex = 57
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DimGray
        Me.Label8.Location = New System.Drawing.Point(26, 92)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(57, 19)
        Me.Label8.TabIndex = 145
        Me.Label8.Text = "Mobile"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCrcode
        '
        Me.LblCrcode.BackColor = System.Drawing.Color.AliceBlue
        Me.LblCrcode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCrcode.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCrcode.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LblCrcode.Location = New System.Drawing.Point(92, 61)
        Me.LblCrcode.Name = "LblCrcode"
        Me.LblCrcode.Size = New System.Drawing.Size(318, 26)
        Me.LblCrcode.TabIndex = 144
        '
        'BtnSearch
        '
        Me.BtnSearch.BackColor = System.Drawing.Color.Transparent
        Me.BtnSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnSearch.CausesValidation = False
        Me.BtnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnSearch.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSearch.ForeColor = System.Drawing.Color.White
        Me.BtnSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSearch.Location = New System.Drawing.Point(54, 33)
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.Size = New System.Drawing.Size(32, 24)
        Me.BtnSearch.TabIndex = 143
        Me.BtnSearch.TabStop = False
        Me.BtnSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSearch.UseVisualStyleBackColor = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.DimGray
        Me.Label31.Location = New System.Drawing.Point(6, 33)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(43, 19)
        Me.Label31.TabIndex = 51
        Me.Label31.Text = "Code"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtCrCode
        '
        Me.TxtCrCode.BackColor = System.Drawing.Color.White
        Me.TxtCrCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCrCode.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCrCode.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TxtCrCode.Location = New System.Drawing.Point(92, 31)
        Me.TxtCrCode.MaxLength = 15
        Me.TxtCrCode.Name = "TxtCrCode"
        Me.TxtCrCode.Size = New System.Drawing.Size(127, 27)
        Me.TxtCrCode.TabIndex = 56
        '
        'FrSrpay
        '
        Me.FrSrpay.BackColor = System.Drawing.Color.Transparent
        Me.FrSrpay.Controls.Add(Me.TxtSrpaycardno)
        Me.FrSrpay.Controls.Add(Me.CmdSrpayExit)
        Me.FrSrpay.Controls.Add(Me.CmdSrpayPrint)
        Me.FrSrpay.Location = New System.Drawing.Point(156, 319)
        Me.FrSrpay.Name = "FrSrpay"
        Me.FrSrpay.Size = New System.Drawing.Size(253, 147)
        Me.FrSrpay.TabIndex = 175
        Me.FrSrpay.TabStop = False
        Me.FrSrpay.Text = "Scan/Return No."
        Me.FrSrpay.Visible = False
        '
        'TxtSrpaycardno
        '
        Me.TxtSrpaycardno.BackColor = System.Drawing.Color.White
        Me.TxtSrpaycardno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSrpaycardno.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSrpaycardno.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtSrpaycardno.Location = New System.Drawing.Point(39, 41)
        Me.TxtSrpaycardno.MaxLength = 0
        Me.TxtSrpaycardno.Name = "TxtSrpaycardno"
        Me.TxtSrpaycardno.Size = New System.Drawing.Size(148, 27)
        Me.TxtSrpaycardno.TabIndex = 96
        '
        'CmdSrpayExit
        '
        Me.CmdSrpayExit.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSrpayExit.CausesValidation = False
        Me.CmdSrpayExit.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSrpayExit.ForeColor = System.Drawing.Color.White
        Me.CmdSrpayExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdSrpayExit.Location = New System.Drawing.Point(144, 85)
        Me.CmdSrpayExit.Name = "CmdSrpayExit"
        Me.CmdSrpayExit.Size = New System.Drawing.Size(97, 58)
        Me.CmdSrpayExit.TabIndex = 98
        Me.CmdSrpayExit.TabStop = False
        Me.CmdSrpayExit.Text = "&Close"
        Me.CmdSrpayExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdSrpayExit.UseVisualStyleBackColor = False
        '
        'CmdSrpayPrint
        '
        Me.CmdSrpayPrint.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSrpayPrint.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSrpayPrint.ForeColor = System.Drawing.Color.White
        Me.CmdSrpayPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdSrpayPrint.Location = New System.Drawing.Point(26, 85)
        Me.CmdSrpayPrint.Name = "CmdSrpayPrint"
        Me.CmdSrpayPrint.Size = New System.Drawing.Size(97, 58)
        Me.CmdSrpayPrint.TabIndex = 97
        Me.CmdSrpayPrint.Text = "Print"
        Me.CmdSrpayPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdSrpayPrint.UseVisualStyleBackColor = False
        '
        'FraCardpayment
        '
        Me.FraCardpayment.BackColor = System.Drawing.Color.Transparent
        Me.FraCardpayment.Controls.Add(Me.LblBillamtCard)
        Me.FraCardpayment.Controls.Add(Me.BtnCardExit)
        Me.FraCardpayment.Controls.Add(Me.BtnCardOk)
        Me.FraCardpayment.Location = New System.Drawing.Point(10, 12)
        Me.FraCardpayment.Name = "FraCardpayment"
        Me.FraCardpayment.Size = New System.Drawing.Size(509, 436)
        Me.FraCardpayment.TabIndex = 172
        Me.FraCardpayment.TabStop = False
        Me.FraCardpayment.Text = "Card Payment"
        Me.FraCardpayment.Visible = False
        '
        'LblBillamtCard
        '
        Me.LblBillamtCard.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblBillamtCard.Enabled = False
        Me.LblBillamtCard.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LblBillamtCard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblBillamtCard.Font = New System.Drawing.Font("Segoe UI Semibold", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBillamtCard.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.LblBillamtCard.Location = New System.Drawing.Point(146, 122)
        Me.LblBillamtCard.Name = "LblBillamtCard"
        Me.LblBillamtCard.Size = New System.Drawing.Size(217, 68)
        Me.LblBillamtCard.TabIndex = 168
        Me.LblBillamtCard.TabStop = False
        Me.LblBillamtCard.Text = "Qr."
        Me.LblBillamtCard.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblBillamtCard.UseVisualStyleBackColor = False
        '
        'BtnCardExit
        '
        Me.BtnCardExit.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCardExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCardExit.Font = New System.Drawing.Font("Segoe UI Semibold", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCardExit.ForeColor = System.Drawing.Color.White
        Me.BtnCardExit.Location = New System.Drawing.Point(231, 312)
        Me.BtnCardExit.Name = "BtnCardExit"
        Me.BtnCardExit.Size = New System.Drawing.Size(180, 82)
        Me.BtnCardExit.TabIndex = 167
        Me.BtnCardExit.Text = "Close"
        Me.BtnCardExit.UseVisualStyleBackColor = False
        '
        'BtnCardOk
        '
        Me.BtnCardOk.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCardOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCardOk.Font = New System.Drawing.Font("Segoe UI Semibold", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCardOk.ForeColor = System.Drawing.Color.White
        Me.BtnCardOk.Location = New System.Drawing.Point(15, 312)
        Me.BtnCardOk.Name = "BtnCardOk"
        Me.BtnCardOk.Size = New System.Drawing.Size(180, 82)
        Me.BtnCardOk.TabIndex = 166
        Me.BtnCardOk.Text = "Print"
        Me.BtnCardOk.UseVisualStyleBackColor = False
        '
        'FraCashPayment
        '
        Me.FraCashPayment.BackColor = System.Drawing.Color.Transparent
        Me.FraCashPayment.Controls.Add(Me.LblBillamt2)
        Me.FraCashPayment.Controls.Add(Me.BtnCashExit2)
        Me.FraCashPayment.Controls.Add(Me.BtnCashOk2)
        Me.FraCashPayment.Controls.Add(Me.LblBalancetopay2)
        Me.FraCashPayment.Controls.Add(Me.Label16)
        Me.FraCashPayment.Controls.Add(Me.Label14)
        Me.FraCashPayment.Controls.Add(Me.TxtCashPaid2)
        Me.FraCashPayment.Location = New System.Drawing.Point(9, 8)
        Me.FraCashPayment.Name = "FraCashPayment"
        Me.FraCashPayment.Size = New System.Drawing.Size(509, 436)
        Me.FraCashPayment.TabIndex = 171
        Me.FraCashPayment.TabStop = False
        Me.FraCashPayment.Text = "Cash Payment"
        Me.FraCashPayment.Visible = False
        '
        'LblBillamt2
        '
        Me.LblBillamt2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblBillamt2.Enabled = False
        Me.LblBillamt2.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LblBillamt2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblBillamt2.Font = New System.Drawing.Font("Segoe UI Semibold", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBillamt2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.LblBillamt2.Location = New System.Drawing.Point(206, 18)
        Me.LblBillamt2.Name = "LblBillamt2"
        Me.LblBillamt2.Size = New System.Drawing.Size(273, 68)
        Me.LblBillamt2.TabIndex = 169
        Me.LblBillamt2.TabStop = False
        Me.LblBillamt2.Text = "Qr."
        Me.LblBillamt2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblBillamt2.UseVisualStyleBackColor = False
        '
        'BtnCashExit2
        '
        Me.BtnCashExit2.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCashExit2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCashExit2.Font = New System.Drawing.Font("Segoe UI Semibold", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCashExit2.ForeColor = System.Drawing.Color.White
        Me.BtnCashExit2.Location = New System.Drawing.Point(231, 312)
        Me.BtnCashExit2.Name = "BtnCashExit2"
        Me.BtnCashExit2.Size = New System.Drawing.Size(180, 82)
        Me.BtnCashExit2.TabIndex = 167
        Me.BtnCashExit2.Text = "Close"
        Me.BtnCashExit2.UseVisualStyleBackColor = False
        '
        'BtnCashOk2
        '
        Me.BtnCashOk2.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCashOk2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCashOk2.Font = New System.Drawing.Font("Segoe UI Semibold", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCashOk2.ForeColor = System.Drawing.Color.White
        Me.BtnCashOk2.Location = New System.Drawing.Point(15, 312)
        Me.BtnCashOk2.Name = "BtnCashOk2"
        Me.BtnCashOk2.Size = New System.Drawing.Size(180, 82)
        Me.BtnCashOk2.TabIndex = 166
        Me.BtnCashOk2.Text = "Print"
        Me.BtnCashOk2.UseVisualStyleBackColor = False
        '
        'CmdJ
        '
        Me.CmdJ.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdJ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdJ.CausesValidation = False
        Me.CmdJ.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdJ.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdJ.ForeColor = System.Drawing.Color.White
        Me.CmdJ.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdJ.Location = New System.Drawing.Point(420, 54)
        Me.CmdJ.Name = "CmdJ"
        Me.CmdJ.Size = New System.Drawing.Size(64, 52)
        Me.CmdJ.TabIndex = 67
        Me.CmdJ.TabStop = False
        Me.CmdJ.Text = "J"
        Me.CmdJ.UseVisualStyleBackColor = False
        '
        'CmdI
        '
        Me.CmdI.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdI.CausesValidation = False
        Me.CmdI.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdI.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdI.ForeColor = System.Drawing.Color.White
        Me.CmdI.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdI.Location = New System.Drawing.Point(487, -2)
        Me.CmdI.Name = "CmdI"
        Me.CmdI.Size = New System.Drawing.Size(64, 52)
        Me.CmdI.TabIndex = 66
        Me.CmdI.TabStop = False
        Me.CmdI.Text = "I"
        Me.CmdI.UseVisualStyleBackColor = False
        '
        'CmdH
        '
        Me.CmdH.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdH.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdH.CausesValidation = False
        Me.CmdH.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdH.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdH.ForeColor = System.Drawing.Color.White
        Me.CmdH.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdH.Location = New System.Drawing.Point(353, 54)
        Me.CmdH.Name = "CmdH"
        Me.CmdH.Size = New System.Drawing.Size(64, 52)
        Me.CmdH.TabIndex = 65
        Me.CmdH.TabStop = False
        Me.CmdH.Text = "H"
        Me.CmdH.UseVisualStyleBackColor = False
        '
        'CmdE
        '
        Me.CmdE.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdE.CausesValidation = False
        Me.CmdE.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdE.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdE.ForeColor = System.Drawing.Color.White
        Me.CmdE.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdE.Location = New System.Drawing.Point(146, -2)
        Me.CmdE.Name = "CmdE"
        Me.CmdE.Size = New System.Drawing.Size(64, 52)
        Me.CmdE.TabIndex = 64
        Me.CmdE.TabStop = False
        Me.CmdE.Text = "E"
        Me.CmdE.UseVisualStyleBackColor = False
        '
        'CmdD
        '
        Me.CmdD.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdD.CausesValidation = False
        Me.CmdD.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdD.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdD.ForeColor = System.Drawing.Color.White
        Me.CmdD.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdD.Location = New System.Drawing.Point(146, 54)
        Me.CmdD.Name = "CmdD"
        Me.CmdD.Size = New System.Drawing.Size(64, 52)
        Me.CmdD.TabIndex = 63
        Me.CmdD.TabStop = False
        Me.CmdD.Text = "D"
        Me.CmdD.UseVisualStyleBackColor = False
        '
        'CmdC
        '
        Me.CmdC.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdC.CausesValidation = False
        Me.CmdC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdC.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdC.ForeColor = System.Drawing.Color.White
        Me.CmdC.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdC.Location = New System.Drawing.Point(216, 112)
        Me.CmdC.Name = "CmdC"
        Me.CmdC.Size = New System.Drawing.Size(64, 52)
        Me.CmdC.TabIndex = 62
        Me.CmdC.TabStop = False
        Me.CmdC.Text = "C"
        Me.CmdC.UseVisualStyleBackColor = False
        '
        'CmdA
        '
        Me.CmdA.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdA.CausesValidation = False
        Me.CmdA.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdA.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdA.ForeColor = System.Drawing.Color.White
        Me.CmdA.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdA.Location = New System.Drawing.Point(18, 54)
        Me.CmdA.Name = "CmdA"
        Me.CmdA.Size = New System.Drawing.Size(64, 52)
        Me.CmdA.TabIndex = 60
        Me.CmdA.TabStop = False
        Me.CmdA.Text = "A"
        Me.CmdA.UseVisualStyleBackColor = False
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
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Controls.Add(Me.BtnCashdraw)
        Me.Panel2.Controls.Add(Me.BtnFav5)
        Me.Panel2.Controls.Add(Me.Btnfav4)
        Me.Panel2.Controls.Add(Me.Btnfav3)
        Me.Panel2.Controls.Add(Me.BtnFav2)
        Me.Panel2.Controls.Add(Me.BtnFav1)
        Me.Panel2.Controls.Add(Me.CmdOk)
        Me.Panel2.Controls.Add(Me.Panelpaybuttons)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.CmdPoint)
        Me.Panel2.Controls.Add(Me.BtnHd)
        Me.Panel2.Controls.Add(Me.CmdSrpay)
        Me.Panel2.Controls.Add(Me.BtnSave)
        Me.Panel2.Controls.Add(Me.BtnUpdate)
        Me.Panel2.Controls.Add(Me.cmd9)
        Me.Panel2.Controls.Add(Me.BtnCopy)
        Me.Panel2.Controls.Add(Me.Cmd7)
        Me.Panel2.Controls.Add(Me.cmd8)
        Me.Panel2.Controls.Add(Me.Cmd3)
        Me.Panel2.Controls.Add(Me.cmd4)
        Me.Panel2.Controls.Add(Me.CmdCust)
        Me.Panel2.Controls.Add(Me.cmd1)
        Me.Panel2.Controls.Add(Me.BtnClose)
        Me.Panel2.Controls.Add(Me.Cmd6)
        Me.Panel2.Controls.Add(Me.BtnCheckOffer)
        Me.Panel2.Controls.Add(Me.BtnCancel)
        Me.Panel2.Controls.Add(Me.CmdClear)
        Me.Panel2.Controls.Add(Me.Cmd0)
        Me.Panel2.Controls.Add(Me.BtnLeft)
        Me.Panel2.Controls.Add(Me.BtnRight)
        Me.Panel2.Controls.Add(Me.Cmd00)
        Me.Panel2.Controls.Add(Me.Cmd5)
        Me.Panel2.Controls.Add(Me.Cmd2)
        Me.Panel2.Location = New System.Drawing.Point(536, 144)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(476, 535)
        Me.Panel2.TabIndex = 36
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.Panel3.Location = New System.Drawing.Point(270, 6)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(16, 343)
        Me.Panel3.TabIndex = 1
        '
        'CmdPoint
        '
        Me.CmdPoint.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdPoint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdPoint.Font = New System.Drawing.Font("Segoe UI", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdPoint.ForeColor = System.Drawing.Color.White
        Me.CmdPoint.Location = New System.Drawing.Point(8, 213)
        Me.CmdPoint.Name = "CmdPoint"
        Me.CmdPoint.Size = New System.Drawing.Size(85, 66)
        Me.CmdPoint.TabIndex = 0
        Me.CmdPoint.TabStop = False
        Me.CmdPoint.Text = "."
        Me.CmdPoint.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.CmdPoint.UseVisualStyleBackColor = False
        '
        'BtnHd
        '
        Me.BtnHd.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnHd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHd.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnHd.ForeColor = System.Drawing.Color.White
        Me.BtnHd.Location = New System.Drawing.Point(378, 354)
        Me.BtnHd.Name = "BtnHd"
        Me.BtnHd.Size = New System.Drawing.Size(91, 60)
        Me.BtnHd.TabIndex = 0
        Me.BtnHd.TabStop = False
        Me.BtnHd.Text = "Home Delivery"
        Me.BtnHd.UseVisualStyleBackColor = False
        '
        'CmdSrpay
        '
        Me.CmdSrpay.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSrpay.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSrpay.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSrpay.ForeColor = System.Drawing.Color.White
        Me.CmdSrpay.Location = New System.Drawing.Point(286, 354)
        Me.CmdSrpay.Name = "CmdSrpay"
        Me.CmdSrpay.Size = New System.Drawing.Size(91, 60)
        Me.CmdSrpay.TabIndex = 0
        Me.CmdSrpay.TabStop = False
        Me.CmdSrpay.Text = "S Return Payment"
        Me.CmdSrpay.UseVisualStyleBackColor = False
        '
        'BtnSave
        '
        Me.BtnSave.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave.ForeColor = System.Drawing.Color.White
        Me.BtnSave.Location = New System.Drawing.Point(8, 420)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(93, 60)
        Me.BtnSave.TabIndex = 0
        Me.BtnSave.TabStop = False
        Me.BtnSave.Text = "Hold"
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'BtnUpdate
        '
        Me.BtnUpdate.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnUpdate.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUpdate.ForeColor = System.Drawing.Color.White
        Me.BtnUpdate.Location = New System.Drawing.Point(102, 420)
        Me.BtnUpdate.Name = "BtnUpdate"
        Me.BtnUpdate.Size = New System.Drawing.Size(91, 60)
        Me.BtnUpdate.TabIndex = 0
        Me.BtnUpdate.TabStop = False
        Me.BtnUpdate.Text = "Recall"
        Me.BtnUpdate.UseVisualStyleBackColor = False
        '
        'cmd9
        '
        Me.cmd9.BackColor = System.Drawing.Color.SteelBlue
        Me.cmd9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd9.Font = New System.Drawing.Font("Segoe UI", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd9.ForeColor = System.Drawing.Color.White
        Me.cmd9.Location = New System.Drawing.Point(182, 4)
        Me.cmd9.Name = "cmd9"
        Me.cmd9.Size = New System.Drawing.Size(85, 66)
        Me.cmd9.TabIndex = 0
        Me.cmd9.TabStop = False
        Me.cmd9.Text = "9"
        Me.cmd9.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmd9.UseVisualStyleBackColor = False
        '
        'BtnCopy
        '
        Me.BtnCopy.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCopy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCopy.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCopy.ForeColor = System.Drawing.Color.White
        Me.BtnCopy.Location = New System.Drawing.Point(8, 354)
        Me.BtnCopy.Name = "BtnCopy"
        Me.BtnCopy.Size = New System.Drawing.Size(93, 60)
        Me.BtnCopy.TabIndex = 0
        Me.BtnCopy.TabStop = False
        Me.BtnCopy.Text = "Copy"
        Me.BtnCopy.UseVisualStyleBackColor = False
        '
        'BtnCost
        '
        BtnCost.BackColor = System.Drawing.Color.SteelBlue
        BtnCost.CausesValidation = False
        BtnCost.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        BtnCost.ForeColor = System.Drawing.Color.White
        BtnCost.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        BtnCost.Location = New System.Drawing.Point(549, 50)
        BtnCost.Name = "BtnCost"
        BtnCost.Size = New System.Drawing.Size(85, 56)
        BtnCost.TabIndex = 139
        BtnCost.TabStop = False
        BtnCost.Text = "Cost"
        BtnCost.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        BtnCost.UseVisualStyleBackColor = False
        BtnCost.Visible = False
        Me.Controls.Add(Me.BtnCost)
        '
        'Cmd7
        '
        Me.Cmd7.BackColor = System.Drawing.Color.SteelBlue
        Me.Cmd7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd7.Font = New System.Drawing.Font("Segoe UI", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd7.ForeColor = System.Drawing.Color.White
        Me.Cmd7.Location = New System.Drawing.Point(8, 4)
        Me.Cmd7.Name = "Cmd7"
        Me.Cmd7.Size = New System.Drawing.Size(85, 66)
        Me.Cmd7.TabIndex = 0
        Me.Cmd7.TabStop = False
        Me.Cmd7.Text = "7"
        Me.Cmd7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Cmd7.UseVisualStyleBackColor = False
        '
        'cmd8
        '
        Me.cmd8.BackColor = System.Drawing.Color.SteelBlue
        Me.cmd8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd8.Font = New System.Drawing.Font("Segoe UI", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd8.ForeColor = System.Drawing.Color.White
        Me.cmd8.Location = New System.Drawing.Point(95, 4)
        Me.cmd8.Name = "cmd8"
        Me.cmd8.Size = New System.Drawing.Size(85, 66)
        Me.cmd8.TabIndex = 0
        Me.cmd8.TabStop = False
        Me.cmd8.Text = "8"
        Me.cmd8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmd8.UseVisualStyleBackColor = False
        '
        'Cmd3
        '
        Me.Cmd3.BackColor = System.Drawing.Color.SteelBlue
        Me.Cmd3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd3.Font = New System.Drawing.Font("Segoe UI", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd3.ForeColor = System.Drawing.Color.White
        Me.Cmd3.Location = New System.Drawing.Point(182, 144)
        Me.Cmd3.Name = "Cmd3"
        Me.Cmd3.Size = New System.Drawing.Size(85, 66)
        Me.Cmd3.TabIndex = 0
        Me.Cmd3.TabStop = False
        Me.Cmd3.Text = "3"
        Me.Cmd3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Cmd3.UseVisualStyleBackColor = False
        '
        'cmd4
        '
        Me.cmd4.BackColor = System.Drawing.Color.SteelBlue
        Me.cmd4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd4.Font = New System.Drawing.Font("Segoe UI", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd4.ForeColor = System.Drawing.Color.White
        Me.cmd4.Location = New System.Drawing.Point(8, 74)
        Me.cmd4.Name = "cmd4"
        Me.cmd4.Size = New System.Drawing.Size(85, 66)
        Me.cmd4.TabIndex = 0
        Me.cmd4.TabStop = False
        Me.cmd4.Text = "4"
        Me.cmd4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmd4.UseVisualStyleBackColor = False
        '
        'CmdCust
        '
        Me.CmdCust.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdCust.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdCust.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCust.ForeColor = System.Drawing.Color.White
        Me.CmdCust.Location = New System.Drawing.Point(102, 354)
        Me.CmdCust.Name = "CmdCust"
        Me.CmdCust.Size = New System.Drawing.Size(91, 60)
        Me.CmdCust.TabIndex = 0
        Me.CmdCust.TabStop = False
        Me.CmdCust.Text = "Customer"
        Me.CmdCust.UseVisualStyleBackColor = False
        '
        'cmd1
        '
        Me.cmd1.BackColor = System.Drawing.Color.SteelBlue
        Me.cmd1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd1.Font = New System.Drawing.Font("Segoe UI", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd1.ForeColor = System.Drawing.Color.White
        Me.cmd1.Location = New System.Drawing.Point(8, 143)
        Me.cmd1.Name = "cmd1"
        Me.cmd1.Size = New System.Drawing.Size(85, 66)
        Me.cmd1.TabIndex = 0
        Me.cmd1.TabStop = False
        Me.cmd1.Text = "1"
        Me.cmd1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmd1.UseVisualStyleBackColor = False
        '
        'BtnClose
        '
        Me.BtnClose.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClose.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.ForeColor = System.Drawing.Color.White
        Me.BtnClose.Location = New System.Drawing.Point(378, 420)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(91, 60)
        Me.BtnClose.TabIndex = 0
        Me.BtnClose.TabStop = False
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = False
        '
        'Cmd6
        '
        Me.Cmd6.BackColor = System.Drawing.Color.SteelBlue
        Me.Cmd6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd6.Font = New System.Drawing.Font("Segoe UI", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd6.ForeColor = System.Drawing.Color.White
        Me.Cmd6.Location = New System.Drawing.Point(182, 74)
        Me.Cmd6.Name = "Cmd6"
        Me.Cmd6.Size = New System.Drawing.Size(85, 66)
        Me.Cmd6.TabIndex = 0
        Me.Cmd6.TabStop = False
        Me.Cmd6.Text = "6"
        Me.Cmd6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Cmd6.UseVisualStyleBackColor = False
        '
        'BtnCheckOffer
        '
        Me.BtnCheckOffer.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCheckOffer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCheckOffer.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCheckOffer.ForeColor = System.Drawing.Color.White
        Me.BtnCheckOffer.Location = New System.Drawing.Point(286, 420)
        Me.BtnCheckOffer.Name = "BtnCheckOffer"
        Me.BtnCheckOffer.Size = New System.Drawing.Size(91, 60)
        Me.BtnCheckOffer.TabIndex = 0
        Me.BtnCheckOffer.TabStop = False
        Me.BtnCheckOffer.Text = "Offer"
        Me.BtnCheckOffer.UseVisualStyleBackColor = False
        '
        'BtnCancel
        '
        Me.BtnCancel.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCancel.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCancel.ForeColor = System.Drawing.Color.White
        Me.BtnCancel.Location = New System.Drawing.Point(194, 354)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(91, 60)
        Me.BtnCancel.TabIndex = 0
        Me.BtnCancel.TabStop = False
        Me.BtnCancel.Text = "Cancel"
        Me.BtnCancel.UseVisualStyleBackColor = False
        '
        'CmdClear
        '
        Me.CmdClear.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdClear.Font = New System.Drawing.Font("Segoe UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClear.ForeColor = System.Drawing.Color.White
        Me.CmdClear.Location = New System.Drawing.Point(8, 282)
        Me.CmdClear.Name = "CmdClear"
        Me.CmdClear.Size = New System.Drawing.Size(85, 66)
        Me.CmdClear.TabIndex = 0
        Me.CmdClear.TabStop = False
        Me.CmdClear.Text = "BS"
        Me.CmdClear.UseVisualStyleBackColor = False
        '
        'Cmd0
        '
        Me.Cmd0.BackColor = System.Drawing.Color.SteelBlue
        Me.Cmd0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd0.Font = New System.Drawing.Font("Segoe UI", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd0.ForeColor = System.Drawing.Color.White
        Me.Cmd0.Location = New System.Drawing.Point(95, 213)
        Me.Cmd0.Name = "Cmd0"
        Me.Cmd0.Size = New System.Drawing.Size(85, 66)
        Me.Cmd0.TabIndex = 0
        Me.Cmd0.TabStop = False
        Me.Cmd0.Text = "0"
        Me.Cmd0.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Cmd0.UseVisualStyleBackColor = False
        '
        'BtnLeft
        '
        Me.BtnLeft.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnLeft.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLeft.Font = New System.Drawing.Font("Segoe UI", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnLeft.ForeColor = System.Drawing.Color.White
        Me.BtnLeft.Location = New System.Drawing.Point(95, 282)
        Me.BtnLeft.Name = "BtnLeft"
        Me.BtnLeft.Size = New System.Drawing.Size(85, 66)
        Me.BtnLeft.TabIndex = 0
        Me.BtnLeft.TabStop = False
        Me.BtnLeft.Text = "Delete"
        Me.BtnLeft.UseVisualStyleBackColor = False
        '
        'BtnRight
        '
        Me.BtnRight.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnRight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnRight.Font = New System.Drawing.Font("Segoe UI", 21.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRight.ForeColor = System.Drawing.Color.White
        Me.BtnRight.Location = New System.Drawing.Point(182, 282)
        Me.BtnRight.Name = "BtnRight"
        Me.BtnRight.Size = New System.Drawing.Size(85, 66)
        Me.BtnRight.TabIndex = 0
        Me.BtnRight.TabStop = False
        Me.BtnRight.Text = "Edit"
        Me.BtnRight.UseVisualStyleBackColor = False
        '
        'Cmd00
        '
        Me.Cmd00.BackColor = System.Drawing.Color.SteelBlue
        Me.Cmd00.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd00.Font = New System.Drawing.Font("Segoe UI", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Cmd00.ForeColor = System.Drawing.Color.White
        Me.Cmd00.Location = New System.Drawing.Point(182, 213)
        Me.Cmd00.Name = "Cmd00"
        Me.Cmd00.Size = New System.Drawing.Size(85, 66)
        Me.Cmd00.TabIndex = 0
        Me.Cmd00.TabStop = False
        Me.Cmd00.Text = "00"
        Me.Cmd00.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Cmd00.UseVisualStyleBackColor = False
        '
        'Cmd5
        '
        Me.Cmd5.BackColor = System.Drawing.Color.SteelBlue
        Me.Cmd5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd5.Font = New System.Drawing.Font("Segoe UI", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd5.ForeColor = System.Drawing.Color.White
        Me.Cmd5.Location = New System.Drawing.Point(95, 74)
        Me.Cmd5.Name = "Cmd5"
        Me.Cmd5.Size = New System.Drawing.Size(85, 66)
        Me.Cmd5.TabIndex = 0
        Me.Cmd5.TabStop = False
        Me.Cmd5.Text = "5"
        Me.Cmd5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Cmd5.UseVisualStyleBackColor = False
        '
        'Cmd2
        '
        Me.Cmd2.BackColor = System.Drawing.Color.SteelBlue
        Me.Cmd2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd2.Font = New System.Drawing.Font("Segoe UI", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd2.ForeColor = System.Drawing.Color.White
        Me.Cmd2.Location = New System.Drawing.Point(95, 144)
        Me.Cmd2.Name = "Cmd2"
        Me.Cmd2.Size = New System.Drawing.Size(85, 66)
        Me.Cmd2.TabIndex = 0
        Me.Cmd2.TabStop = False
        Me.Cmd2.Text = "2"
        Me.Cmd2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Cmd2.UseVisualStyleBackColor = False
        '
        'DgvPack
        '
        Me.DgvPack.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle120.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle120.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle120.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle120.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle120.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle120.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle120.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvPack.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle120
        Me.DgvPack.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle121.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle121.BackColor = System.Drawing.Color.LightCoral
        DataGridViewCellStyle121.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle121.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle121.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle121.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle121.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvPack.DefaultCellStyle = DataGridViewCellStyle121
        Me.DgvPack.Location = New System.Drawing.Point(12, 321)
        Me.DgvPack.Name = "DgvPack"
        DataGridViewCellStyle122.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle122.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle122.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle122.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle122.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle122.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle122.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvPack.RowHeadersDefaultCellStyle = DataGridViewCellStyle122
        Me.DgvPack.Size = New System.Drawing.Size(504, 140)
        Me.DgvPack.TabIndex = 171
        Me.DgvPack.Visible = False
        '
        'Panelpaybuttons
        '
        Me.Panelpaybuttons.Controls.Add(Me.BtnPayCash)
        Me.Panelpaybuttons.Controls.Add(Me.BtnPayOther)
        Me.Panelpaybuttons.Controls.Add(Me.BtnPayCard)
        Me.Panelpaybuttons.Location = New System.Drawing.Point(286, 7)
        Me.Panelpaybuttons.Name = "Panelpaybuttons"
        Me.Panelpaybuttons.Size = New System.Drawing.Size(187, 207)
        Me.Panelpaybuttons.TabIndex = 1
        '
        'BtnPayCash
        '
        Me.BtnPayCash.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnPayCash.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPayCash.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPayCash.ForeColor = System.Drawing.Color.White
        Me.BtnPayCash.Location = New System.Drawing.Point(3, 1)
        Me.BtnPayCash.Name = "BtnPayCash"
        Me.BtnPayCash.Size = New System.Drawing.Size(180, 64)
        Me.BtnPayCash.TabIndex = 0
        Me.BtnPayCash.TabStop = False
        Me.BtnPayCash.Text = "F1-Cash"
        Me.BtnPayCash.UseVisualStyleBackColor = False
        Me.BtnPayOther.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnPayOther.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPayOther.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPayOther.ForeColor = System.Drawing.Color.White
        Me.BtnPayOther.Location = New System.Drawing.Point(3, 138)
        Me.BtnPayOther.Name = "BtnPayOther"
        Me.BtnPayOther.Size = New System.Drawing.Size(180, 66)
        Me.BtnPayOther.TabIndex = 0
        Me.BtnPayOther.TabStop = False
        Me.BtnPayOther.Text = "F4-Others"
        Me.BtnPayOther.UseVisualStyleBackColor = False
        '
        'BtnPayOther
        '
        Me.BtnPayOther.Location = New System.Drawing.Point(138, 128)
        Me.BtnPayOther.Name = "BtnPayOther"
        Me.BtnPayOther.Size = New System.Drawing.Size(80, 30)
        Me.BtnPayOther.Text = "PayOther"
        '
        'BtnPayCard
        '
        Me.BtnPayCard.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnPayCard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPayCard.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPayCard.ForeColor = System.Drawing.Color.White
        Me.BtnPayCard.Location = New System.Drawing.Point(3, 69)
        Me.BtnPayCard.Name = "BtnPayCard"
        Me.BtnPayCard.Size = New System.Drawing.Size(180, 66)
        Me.BtnPayCard.TabIndex = 0
        Me.BtnPayCard.TabStop = False
        Me.BtnPayCard.Text = "F2-Card"
        Me.BtnPayCard.UseVisualStyleBackColor = False
        '
        'Panelstatusbar
        '
        Me.Panelstatusbar.BackColor = System.Drawing.Color.White
        Me.Panelstatusbar.Controls.Add(Me.LblStat)
        Me.Panelstatusbar.Controls.Add(Me.Label22)
        Me.Panelstatusbar.Location = New System.Drawing.Point(0, 685)
        Me.Panelstatusbar.Name = "Panelstatusbar"
        Me.Panelstatusbar.Size = New System.Drawing.Size(1012, 19)
        Me.Panelstatusbar.TabIndex = 37
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.White
        Me.Panel5.Controls.Add(Me.PanelEDIT)
        Me.Panel5.Controls.Add(Me.Lblfirm)
        Me.Panel5.Controls.Add(Me.PicLogo)
        Me.Panel5.Location = New System.Drawing.Point(537, 38)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(472, 102)
        Me.Panel5.TabIndex = 39
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.LblHeading)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1012, 29)
        Me.Panel1.TabIndex = 38
        '
        'LblHeading
        '
        Me.LblHeading.AutoSize = True
        Me.LblHeading.BackColor = System.Drawing.Color.Transparent
        Me.LblHeading.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblHeading.ForeColor = System.Drawing.Color.DimGray
        Me.LblHeading.Location = New System.Drawing.Point(66, 9)
        Me.LblHeading.Name = "LblHeading"
        Me.LblHeading.Size = New System.Drawing.Size(64, 20)
        Me.LblHeading.TabIndex = 35
        Me.LblHeading.Text = "Billing..."
        '
        'Lblfirm
        '
        Me.Lblfirm.AutoSize = True
        Me.Lblfirm.BackColor = System.Drawing.Color.Transparent
        Me.Lblfirm.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblfirm.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Lblfirm.Location = New System.Drawing.Point(26, 41)
        Me.Lblfirm.Name = "Lblfirm"
        Me.Lblfirm.Size = New System.Drawing.Size(64, 20)
        Me.Lblfirm.TabIndex = 141
        Me.Lblfirm.Text = "Billing..."
        Me.Lblfirm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PicLogo
        '
        Me.PicLogo.Location = New System.Drawing.Point(324, 5)
        Me.PicLogo.Name = "PicLogo"
        Me.PicLogo.Size = New System.Drawing.Size(144, 94)
        Me.PicLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicLogo.TabIndex = 140
        Me.PicLogo.TabStop = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.DimGray
        Me.Label22.Location = New System.Drawing.Point(21, -1)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(418, 20)
        Me.Label22.TabIndex = 36
        Me.Label22.Text = "Smart_Pos  Ver 2.1N         Copyright Brarinex Techno Solutions"
        '
        'LblStat
        '
        Me.LblStat.AutoSize = True
        Me.LblStat.BackColor = System.Drawing.Color.Transparent
        Me.LblStat.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStat.ForeColor = System.Drawing.Color.DimGray
        Me.LblStat.Location = New System.Drawing.Point(474, -1)
        Me.LblStat.Name = "LblStat"
        Me.LblStat.Size = New System.Drawing.Size(64, 20)
        Me.LblStat.TabIndex = 37
        Me.LblStat.Text = "Billing..."
        '
        'PanelEDIT
        '
        Me.PanelEDIT.BackColor = System.Drawing.Color.White
        Me.PanelEDIT.Controls.Add(Me.BtnMinus)
        Me.PanelEDIT.Controls.Add(Me.BtnPlus)
        Me.PanelEDIT.Controls.Add(Me.BtnEditOk)
        Me.PanelEDIT.Controls.Add(Me.TxtEdRate)
        Me.PanelEDIT.Controls.Add(Me.TxtEdQty)
        Me.PanelEDIT.Controls.Add(Me.Label29)
        Me.PanelEDIT.Controls.Add(Me.Label28)
        Me.PanelEDIT.Controls.Add(Me.LblEpmnm)
        Me.PanelEDIT.Location = New System.Drawing.Point(0, 0)
        Me.PanelEDIT.Name = "PanelEDIT"
        Me.PanelEDIT.Size = New System.Drawing.Size(472, 102)
        Me.PanelEDIT.TabIndex = 40
        Me.PanelEDIT.Visible = False
        '
        'BtnEditOk
        '
        Me.BtnEditOk.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnEditOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnEditOk.Font = New System.Drawing.Font("Segoe UI", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEditOk.ForeColor = System.Drawing.Color.White
        Me.BtnEditOk.Location = New System.Drawing.Point(377, 20)
        Me.BtnEditOk.Name = "BtnEditOk"
        Me.BtnEditOk.Size = New System.Drawing.Size(85, 75)
        Me.BtnEditOk.TabIndex = 146
        Me.BtnEditOk.Text = "Ok"
        Me.BtnEditOk.UseVisualStyleBackColor = False
        '
        'TxtEdRate
        '
        Me.TxtEdRate.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtEdRate.Enabled = False
        Me.TxtEdRate.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtEdRate.Location = New System.Drawing.Point(70, 70)
        Me.TxtEdRate.Name = "TxtEdRate"
        Me.TxtEdRate.Size = New System.Drawing.Size(72, 25)
        Me.TxtEdRate.TabIndex = 145
        Me.TxtEdRate.TabStop = False
        '
        'TxtEdQty
        '
        Me.TxtEdQty.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtEdQty.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtEdQty.Location = New System.Drawing.Point(147, 36)
        Me.TxtEdQty.Name = "TxtEdQty"
        Me.TxtEdQty.Size = New System.Drawing.Size(72, 25)
        Me.TxtEdQty.TabIndex = 144
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.DimGray
        Me.Label29.Location = New System.Drawing.Point(13, 71)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(40, 20)
        Me.Label29.TabIndex = 143
        Me.Label29.Text = "Rate"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.DimGray
        Me.Label28.Location = New System.Drawing.Point(96, 41)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(37, 20)
        Me.Label28.TabIndex = 142
        Me.Label28.Text = "Qty:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        DataGridViewCellStyle123.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle123.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle123.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle123.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle123.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle123.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle123.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvItem.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle123
        Me.DgvItem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle124.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle124.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle124.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle124.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle124.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle124.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle124.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvItem.DefaultCellStyle = DataGridViewCellStyle124
        Me.DgvItem.Location = New System.Drawing.Point(12, 54)
        Me.DgvItem.Name = "DgvItem"
        Me.DgvItem.ReadOnly = True
        DataGridViewCellStyle125.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle125.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle125.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle125.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle125.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle125.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle125.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvItem.RowHeadersDefaultCellStyle = DataGridViewCellStyle125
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
        Me.PnlSub.Controls.Add(Me.LblTax)
        Me.PnlSub.Controls.Add(Me.DgvPack)
        Me.PnlSub.Controls.Add(Me.Label10)
        Me.PnlSub.Controls.Add(Me.TxtMobile)
        Me.PnlSub.Controls.Add(Me.LblError)
        Me.PnlSub.Controls.Add(Me.DgvOffer)
        Me.PnlSub.Controls.Add(Me.Label2)
        Me.PnlSub.Controls.Add(Me.Label6)
        Me.PnlSub.Controls.Add(Me.Label1)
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
        'PnlMain
        '
        Me.PnlMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.PnlMain.Controls.Add(Me.PnlSub2)
        Me.PnlMain.Controls.Add(Me.Panel5)
        Me.PnlMain.Controls.Add(Me.Panel1)
        Me.PnlMain.Controls.Add(Me.Panelstatusbar)
        Me.PnlMain.Controls.Add(Me.Panel2)
        Me.PnlMain.Controls.Add(Me.PanelFav)
        Me.PnlMain.Location = New System.Drawing.Point(12, 0)
        Me.PnlMain.Name = "PnlMain"
        Me.PnlMain.Size = New System.Drawing.Size(1023, 704)
        Me.PnlMain.TabIndex = 36
        '
        'LblTax
        '
        LblTax.BackColor = System.Drawing.Color.White
        LblTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        LblTax.Location = New System.Drawing.Point(553, 15)
        LblTax.Name = "LblTax"
        LblTax.Size = New System.Drawing.Size(141, 22)
        LblTax.TabIndex = 124
        LblTax.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'DgvOffer
        '
        Me.DgvOffer.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle126.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle126.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle126.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle126.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle126.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle126.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle126.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvOffer.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle126
        Me.DgvOffer.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle127.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle127.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle127.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle127.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle127.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle127.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle127.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvOffer.DefaultCellStyle = DataGridViewCellStyle127
        Me.DgvOffer.Location = New System.Drawing.Point(12, 397)
        Me.DgvOffer.Name = "DgvOffer"
        DataGridViewCellStyle128.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle128.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle128.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle128.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle128.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle128.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle128.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvOffer.RowHeadersDefaultCellStyle = DataGridViewCellStyle128
        Me.DgvOffer.Size = New System.Drawing.Size(506, 111)
        Me.DgvOffer.TabIndex = 160
        '
        'FraStock
        '
        Me.FraStock.BackColor = System.Drawing.Color.White
        Me.FraStock.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FraStock.Controls.Add(Me.DgStock)
        Me.FraStock.Controls.Add(Me.Label17)
        Me.FraStock.Controls.Add(Me.LblStock)
        Me.FraStock.Location = New System.Drawing.Point(9, 118)
        Me.FraStock.Name = "FraStock"
        Me.FraStock.Size = New System.Drawing.Size(509, 296)
        Me.FraStock.TabIndex = 161
        Me.FraStock.TabStop = False
        Me.FraStock.Visible = False
        '
        'DgStock
        '
        Me.DgStock.AllowUserToAddRows = False
        Me.DgStock.AllowUserToDeleteRows = False
        DataGridViewCellStyle129.BackColor = System.Drawing.Color.AliceBlue
        Me.DgStock.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle129
        Me.DgStock.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle130.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle130.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle130.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle130.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle130.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle130.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle130.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgStock.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle130
        Me.DgStock.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle131.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle131.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle131.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle131.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle131.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle131.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle131.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgStock.DefaultCellStyle = DataGridViewCellStyle131
        Me.DgStock.Location = New System.Drawing.Point(15, 5)
        Me.DgStock.Name = "DgStock"
        DataGridViewCellStyle132.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle132.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle132.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle132.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle132.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle132.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle132.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgStock.RowHeadersDefaultCellStyle = DataGridViewCellStyle132
        Me.DgStock.RowHeadersVisible = False
        DataGridViewCellStyle133.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DgStock.RowsDefaultCellStyle = DataGridViewCellStyle133
        Me.DgStock.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgStock.Size = New System.Drawing.Size(488, 239)
        Me.DgStock.TabIndex = 52
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.DimGray
        Me.Label17.Location = New System.Drawing.Point(72, 257)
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
        Me.LblStock.Location = New System.Drawing.Point(125, 259)
        Me.LblStock.Name = "LblStock"
        Me.LblStock.Size = New System.Drawing.Size(2, 21)
        Me.LblStock.TabIndex = 100
        Me.LblStock.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblStock.Visible = False
        '
        'ErrMsg
        '
        Me.ErrMsg.ContainerControl = Me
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
        'Mscomm1
        '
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
        Me.CmdU.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdU.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdU.CausesValidation = False
        Me.CmdU.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdU.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdU.ForeColor = System.Drawing.Color.White
        Me.CmdU.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdU.Location = New System.Drawing.Point(420, -2)
        Me.CmdU.Name = "CmdU"
        Me.CmdU.Size = New System.Drawing.Size(64, 52)
        Me.CmdU.TabIndex = 80
        Me.CmdU.TabStop = False
        Me.CmdU.Text = "U"
        Me.CmdU.UseVisualStyleBackColor = False
        '
        'CmdU
        '
        Me.CmdU.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdU.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdU.CausesValidation = False
        Me.CmdU.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdU.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdU.ForeColor = System.Drawing.Color.White
        Me.CmdU.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdU.Location = New System.Drawing.Point(434, 44)
        Me.CmdU.Name = "CmdU"
        Me.CmdU.Size = New System.Drawing.Size(44, 42)
        Me.CmdU.TabIndex = 80
        Me.CmdU.TabStop = False
        Me.CmdU.Text = "U"
        Me.CmdU.UseVisualStyleBackColor = False
        '
        'CmdT
        '
        Me.CmdT.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdT.CausesValidation = False
        Me.CmdT.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdT.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdT.ForeColor = System.Drawing.Color.White
        Me.CmdT.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdT.Location = New System.Drawing.Point(285, -2)
        Me.CmdT.Name = "CmdT"
        Me.CmdT.Size = New System.Drawing.Size(64, 52)
        Me.CmdT.TabIndex = 79
        Me.CmdT.TabStop = False
        Me.CmdT.Text = "T"
        Me.CmdT.UseVisualStyleBackColor = False
        '
        'CmdS
        '
        Me.CmdS.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdS.CausesValidation = False
        Me.CmdS.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdS.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdS.ForeColor = System.Drawing.Color.White
        Me.CmdS.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdS.Location = New System.Drawing.Point(88, 54)
        Me.CmdS.Name = "CmdS"
        Me.CmdS.Size = New System.Drawing.Size(64, 52)
        Me.CmdS.TabIndex = 78
        Me.CmdS.TabStop = False
        Me.CmdS.Text = "S"
        Me.CmdS.UseVisualStyleBackColor = False
        '
        'CmdR
        '
        Me.CmdR.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdR.CausesValidation = False
        Me.CmdR.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdR.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdR.ForeColor = System.Drawing.Color.White
        Me.CmdR.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdR.Location = New System.Drawing.Point(216, -2)
        Me.CmdR.Name = "CmdR"
        Me.CmdR.Size = New System.Drawing.Size(64, 52)
        Me.CmdR.TabIndex = 77
        Me.CmdR.TabStop = False
        Me.CmdR.Text = "R"
        Me.CmdR.UseVisualStyleBackColor = False
        '
        'CmdQ
        '
        Me.CmdQ.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdQ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdQ.CausesValidation = False
        Me.CmdQ.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdQ.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdQ.ForeColor = System.Drawing.Color.White
        Me.CmdQ.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdQ.Location = New System.Drawing.Point(19, -2)
        Me.CmdQ.Name = "CmdQ"
        Me.CmdQ.Size = New System.Drawing.Size(64, 52)
        Me.CmdQ.TabIndex = 76
        Me.CmdQ.TabStop = False
        Me.CmdQ.Text = "Q"
        Me.CmdQ.UseVisualStyleBackColor = False
        '
        'CmdP
        '
        Me.CmdP.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdP.CausesValidation = False
        Me.CmdP.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdP.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdP.ForeColor = System.Drawing.Color.White
        Me.CmdP.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdP.Location = New System.Drawing.Point(626, -2)
        Me.CmdP.Name = "CmdP"
        Me.CmdP.Size = New System.Drawing.Size(64, 52)
        Me.CmdP.TabIndex = 75
        Me.CmdP.TabStop = False
        Me.CmdP.Text = "P"
        Me.CmdP.UseVisualStyleBackColor = False
        '
        'CmdO
        '
        Me.CmdO.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdO.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdO.CausesValidation = False
        Me.CmdO.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdO.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdO.ForeColor = System.Drawing.Color.White
        Me.CmdO.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdO.Location = New System.Drawing.Point(559, -2)
        Me.CmdO.Name = "CmdO"
        Me.CmdO.Size = New System.Drawing.Size(64, 52)
        Me.CmdO.TabIndex = 74
        Me.CmdO.TabStop = False
        Me.CmdO.Text = "O"
        Me.CmdO.UseVisualStyleBackColor = False
        '
        'CmdN
        '
        Me.CmdN.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdN.CausesValidation = False
        Me.CmdN.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdN.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdN.ForeColor = System.Drawing.Color.White
        Me.CmdN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdN.Location = New System.Drawing.Point(420, 112)
        Me.CmdN.Name = "CmdN"
        Me.CmdN.Size = New System.Drawing.Size(64, 52)
        Me.CmdN.TabIndex = 73
        Me.CmdN.TabStop = False
        Me.CmdN.Text = "N"
        Me.CmdN.UseVisualStyleBackColor = False
        '
        'cmdM
        '
        Me.cmdM.BackColor = System.Drawing.Color.DarkSlateGray
        Me.cmdM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdM.CausesValidation = False
        Me.cmdM.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdM.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdM.ForeColor = System.Drawing.Color.White
        Me.cmdM.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdM.Location = New System.Drawing.Point(487, 112)
        Me.cmdM.Name = "cmdM"
        Me.cmdM.Size = New System.Drawing.Size(64, 52)
        Me.cmdM.TabIndex = 72
        Me.cmdM.TabStop = False
        Me.cmdM.Text = "M"
        Me.cmdM.UseVisualStyleBackColor = False
        '
        'CmdG
        '
        Me.CmdG.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdG.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdG.CausesValidation = False
        Me.CmdG.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdG.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdG.ForeColor = System.Drawing.Color.White
        Me.CmdG.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdG.Location = New System.Drawing.Point(285, 54)
        Me.CmdG.Name = "CmdG"
        Me.CmdG.Size = New System.Drawing.Size(64, 52)
        Me.CmdG.TabIndex = 71
        Me.CmdG.TabStop = False
        Me.CmdG.Text = "G"
        Me.CmdG.UseVisualStyleBackColor = False
        '
        'CmdF
        '
        Me.CmdF.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdF.CausesValidation = False
        Me.CmdF.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdF.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdF.ForeColor = System.Drawing.Color.White
        Me.CmdF.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdF.Location = New System.Drawing.Point(216, 54)
        Me.CmdF.Name = "CmdF"
        Me.CmdF.Size = New System.Drawing.Size(64, 52)
        Me.CmdF.TabIndex = 70
        Me.CmdF.TabStop = False
        Me.CmdF.Text = "F"
        Me.CmdF.UseVisualStyleBackColor = False
        '
        'CmdL
        '
        Me.CmdL.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdL.CausesValidation = False
        Me.CmdL.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdL.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdL.ForeColor = System.Drawing.Color.White
        Me.CmdL.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdL.Location = New System.Drawing.Point(559, 54)
        Me.CmdL.Name = "CmdL"
        Me.CmdL.Size = New System.Drawing.Size(64, 52)
        Me.CmdL.TabIndex = 69
        Me.CmdL.TabStop = False
        Me.CmdL.Text = "L"
        Me.CmdL.UseVisualStyleBackColor = False
        '
        'CmdK
        '
        Me.CmdK.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdK.CausesValidation = False
        Me.CmdK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdK.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdK.ForeColor = System.Drawing.Color.White
        Me.CmdK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdK.Location = New System.Drawing.Point(487, 54)
        Me.CmdK.Name = "CmdK"
        Me.CmdK.Size = New System.Drawing.Size(64, 52)
        Me.CmdK.TabIndex = 68
        Me.CmdK.TabStop = False
        Me.CmdK.Text = "K"
        Me.CmdK.UseVisualStyleBackColor = False
        '
        'LblBalancetopay2
        '
        Me.LblBalancetopay2.BackColor = System.Drawing.Color.White
        Me.LblBalancetopay2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblBalancetopay2.Font = New System.Drawing.Font("Segoe UI Semibold", 24.0!, System.Drawing.FontStyle.Bold)
        Me.LblBalancetopay2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.LblBalancetopay2.Location = New System.Drawing.Point(202, 186)
        Me.LblBalancetopay2.Name = "LblBalancetopay2"
        Me.LblBalancetopay2.Size = New System.Drawing.Size(283, 50)
        Me.LblBalancetopay2.TabIndex = 165
        Me.LblBalancetopay2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI Semibold", 24.0!, System.Drawing.FontStyle.Bold)
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(43, 188)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(141, 45)
        Me.Label16.TabIndex = 164
        Me.Label16.Text = "Balance "
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI Semibold", 24.0!, System.Drawing.FontStyle.Bold)
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(23, 106)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(161, 45)
        Me.Label14.TabIndex = 156
        Me.Label14.Text = "Cash Paid"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtCashPaid2
        '
        Me.TxtCashPaid2.BackColor = System.Drawing.Color.White
        Me.TxtCashPaid2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCashPaid2.Font = New System.Drawing.Font("Segoe UI Semibold", 24.0!, System.Drawing.FontStyle.Bold)
        Me.TxtCashPaid2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.TxtCashPaid2.Location = New System.Drawing.Point(202, 104)
        Me.TxtCashPaid2.MaxLength = 0
        Me.TxtCashPaid2.Name = "TxtCashPaid2"
        Me.TxtCashPaid2.Size = New System.Drawing.Size(283, 50)
        Me.TxtCashPaid2.TabIndex = 96
        '
        'POSOLD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(1025, 707)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Controls.Add(Me.ListHold)
        Me.Controls.Add(Me.PnlSub)
        Me.Controls.Add(Me.PnlMain)
        Me.Name = "POSOLD"
        Me.Text = "POSOLD"
        CType(Me.DgvFav, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvHd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvNostock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFingerprint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvPack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvOffer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgStock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrMsg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelFav.ResumeLayout(False)
        Me.PnlSub2.ResumeLayout(False)
        Me.AltCash.ResumeLayout(False)
        Me.FraSr.ResumeLayout(False)
        Me.GrpCredit.ResumeLayout(False)
        Me.FraRedeem.ResumeLayout(False)
        Me.FraDisc.ResumeLayout(False)
        Me.FraHd.ResumeLayout(False)
        Me.GrpCreditH.ResumeLayout(False)
        Me.GrpCancel.ResumeLayout(False)
        Me.GrpC1.ResumeLayout(False)
        Me.FraFinger.ResumeLayout(False)
        Me.GrpCopy.ResumeLayout(False)
        Me.AltPayment.ResumeLayout(False)
        Me.FrSrpay.ResumeLayout(False)
        Me.FraCardpayment.ResumeLayout(False)
        Me.FraCashPayment.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panelpaybuttons.ResumeLayout(False)
        Me.Panelstatusbar.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.PanelEDIT.ResumeLayout(False)
        Me.PnlSub.ResumeLayout(False)
        Me.PnlMain.ResumeLayout(False)
        Me.FraStock.ResumeLayout(False)
        Me.FraAlpha.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
