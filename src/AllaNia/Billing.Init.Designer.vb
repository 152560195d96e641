Namespace allaNia
Partial Class Billing
    Inherits System.Windows.Forms.Form
    Friend WithEvents LblDisamtCap As System.Windows.Forms.Label
    Friend WithEvents LblCusCap As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LblCaption = New System.Windows.Forms.Label()
        Me.DtlPanel = New System.Windows.Forms.Panel()
        Me.CmbRtyp = New System.Windows.Forms.ComboBox()
        Me.DtpOrdt = New System.Windows.Forms.DateTimePicker()
        Me.TxtShip1 = New System.Windows.Forms.TextBox()
        Me.TxtRc = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.LblCusCap = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LblDisamtCap = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LblBranchCap = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblBranch = New System.Windows.Forms.TextBox()
        Me.TxtShip3 = New System.Windows.Forms.TextBox()
        Me.txtorderno = New System.Windows.Forms.TextBox()
        Me.LblRc = New System.Windows.Forms.TextBox()
        Me.LblCrcode = New System.Windows.Forms.TextBox()
        Me.txtBranch = New System.Windows.Forms.TextBox()
        Me.TxtCrCode = New System.Windows.Forms.TextBox()
        Me.PanelMain = New System.Windows.Forms.Panel()
        Me.PnlHeader = New System.Windows.Forms.Panel()
        Me.BtnHeaderMax = New System.Windows.Forms.Button()
        Me.BtnHeaderMin = New System.Windows.Forms.Button()
        Me.BtnHeaderClose = New System.Windows.Forms.Button()
        Me.LblBillno = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CmbCopyFormat = New System.Windows.Forms.ComboBox()
        Me.TxtShip2 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LblNet = New System.Windows.Forms.TextBox()
        Me.Lbltot = New System.Windows.Forms.TextBox()
        Me.lblOffer = New System.Windows.Forms.TextBox()
        Me.lblDis = New System.Windows.Forms.TextBox()
        Me.LblCaptionCdis = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.LblTaxCaption = New System.Windows.Forms.Label()
        Me.LblTax = New System.Windows.Forms.TextBox()
        Me.ChkPrint = New System.Windows.Forms.CheckBox()
        Me.TxtDisper = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DgvOffer = New System.Windows.Forms.DataGridView()
        Me.GrpCancel = New System.Windows.Forms.GroupBox()
        Me.Lblcancelbrcod = New System.Windows.Forms.Label()
        Me.Txtcancbrcod = New System.Windows.Forms.TextBox()
        Me.Lblcapcancel = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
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
        Me.FraStock = New System.Windows.Forms.GroupBox()
        Me.DgStock = New System.Windows.Forms.DataGridView()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LblStock = New System.Windows.Forms.Label()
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
        Me.FraPending = New System.Windows.Forms.GroupBox()
        Me.BtnPexit = New System.Windows.Forms.Button()
        Me.DgvPend = New System.Windows.Forms.DataGridView()
        Me.LblError = New System.Windows.Forms.Label()
        Me.TxtPc = New System.Windows.Forms.TextBox()
        Me.AltCash = New System.Windows.Forms.Panel()
        Me.LblSodamt = New System.Windows.Forms.Label()
        Me.TxtSodqty = New System.Windows.Forms.TextBox()
        Me.TxtSodrate = New System.Windows.Forms.TextBox()
        Me.LblSod = New System.Windows.Forms.Label()
        Me.TxtSod = New System.Windows.Forms.TextBox()
        Me.DgvPay = New System.Windows.Forms.DataGridView()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.CmbType = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Lblredeemed = New System.Windows.Forms.Label()
        Me.FraRedeem = New System.Windows.Forms.GroupBox()
        Me.TxtRedeem = New System.Windows.Forms.TextBox()
        Me.BtnRedeem = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.LblRtn = New System.Windows.Forms.Label()
        Me.FraSr = New System.Windows.Forms.GroupBox()
        Me.TxtCrno = New System.Windows.Forms.TextBox()
        Me.CmdSr = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.LblColtot = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.LblBIllamt = New System.Windows.Forms.Label()
        Me.BtnCashOk = New System.Windows.Forms.Button()
        Me.BtnCashExit = New System.Windows.Forms.Button()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.LblBalancetopay = New System.Windows.Forms.Label()
        Me.TxtCashPaid = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblDisvoucher = New System.Windows.Forms.Label()
        Me.ListHold = New System.Windows.Forms.ListBox()
        Me.ErrMsg = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Mscomm1 = New System.IO.Ports.SerialPort(Me.components)
        Me.DbService1 = New allaNia.DBService.DBService()
        Me.KtFlex1 = New AxProject1.AxKtFlex()
        Me.CmdCust = New System.Windows.Forms.Button()
        Me.BtnCopy = New System.Windows.Forms.Button()
        Me.Btnsave = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnWeight = New System.Windows.Forms.Button()
        Me.BtnRecall = New System.Windows.Forms.Button()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.btnexit = New System.Windows.Forms.Button()
        Me.DgvPack = New System.Windows.Forms.DataGridView()
        Me.BtnAddLess = New System.Windows.Forms.Button()
        Me.PanelAddLess = New System.Windows.Forms.Panel()
        Me.BtnAddclose = New System.Windows.Forms.Button()
        Me.DgvAddLess = New System.Windows.Forms.DataGridView()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.TxtAdd = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.PanelStock = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LblPack1 = New System.Windows.Forms.Label()
        Me.GrpCusrate = New System.Windows.Forms.GroupBox()
        Me.BtnRate = New System.Windows.Forms.Button()
        Me.DgvRate = New System.Windows.Forms.DataGridView()
        Me.Lblcusrate = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.CmbBtyp = New System.Windows.Forms.ComboBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.BtnSub = New System.Windows.Forms.Button()
        Me.FraSub = New System.Windows.Forms.GroupBox()
        Me.Dgvsub = New System.Windows.Forms.DataGridView()
        Me.Btnsubexit = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TxtSub = New System.Windows.Forms.TextBox()
        Me.BtnNotes = New System.Windows.Forms.Button()
        Me.FraOrdPending = New System.Windows.Forms.GroupBox()
        Me.DgvPordDet = New System.Windows.Forms.DataGridView()
        Me.BtnpordExit = New System.Windows.Forms.Button()
        Me.DgvPord = New System.Windows.Forms.DataGridView()
        Me.LblSub = New System.Windows.Forms.Label()
        Me.BtnDataloader = New System.Windows.Forms.Button()
        Me.PnlTrn = New System.Windows.Forms.Panel()
        Me.LblMparty = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TxtMparty = New System.Windows.Forms.TextBox()
        Me.LblMpc = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TxtMpc = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TxtMbrcod = New System.Windows.Forms.TextBox()
        Me.BtnGet = New System.Windows.Forms.Button()
        Me.Dtpdtt = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.BtnPnlTrnexit = New System.Windows.Forms.Button()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.LedView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.CardView2 = New DevExpress.XtraGrid.Views.Card.CardView()
        Me.BtnMovement = New System.Windows.Forms.Button()
        Me.BtnBrstock = New System.Windows.Forms.Button()
        Me.PnlBrstock = New System.Windows.Forms.Panel()
        Me.BtnBrstockexit = New System.Windows.Forms.Button()
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridBrstock = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.CardView1 = New DevExpress.XtraGrid.Views.Card.CardView()
        Me.TxtMob = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TxtIdisamt = New System.Windows.Forms.TextBox()
        Me.TxtRemark = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.BtnOut = New System.Windows.Forms.Button()
        Me.LblWar = New System.Windows.Forms.Label()
        Me.CmbPaytype = New System.Windows.Forms.ComboBox()
        Me.BtnGrn = New System.Windows.Forms.Button()
        Me.BtnJob = New System.Windows.Forms.Button()
        Me.BtnAssembly = New System.Windows.Forms.Button()
        Me.ChkIss = New System.Windows.Forms.CheckBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TxtSoNo = New System.Windows.Forms.TextBox()
        Me.PanelNotes = New System.Windows.Forms.Panel()
        Me.TxtNotes = New System.Windows.Forms.TextBox()
        Me.BtnNotesClose = New System.Windows.Forms.Button()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.ChkExport = New System.Windows.Forms.CheckBox()
        Me.PnlCurrency = New System.Windows.Forms.Panel()
        Me.TxtCurrate = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TxtCurcod = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.LblCurrency = New System.Windows.Forms.TextBox()
        Me.ChkTax = New System.Windows.Forms.CheckBox()
        Me.BtnIndent = New DevExpress.XtraEditors.SimpleButton()
        Me.lblPoints = New System.Windows.Forms.Label()
        Me.Lblcapmob = New System.Windows.Forms.Label()
        Me.PnlRedeem = New DevExpress.XtraEditors.PanelControl()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.TxtinpRedeemAmt = New System.Windows.Forms.TextBox()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.BtnRedeemOk = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnRedeemClose = New DevExpress.XtraEditors.SimpleButton()
        Me.LblbalPoints = New System.Windows.Forms.Label()
        CType(Me.DgvOffer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgStock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvPend, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrMsg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KtFlex1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvPack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvAddLess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dgvsub, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvPordDet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvPord, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LedView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CardView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridBrstock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CardView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DtlPanel.SuspendLayout()
        Me.PanelMain.SuspendLayout()
        Me.PnlHeader.SuspendLayout()
        Me.GrpCancel.SuspendLayout()
        Me.FraStock.SuspendLayout()
        Me.GrpCopy.SuspendLayout()
        Me.FraPending.SuspendLayout()
        Me.AltCash.SuspendLayout()
        Me.FraRedeem.SuspendLayout()
        Me.FraSr.SuspendLayout()
        Me.PanelAddLess.SuspendLayout()
        Me.PanelStock.SuspendLayout()
        Me.GrpCusrate.SuspendLayout()
        Me.FraSub.SuspendLayout()
        Me.FraOrdPending.SuspendLayout()
        Me.PnlTrn.SuspendLayout()
        Me.PnlBrstock.SuspendLayout()
        Me.PanelNotes.SuspendLayout()
        Me.PnlCurrency.SuspendLayout()
        Me.PnlRedeem.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblCaption
        '
        Me.LblCaption.AutoSize = True
        Me.LblCaption.BackColor = System.Drawing.Color.Transparent
        Me.LblCaption.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCaption.ForeColor = System.Drawing.Color.White
        Me.LblCaption.Location = New System.Drawing.Point(42, 30)
        Me.LblCaption.Name = "LblCaption"
        Me.LblCaption.Size = New System.Drawing.Size(74, 16)
        Me.LblCaption.TabIndex = 29
        Me.LblCaption.Text = "Sales"
        '
        'DtlPanel
        '
        Me.DtlPanel.Controls.Add(Me.Label33)
        Me.DtlPanel.Controls.Add(Me.Label3)
        Me.DtlPanel.Controls.Add(Me.TxtCrCode)
        Me.DtlPanel.Controls.Add(Me.LblCrcode)
        Me.DtlPanel.Controls.Add(Me.Label8)
        Me.DtlPanel.Controls.Add(Me.LblDisamtCap)
        Me.DtlPanel.Controls.Add(Me.DtpOrdt)
        Me.DtlPanel.Controls.Add(Me.Label2)
        Me.DtlPanel.Controls.Add(Me.TxtRemark)
        Me.DtlPanel.Controls.Add(Me.Label34)
        Me.DtlPanel.Controls.Add(Me.CmbCopyFormat)
        Me.DtlPanel.Controls.Add(Me.TxtRc)
        Me.DtlPanel.Controls.Add(Me.Label13)
        Me.DtlPanel.Controls.Add(Me.LblCusCap)
        Me.DtlPanel.Controls.Add(Me.Label11)
        Me.DtlPanel.Controls.Add(Me.LblBranchCap)
        Me.DtlPanel.Controls.Add(Me.LblBranch)
        Me.DtlPanel.Controls.Add(Me.LblRc)
        Me.DtlPanel.Controls.Add(Me.txtBranch)
        Me.DtlPanel.Location = New System.Drawing.Point(0, 1)
        Me.DtlPanel.Name = "DtlPanel"
        Me.DtlPanel.Size = New System.Drawing.Size(1320, 160)
        Me.DtlPanel.TabIndex = 0
        '
        'CmbRtyp
        '
        Me.CmbRtyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbRtyp.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbRtyp.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CmbRtyp.FormattingEnabled = True
        Me.CmbRtyp.Items.AddRange(New Object() {"Retail", "Wholesale", "Contract"})
        Me.CmbRtyp.Location = New System.Drawing.Point(473, 61)
        Me.CmbRtyp.Name = "CmbRtyp"
        Me.CmbRtyp.Size = New System.Drawing.Size(162, 27)
        Me.CmbRtyp.TabIndex = 2
        Me.Controls.Add(Me.CmbRtyp)
        '
        'DtpOrdt
        '
        Me.DtpOrdt.CalendarFont = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpOrdt.CalendarForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DtpOrdt.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.DtpOrdt.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpOrdt.CustomFormat = "dd/MM/yyyy"
        Me.DtpOrdt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpOrdt.Location = New System.Drawing.Point(865, 37)
        Me.DtpOrdt.Name = "DtpOrdt"
        Me.DtpOrdt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DtpOrdt.Size = New System.Drawing.Size(121, 23)
        Me.DtpOrdt.TabIndex = 11
        Me.DtpOrdt.TabStop = False
        '
        'TxtShip1
        '
        Me.TxtShip1.BackColor = System.Drawing.Color.White
        Me.TxtShip1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtShip1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtShip1.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtShip1.HideSelection = False
        Me.TxtShip1.Location = New System.Drawing.Point(473, 92)
        Me.TxtShip1.MaxLength = 50
        Me.TxtShip1.Name = "TxtShip1"
        Me.TxtShip1.Size = New System.Drawing.Size(300, 23)
        Me.TxtShip1.TabIndex = 4
        Me.Controls.Add(Me.TxtShip1)
        '
        'TxtRc
        '
        Me.TxtRc.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRc.ForeColor = System.Drawing.Color.Black
        Me.TxtRc.Location = New System.Drawing.Point(100, 66)
        Me.TxtRc.Name = "TxtRc"
        Me.TxtRc.Size = New System.Drawing.Size(120, 23)
        Me.TxtRc.TabIndex = 4
        '
        'LblCusCap
        '
        Me.LblCusCap.AutoSize = True
        Me.LblCusCap.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCusCap.ForeColor = System.Drawing.Color.Black
        Me.LblCusCap.Location = New System.Drawing.Point(12, 40)
        Me.LblCusCap.Name = "LblCusCap"
        Me.LblCusCap.Text = "Customer"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(12, 69)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(76, 17)
        Me.Label13.TabIndex = 31
        Me.Label13.Text = "Salesman"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DimGray
        Me.Label9.Location = New System.Drawing.Point(278, 181)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 19)
        Me.Label9.TabIndex = 128
        Me.Label9.Text = "Points"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label9.Visible = False
        Me.Controls.Add(Me.Label9)
        '
        'LblDisamtCap
        '
        Me.LblDisamtCap.AutoSize = True
        Me.LblDisamtCap.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDisamtCap.ForeColor = System.Drawing.Color.Black
        Me.LblDisamtCap.Location = New System.Drawing.Point(995, 98)
        Me.LblDisamtCap.Name = "LblDisamtCap"
        Me.LblDisamtCap.Text = "Disc Amt"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(995, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(36, 17)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "Order No"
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
        'LblBranchCap
        '
        Me.LblBranchCap.AutoSize = True
        Me.LblBranchCap.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBranchCap.ForeColor = System.Drawing.Color.Black
        Me.LblBranchCap.Location = New System.Drawing.Point(12, 11)
        Me.LblBranchCap.Name = "LblBranchCap"
        Me.LblBranchCap.Size = New System.Drawing.Size(42, 17)
        Me.LblBranchCap.TabIndex = 32
        Me.LblBranchCap.Text = "Brach"
        Me.LblBranchCap.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(775, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 17)
        Me.Label2.TabIndex = 181
        Me.Label2.Text = "Order Date"
        '
        'LblBranch
        '
        Me.LblBranch.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblBranch.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBranch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblBranch.Location = New System.Drawing.Point(226, 8)
        Me.LblBranch.Name = "LblBranch"
        Me.LblBranch.ReadOnly = True
        Me.LblBranch.Size = New System.Drawing.Size(224, 23)
        Me.LblBranch.TabIndex = 1
        Me.LblBranch.TabStop = False
        '
        'TxtShip3
        '
        Me.TxtShip3.BackColor = System.Drawing.Color.White
        Me.TxtShip3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtShip3.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtShip3.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtShip3.HideSelection = False
        Me.TxtShip3.Location = New System.Drawing.Point(473, 150)
        Me.TxtShip3.MaxLength = 50
        Me.TxtShip3.Name = "TxtShip3"
        Me.TxtShip3.Size = New System.Drawing.Size(300, 23)
        Me.TxtShip3.TabIndex = 6
        Me.Controls.Add(Me.TxtShip3)
        '
        'txtorderno
        '
        Me.txtorderno.Location = New System.Drawing.Point(1083, 92)
        Me.txtorderno.Name = "txtorderno"
        Me.txtorderno.Size = New System.Drawing.Size(120, 22)
        Me.Controls.Add(Me.txtorderno)
        '
        'LblRc
        '
        Me.LblRc.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblRc.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblRc.Location = New System.Drawing.Point(226, 66)
        Me.LblRc.Name = "LblRc"
        Me.LblRc.ReadOnly = True
        Me.LblRc.Size = New System.Drawing.Size(224, 23)
        Me.LblRc.TabIndex = 5
        Me.LblRc.TabStop = False
        '
        'LblCrcode
        '
        Me.LblCrcode.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblCrcode.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCrcode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblCrcode.Location = New System.Drawing.Point(226, 37)
        Me.LblCrcode.Name = "LblCrcode"
        Me.LblCrcode.ReadOnly = True
        Me.LblCrcode.Size = New System.Drawing.Size(224, 23)
        Me.LblCrcode.TabIndex = 3
        Me.LblCrcode.TabStop = False
        '
        'txtBranch
        '
        Me.txtBranch.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBranch.ForeColor = System.Drawing.Color.Black
        Me.txtBranch.Location = New System.Drawing.Point(100, 8)
        Me.txtBranch.MaxLength = 3
        Me.txtBranch.Name = "txtBranch"
        Me.txtBranch.Size = New System.Drawing.Size(120, 23)
        Me.txtBranch.TabIndex = 0
        Me.txtBranch.Visible = False
        '
        'TxtCrCode
        '
        Me.TxtCrCode.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCrCode.ForeColor = System.Drawing.Color.Black
        Me.TxtCrCode.Location = New System.Drawing.Point(100, 37)
        Me.TxtCrCode.Name = "TxtCrCode"
        Me.TxtCrCode.Size = New System.Drawing.Size(120, 23)
        Me.TxtCrCode.TabIndex = 2
        '
        'LblBillno
        '
        Me.LblBillno.Location = New System.Drawing.Point(1003, 63)
        Me.LblBillno.Name = "LblBillno"
        Me.LblBillno.Size = New System.Drawing.Size(120, 22)
        Me.LblBillno.Visible = False
        Me.Controls.Add(Me.LblBillno)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DimGray
        Me.Label10.Location = New System.Drawing.Point(3, 13)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 19)
        Me.Label10.TabIndex = 145
        Me.Label10.Text = "Type"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbCopyFormat
        '
        Me.CmbCopyFormat.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CmbCopyFormat.FormattingEnabled = True
        Me.CmbCopyFormat.Location = New System.Drawing.Point(865, 8)
        Me.CmbCopyFormat.Name = "CmbCopyFormat"
        Me.CmbCopyFormat.Size = New System.Drawing.Size(121, 23)
        Me.CmbCopyFormat.TabIndex = 16
        Me.CmbCopyFormat.TabStop = False
        '
        'TxtShip2
        '
        Me.TxtShip2.BackColor = System.Drawing.Color.White
        Me.TxtShip2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtShip2.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtShip2.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtShip2.HideSelection = False
        Me.TxtShip2.Location = New System.Drawing.Point(473, 121)
        Me.TxtShip2.MaxLength = 50
        Me.TxtShip2.Name = "TxtShip2"
        Me.TxtShip2.Size = New System.Drawing.Size(300, 23)
        Me.TxtShip2.TabIndex = 5
        Me.Controls.Add(Me.TxtShip2)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(775, 11)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 17)
        Me.Label11.TabIndex = 32
        Me.Label11.Text = "Format"
        '
        'TxtDisper
        '
        Me.TxtDisper.Location = New System.Drawing.Point(1083, 121)
        Me.TxtDisper.Name = "TxtDisper"
        Me.TxtDisper.Size = New System.Drawing.Size(120, 22)
        Me.Controls.Add(Me.TxtDisper)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(995, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 17)
        Me.Label3.TabIndex = 179
        Me.Label3.Text = "Disc %"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ErrMsg
        '
        Me.ErrMsg.ContainerControl = Me
        '
        'Mscomm1
        '
        '
        'DbService1
        '
        Me.DbService1.Url = "http://localhost:64461/WebService.asmx"
        Me.DbService1.UseDefaultCredentials = True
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
        'CmbBtyp
        '
        Me.CmbBtyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBtyp.Items.AddRange(New Object() {"Sales", "Branch Transfer", "DC"})
        Me.CmbBtyp.Location = New System.Drawing.Point(230, 27)
        Me.CmbBtyp.Name = "CmbBtyp"
        Me.CmbBtyp.Size = New System.Drawing.Size(120, 22)
        '
        'GridControl1
        '
        Me.GridControl1.Location = New System.Drawing.Point(528, 8)
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(400, 200)
        '
        'LedView
        '
        Me.LedView.DetailHeight = 227
        Me.LedView.FixedLineWidth = 1
        Me.LedView.GridControl = Me.GridControl1
        Me.LedView.Name = "LedView"
        Me.GridControl1.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(2)
        Me.GridControl1.Location = New System.Drawing.Point(0, 39)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(1310, 381)
        Me.GridControl1.TabIndex = 2
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1, Me.CardView2, Me.LedView})
        '
        'GridView1
        '
        Me.GridView1.Appearance.FooterPanel.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.GridView1.Appearance.FooterPanel.Options.UseFont = True
        Me.GridView1.Appearance.GroupFooter.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.GridView1.Appearance.GroupFooter.Options.UseFont = True
        Me.GridView1.Appearance.GroupPanel.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.GridView1.Appearance.GroupPanel.Options.UseFont = True
        Me.GridView1.Appearance.GroupRow.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.GridView1.Appearance.GroupRow.Options.UseFont = True
        Me.GridView1.Appearance.HeaderPanel.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.GridView1.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView1.DetailHeight = 227
        Me.GridView1.FixedLineWidth = 1
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsBehavior.ReadOnly = True
        Me.GridView1.OptionsMenu.ShowConditionalFormattingItem = True
        Me.GridView1.OptionsMenu.ShowFooterItem = True
        Me.GridView1.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.GridView1.OptionsView.ShowFooter = True
        '
        'CardView2
        '
        Me.CardView2.CardWidth = 133
        Me.CardView2.DetailHeight = 227
        Me.CardView2.FocusedCardTopFieldIndex = 0
        Me.CardView2.GridControl = Me.GridControl1
        Me.CardView2.Name = "CardView2"
        Me.CardView2.OptionsBehavior.Editable = False
        '
        'GridControl2
        '
        Me.GridControl2.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(2)
        Me.GridControl2.Location = New System.Drawing.Point(17, 23)
        Me.GridControl2.MainView = Me.GridBrstock
        Me.GridControl2.Margin = New System.Windows.Forms.Padding(2)
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.Size = New System.Drawing.Size(1282, 396)
        Me.GridControl2.TabIndex = 2
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridBrstock, Me.CardView1, Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.DetailHeight = 227
        Me.GridView2.FixedLineWidth = 1
        Me.GridView2.GridControl = Me.GridControl2
        Me.GridView2.Name = "GridView2"
        '
        'GridBrstock
        '
        Me.GridBrstock.Appearance.FooterPanel.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.GridBrstock.Appearance.FooterPanel.Options.UseFont = True
        Me.GridBrstock.Appearance.GroupFooter.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.GridBrstock.Appearance.GroupFooter.Options.UseFont = True
        Me.GridBrstock.Appearance.GroupPanel.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.GridBrstock.Appearance.GroupPanel.Options.UseFont = True
        Me.GridBrstock.Appearance.GroupRow.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.GridBrstock.Appearance.GroupRow.Options.UseFont = True
        Me.GridBrstock.Appearance.HeaderPanel.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.GridBrstock.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridBrstock.DetailHeight = 227
        Me.GridBrstock.FixedLineWidth = 1
        Me.GridBrstock.GridControl = Me.GridControl2
        Me.GridBrstock.Name = "GridBrstock"
        Me.GridBrstock.OptionsBehavior.Editable = False
        Me.GridBrstock.OptionsBehavior.ReadOnly = True
        Me.GridBrstock.OptionsMenu.ShowConditionalFormattingItem = True
        Me.GridBrstock.OptionsMenu.ShowFooterItem = True
        Me.GridBrstock.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.GridBrstock.OptionsView.ShowFooter = True
        '
        'CardView1
        '
        Me.CardView1.CardWidth = 133
        Me.CardView1.DetailHeight = 227
        Me.CardView1.FocusedCardTopFieldIndex = 0
        Me.CardView1.GridControl = Me.GridControl2
        Me.CardView1.Name = "CardView1"
        Me.CardView1.OptionsBehavior.Editable = False
        '
        'TxtMob
        '
        Me.TxtMob.BackColor = System.Drawing.Color.White
        Me.TxtMob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMob.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMob.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtMob.HideSelection = False
        Me.TxtMob.Location = New System.Drawing.Point(108, 177)
        Me.TxtMob.MaxLength = 20
        Me.TxtMob.Name = "TxtMob"
        Me.TxtMob.Size = New System.Drawing.Size(164, 27)
        Me.TxtMob.TabIndex = 0
        Me.Controls.Add(Me.TxtMob)
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(775, 69)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(51, 17)
        Me.Label33.TabIndex = 175
        Me.Label33.Text = "SO No"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtIdisamt
        '
        Me.TxtIdisamt.Location = New System.Drawing.Point(1083, 150)
        Me.TxtIdisamt.Name = "TxtIdisamt"
        Me.TxtIdisamt.Size = New System.Drawing.Size(120, 22)
        Me.Controls.Add(Me.TxtIdisamt)
        '
        'TxtRemark
        '
        Me.TxtRemark.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRemark.ForeColor = System.Drawing.Color.Black
        Me.TxtRemark.Location = New System.Drawing.Point(100, 95)
        Me.TxtRemark.MaxLength = 100
        Me.TxtRemark.Name = "TxtRemark"
        Me.TxtRemark.Size = New System.Drawing.Size(350, 23)
        Me.TxtRemark.TabIndex = 24
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(12, 98)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(54, 17)
        Me.Label34.TabIndex = 179
        Me.Label34.Text = "Remark"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbPaytype
        '
        Me.CmbPaytype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPaytype.Items.AddRange(New Object() {"Credit", "Cash"})
        Me.CmbPaytype.Location = New System.Drawing.Point(643, 63)
        Me.CmbPaytype.Name = "CmbPaytype"
        Me.CmbPaytype.Size = New System.Drawing.Size(120, 22)
        Me.Controls.Add(Me.CmbPaytype)
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.SteelBlue
        Me.Label35.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(910, 165)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(74, 19)
        Me.Label35.TabIndex = 167
        Me.Label35.Text = "Tax"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label35.Visible = False
        Me.Controls.Add(Me.Label35)
        '
        'TxtSoNo
        '
        Me.TxtSoNo.Location = New System.Drawing.Point(873, 121)
        Me.TxtSoNo.Name = "TxtSoNo"
        Me.TxtSoNo.Size = New System.Drawing.Size(121, 22)
        Me.Controls.Add(Me.TxtSoNo)
        '
        'ChkExport
        '
        Me.ChkExport.Location = New System.Drawing.Point(473, 181)
        Me.ChkExport.Name = "ChkExport"
        Me.ChkExport.Size = New System.Drawing.Size(100, 20)
        Me.ChkExport.Text = "Export"
        Me.Controls.Add(Me.ChkExport)
        '
        'PnlCurrency
        '
        Me.PnlCurrency.Controls.Add(Me.TxtCurrate)
        Me.PnlCurrency.Controls.Add(Me.Label51)
        Me.PnlCurrency.Controls.Add(Me.TxtCurcod)
        Me.PnlCurrency.Controls.Add(Me.Label47)
        Me.PnlCurrency.Controls.Add(Me.LblCurrency)
        Me.PnlCurrency.Location = New System.Drawing.Point(688, 175)
        Me.PnlCurrency.Name = "PnlCurrency"
        Me.PnlCurrency.Size = New System.Drawing.Size(502, 38)
        Me.PnlCurrency.TabIndex = 9
        Me.PnlCurrency.Visible = False
        Me.Controls.Add(Me.PnlCurrency)
        '
        'TxtCurrate
        '
        Me.TxtCurrate.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCurrate.ForeColor = System.Drawing.Color.Black
        Me.TxtCurrate.Location = New System.Drawing.Point(309, 8)
        Me.TxtCurrate.Name = "TxtCurrate"
        Me.TxtCurrate.Size = New System.Drawing.Size(126, 23)
        Me.TxtCurrate.TabIndex = 1
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(251, 11)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(35, 17)
        Me.Label51.TabIndex = 36
        Me.Label51.Text = "Rate"
        '
        'TxtCurcod
        '
        Me.TxtCurcod.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCurcod.ForeColor = System.Drawing.Color.Black
        Me.TxtCurcod.Location = New System.Drawing.Point(78, 8)
        Me.TxtCurcod.Name = "TxtCurcod"
        Me.TxtCurcod.Size = New System.Drawing.Size(48, 23)
        Me.TxtCurcod.TabIndex = 0
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(8, 11)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(62, 17)
        Me.Label47.TabIndex = 35
        Me.Label47.Text = "Currency"
        '
        'LblCurrency
        '
        Me.LblCurrency.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblCurrency.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCurrency.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblCurrency.Location = New System.Drawing.Point(132, 8)
        Me.LblCurrency.Name = "LblCurrency"
        Me.LblCurrency.ReadOnly = True
        Me.LblCurrency.Size = New System.Drawing.Size(119, 23)
        Me.LblCurrency.TabIndex = 34
        Me.LblCurrency.TabStop = False
        '
        'ChkTax
        '
        Me.ChkTax.Location = New System.Drawing.Point(583, 181)
        Me.ChkTax.Name = "ChkTax"
        Me.ChkTax.Size = New System.Drawing.Size(100, 20)
        Me.ChkTax.Text = "Tax"
        Me.Controls.Add(Me.ChkTax)
        '
        'lblPoints
        '
        Me.lblPoints.Location = New System.Drawing.Point(336, 182)
        Me.lblPoints.Name = "lblPoints"
        Me.lblPoints.Size = New System.Drawing.Size(100, 20)
        Me.lblPoints.Text = "Points"
        Me.Controls.Add(Me.lblPoints)
        '
        'Lblcapmob
        '
        Me.Lblcapmob.Location = New System.Drawing.Point(20, 182)
        Me.Lblcapmob.Name = "Lblcapmob"
        Me.Lblcapmob.Size = New System.Drawing.Size(70, 20)
        Me.Lblcapmob.Text = "Mobile"
        Me.Controls.Add(Me.Lblcapmob)
        Me.PanelMain.Controls.Add(Me.BtnSub)
        Me.PanelMain.Controls.Add(Me.BtnNotes)
        Me.PanelMain.Controls.Add(Me.BtnDataloader)
        Me.PanelMain.Controls.Add(Me.BtnMovement)
        Me.PanelMain.Controls.Add(Me.BtnBrstock)
        Me.PanelMain.Controls.Add(Me.BtnOut)
        Me.PanelMain.Controls.Add(Me.LblWar)
        Me.PanelMain.Controls.Add(Me.BtnGrn)
        Me.PanelMain.Controls.Add(Me.BtnJob)
        Me.PanelMain.Controls.Add(Me.BtnAssembly)
        Me.PanelMain.Controls.Add(Me.ChkIss)
        Me.PanelMain.Controls.Add(Me.BtnIndent)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()

    End Sub
End Class
End Namespace
