Namespace allaNia
Partial Class CreditNote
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
        Me.KtFlex1 = New AxProject1.AxKtFlex()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DtlPanel = New System.Windows.Forms.Panel()
        Me.CmbRtyp = New System.Windows.Forms.ComboBox()
        Me.DtpOrdt = New System.Windows.Forms.DateTimePicker()
        Me.TxtShip1 = New System.Windows.Forms.TextBox()
        Me.TxtRc = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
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
        Me.Label15 = New System.Windows.Forms.Label()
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
        Me.LblError = New System.Windows.Forms.Label()
        Me.TxtPc = New System.Windows.Forms.TextBox()
        Me.ListHold = New System.Windows.Forms.ListBox()
        Me.ErrMsg = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Mscomm1 = New System.IO.Ports.SerialPort(Me.components)
        Me.DbService1 = New Global.allaNia.DBService.DBService()
        Me.BtnCopy = New System.Windows.Forms.Button()
        Me.Btnsave = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnUpdate = New System.Windows.Forms.Button()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.btnexit = New System.Windows.Forms.Button()
        Me.DgvPack = New System.Windows.Forms.DataGridView()
        Me.TxtAdd = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblaccod = New System.Windows.Forms.TextBox()
        Me.Txtaccod = New System.Windows.Forms.TextBox()
        Me.BtnSrt = New System.Windows.Forms.Button()
        Me.TxtRemark = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TxtIdisamt = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TxtMob = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        CType(Me.KtFlex1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvOffer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgStock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrMsg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvPack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DtlPanel.SuspendLayout()
        Me.PanelMain.SuspendLayout()
        Me.PnlHeader.SuspendLayout()
        Me.GrpCancel.SuspendLayout()
        Me.FraStock.SuspendLayout()
        Me.GrpCopy.SuspendLayout()
        Me.SuspendLayout()
        '
        'KtFlex1
        '
        Me.KtFlex1.Enabled = True
        Me.KtFlex1.Location = New System.Drawing.Point(4, 165)
        Me.KtFlex1.Name = "KtFlex1"
        Me.KtFlex1.Size = New System.Drawing.Size(1450, 249)
        Me.KtFlex1.TabIndex = 25
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(1130, 98)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 17)
        Me.Label1.TabIndex = 106
        Me.Label1.Text = "To"
        '
        'DtlPanel
        '
        Me.DtlPanel.Controls.Add(Me.Label1)
        Me.DtlPanel.Controls.Add(Me.Label33)
        Me.DtlPanel.Controls.Add(Me.txtorderno)
        Me.DtlPanel.Controls.Add(Me.Label3)
        Me.DtlPanel.Controls.Add(Me.TxtCrCode)
        Me.DtlPanel.Controls.Add(Me.LblCrcode)
        Me.DtlPanel.Controls.Add(Me.Label8)
        Me.DtlPanel.Controls.Add(Me.DtpOrdt)
        Me.DtlPanel.Controls.Add(Me.Label2)
        Me.DtlPanel.Controls.Add(Me.TxtRemark)
        Me.DtlPanel.Controls.Add(Me.Label34)
        Me.DtlPanel.Controls.Add(Me.CmbCopyFormat)
        Me.DtlPanel.Controls.Add(Me.TxtRc)
        Me.DtlPanel.Controls.Add(Me.Label13)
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
        '
        'DtpOrdt
        '
        Me.DtpOrdt.CalendarFont = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpOrdt.CalendarForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DtpOrdt.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.DtpOrdt.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.TxtShip1.Location = New System.Drawing.Point(150, 27)
        Me.TxtShip1.MaxLength = 50
        Me.TxtShip1.Name = "TxtShip1"
        Me.TxtShip1.Size = New System.Drawing.Size(250, 23)
        Me.TxtShip1.TabIndex = 4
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
        Me.Label9.Location = New System.Drawing.Point(327, 19)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 19)
        Me.Label9.TabIndex = 128
        Me.Label9.Text = "Points"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label9.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(775, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(36, 17)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "Date"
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
        Me.Label2.Location = New System.Drawing.Point(775, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 17)
        Me.Label2.TabIndex = 181
        Me.Label2.Text = "Bill No"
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
        Me.TxtShip3.Location = New System.Drawing.Point(660, 27)
        Me.TxtShip3.MaxLength = 50
        Me.TxtShip3.Name = "TxtShip3"
        Me.TxtShip3.Size = New System.Drawing.Size(250, 23)
        Me.TxtShip3.TabIndex = 6
        '
        'txtorderno
        '
        Me.txtorderno.Location = New System.Drawing.Point(865, 66)
        Me.txtorderno.Name = "txtorderno"
        Me.txtorderno.Size = New System.Drawing.Size(121, 23)
        Me.txtorderno.TabIndex = 6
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
        'PanelMain
        '
        Me.PanelMain.Controls.Add(Me.DgvPack)
        Me.PanelMain.Controls.Add(Me.BtnUpdate)
        Me.PanelMain.Controls.Add(Me.BtnCancel)
        Me.PanelMain.Controls.Add(Me.Btnsave)
        Me.PanelMain.AccessibleName = ""
        Me.PanelMain.BackColor = System.Drawing.Color.White
        Me.PanelMain.Controls.Add(Me.PictureBox1)
        Me.PanelMain.Controls.Add(Me.TxtAdd)
        Me.PanelMain.Controls.Add(Me.Label24)
        Me.PanelMain.Controls.Add(Me.BtnCopy)
        Me.PanelMain.Controls.Add(Me.BtnPrint)
        Me.PanelMain.Controls.Add(Me.btnexit)
        Me.PanelMain.Controls.Add(Me.KtFlex1)
        Me.PanelMain.Controls.Add(Me.DgvOffer)
        Me.PanelMain.Controls.Add(Me.ChkPrint)
        Me.PanelMain.Controls.Add(Me.LblTaxCaption)
        Me.PanelMain.Controls.Add(Me.Label16)
        Me.PanelMain.Controls.Add(Me.Label12)
        Me.PanelMain.Controls.Add(Me.LblTax)
        Me.PanelMain.Controls.Add(Me.LblNet)
        Me.PanelMain.Controls.Add(Me.Lbltot)
        Me.PanelMain.Controls.Add(Me.lblOffer)
        Me.PanelMain.Controls.Add(Me.lblDis)
        Me.PanelMain.Controls.Add(Me.Label15)
        Me.PanelMain.Controls.Add(Me.Label14)
        Me.PanelMain.Controls.Add(Me.DtlPanel)
        Me.PanelMain.Location = New System.Drawing.Point(8, 54)
        Me.PanelMain.Name = "PanelMain"
        Me.PanelMain.Size = New System.Drawing.Size(1336, 571)
        Me.PanelMain.TabIndex = 40
        '
        'PnlHeader
        '
        Me.PnlHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PnlHeader.Controls.Add(Me.BtnHeaderClose)
        Me.PnlHeader.Controls.Add(Me.BtnHeaderMax)
        Me.PnlHeader.Controls.Add(Me.BtnHeaderMin)
        Me.PnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.PnlHeader.Name = "PnlHeader"
        Me.PnlHeader.Size = New System.Drawing.Size(1344, 19)
        Me.PnlHeader.TabIndex = 41
        '
        'BtnHeaderMax
        '
        Me.BtnHeaderMax.BackColor = System.Drawing.Color.Olive
        Me.BtnHeaderMax.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnHeaderMax.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHeaderMax.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnHeaderMax.ForeColor = System.Drawing.Color.White
        Me.BtnHeaderMax.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnHeaderMax.Location = New System.Drawing.Point(1294, 2)
        Me.BtnHeaderMax.Name = "BtnHeaderMax"
        Me.BtnHeaderMax.Size = New System.Drawing.Size(23, 14)
        Me.BtnHeaderMax.TabIndex = 32
        Me.BtnHeaderMax.TabStop = False
        Me.BtnHeaderMax.UseVisualStyleBackColor = False
        '
        'BtnHeaderMin
        '
        Me.BtnHeaderMin.BackColor = System.Drawing.Color.Teal
        Me.BtnHeaderMin.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnHeaderMin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHeaderMin.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnHeaderMin.ForeColor = System.Drawing.Color.White
        Me.BtnHeaderMin.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnHeaderMin.Location = New System.Drawing.Point(1268, 2)
        Me.BtnHeaderMin.Name = "BtnHeaderMin"
        Me.BtnHeaderMin.Size = New System.Drawing.Size(23, 14)
        Me.BtnHeaderMin.TabIndex = 32
        Me.BtnHeaderMin.TabStop = False
        Me.BtnHeaderMin.UseVisualStyleBackColor = False
        '
        'BtnHeaderClose
        '
        Me.BtnHeaderClose.BackColor = System.Drawing.Color.Maroon
        Me.BtnHeaderClose.CausesValidation = False
        Me.BtnHeaderClose.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnHeaderClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHeaderClose.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnHeaderClose.ForeColor = System.Drawing.Color.Black
        Me.BtnHeaderClose.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnHeaderClose.Location = New System.Drawing.Point(1321, 2)
        Me.BtnHeaderClose.Name = "BtnHeaderClose"
        Me.BtnHeaderClose.Size = New System.Drawing.Size(23, 14)
        Me.BtnHeaderClose.TabIndex = 33
        Me.BtnHeaderClose.TabStop = False
        Me.BtnHeaderClose.UseVisualStyleBackColor = False
        '
        'LblBillno
        '
        Me.LblBillno.Location = New System.Drawing.Point(915, 27)
        Me.LblBillno.Name = "LblBillno"
        Me.LblBillno.Size = New System.Drawing.Size(100, 22)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DimGray
        Me.Label10.Location = New System.Drawing.Point(1138, 95)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 19)
        Me.Label10.TabIndex = 145
        Me.Label10.Text = "Type"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Controls.Add(Me.Label10)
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
        Me.TxtShip2.Location = New System.Drawing.Point(405, 27)
        Me.TxtShip2.MaxLength = 50
        Me.TxtShip2.Name = "TxtShip2"
        Me.TxtShip2.Size = New System.Drawing.Size(250, 23)
        Me.TxtShip2.TabIndex = 5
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
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(1049, 542)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(84, 17)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "Net Amount"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(837, 485)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(37, 17)
        Me.Label12.TabIndex = 32
        Me.Label12.Text = "Total"
        '
        'LblNet
        '
        Me.LblNet.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNet.ForeColor = System.Drawing.Color.Black
        Me.LblNet.Location = New System.Drawing.Point(1149, 539)
        Me.LblNet.Name = "LblNet"
        Me.LblNet.ReadOnly = True
        Me.LblNet.Size = New System.Drawing.Size(124, 23)
        Me.LblNet.TabIndex = 33
        Me.LblNet.TabStop = False
        Me.LblNet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbltot
        '
        Me.Lbltot.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbltot.ForeColor = System.Drawing.Color.Black
        Me.Lbltot.Location = New System.Drawing.Point(906, 481)
        Me.Lbltot.Name = "Lbltot"
        Me.Lbltot.ReadOnly = True
        Me.Lbltot.Size = New System.Drawing.Size(124, 23)
        Me.Lbltot.TabIndex = 33
        Me.Lbltot.TabStop = False
        Me.Lbltot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblOffer
        '
        Me.lblOffer.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOffer.ForeColor = System.Drawing.Color.Black
        Me.lblOffer.Location = New System.Drawing.Point(1150, 509)
        Me.lblOffer.Name = "lblOffer"
        Me.lblOffer.Size = New System.Drawing.Size(124, 23)
        Me.lblOffer.TabIndex = 35
        Me.lblOffer.TabStop = False
        Me.lblOffer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDis
        '
        Me.lblDis.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDis.ForeColor = System.Drawing.Color.Black
        Me.lblDis.Location = New System.Drawing.Point(906, 509)
        Me.lblDis.Name = "lblDis"
        Me.lblDis.ReadOnly = True
        Me.lblDis.Size = New System.Drawing.Size(124, 23)
        Me.lblDis.TabIndex = 35
        Me.lblDis.TabStop = False
        Me.lblDis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(1130, 70)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(72, 17)
        Me.Label15.TabIndex = 104
        Me.Label15.Text = "Date From"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(837, 512)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(61, 17)
        Me.Label14.TabIndex = 32
        Me.Label14.Text = "Discount"
        '
        'LblTaxCaption
        '
        Me.LblTaxCaption.AutoSize = True
        Me.LblTaxCaption.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTaxCaption.ForeColor = System.Drawing.Color.Black
        Me.LblTaxCaption.Location = New System.Drawing.Point(837, 539)
        Me.LblTaxCaption.Name = "LblTaxCaption"
        Me.LblTaxCaption.Size = New System.Drawing.Size(28, 17)
        Me.LblTaxCaption.TabIndex = 32
        Me.LblTaxCaption.Text = "Tax"
        '
        'LblTax
        '
        Me.LblTax.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTax.ForeColor = System.Drawing.Color.Black
        Me.LblTax.Location = New System.Drawing.Point(906, 536)
        Me.LblTax.Name = "LblTax"
        Me.LblTax.ReadOnly = True
        Me.LblTax.Size = New System.Drawing.Size(124, 23)
        Me.LblTax.TabIndex = 33
        Me.LblTax.TabStop = False
        Me.LblTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ChkPrint
        '
        Me.ChkPrint.AutoSize = True
        Me.ChkPrint.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkPrint.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ChkPrint.Location = New System.Drawing.Point(1170, 420)
        Me.ChkPrint.Name = "ChkPrint"
        Me.ChkPrint.Size = New System.Drawing.Size(95, 21)
        Me.ChkPrint.TabIndex = 36
        Me.ChkPrint.TabStop = False
        Me.ChkPrint.Text = "Direct Print"
        Me.ChkPrint.UseVisualStyleBackColor = True
        '
        'TxtDisper
        '
        Me.TxtDisper.Location = New System.Drawing.Point(1020, 27)
        Me.TxtDisper.Name = "TxtDisper"
        Me.TxtDisper.Size = New System.Drawing.Size(100, 22)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(1130, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 17)
        Me.Label3.TabIndex = 179
        Me.Label3.Text = "Qty"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DgvOffer
        '
        DataGridViewCellStyle101.BackColor = System.Drawing.Color.AliceBlue
        Me.DgvOffer.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle101
        Me.DgvOffer.BackgroundColor = System.Drawing.Color.White
        Me.DgvOffer.CausesValidation = False
        Me.DgvOffer.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle102.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle102.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle102.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle102.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle102.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle102.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle102.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvOffer.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle102
        Me.DgvOffer.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle103.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle103.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle103.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle103.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle103.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle103.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle103.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvOffer.DefaultCellStyle = DataGridViewCellStyle103
        Me.DgvOffer.Location = New System.Drawing.Point(5, 253)
        Me.DgvOffer.Name = "DgvOffer"
        DataGridViewCellStyle104.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle104.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle104.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle104.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle104.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle104.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle104.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvOffer.RowHeadersDefaultCellStyle = DataGridViewCellStyle104
        Me.DgvOffer.RowHeadersVisible = False
        Me.DgvOffer.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DgvOffer.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.DgvOffer.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgvOffer.Size = New System.Drawing.Size(1274, 102)
        Me.DgvOffer.TabIndex = 38
        Me.DgvOffer.Visible = False
        '
        'GrpCancel
        '
        Me.GrpCancel.Controls.Add(Me.Label5)
        Me.GrpCancel.Controls.Add(Me.Label7)
        Me.GrpCancel.BackColor = System.Drawing.Color.White
        Me.GrpCancel.CausesValidation = False
        Me.GrpCancel.Controls.Add(Me.Lblcancelbrcod)
        Me.GrpCancel.Controls.Add(Me.Txtcancbrcod)
        Me.GrpCancel.Controls.Add(Me.Lblcapcancel)
        Me.GrpCancel.Controls.Add(Me.Label4)
        Me.GrpCancel.Controls.Add(Me.Label6)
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
        Me.GrpCancel.Location = New System.Drawing.Point(365, 148)
        Me.GrpCancel.Name = "GrpCancel"
        Me.GrpCancel.Size = New System.Drawing.Size(560, 333)
        Me.GrpCancel.TabIndex = 99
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
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Location = New System.Drawing.Point(16, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 19)
        Me.Label4.TabIndex = 168
        Me.Label4.Text = "Scan Card"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Location = New System.Drawing.Point(27, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 19)
        Me.Label6.TabIndex = 167
        Me.Label6.Text = "Password"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label6.Visible = False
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
        Me.CmbCtype.Items.AddRange(New Object() {"Sales", "Estimate"})
        Me.CmbCtype.Location = New System.Drawing.Point(111, 84)
        Me.CmbCtype.Name = "CmbCtype"
        Me.CmbCtype.Size = New System.Drawing.Size(133, 27)
        Me.CmbCtype.TabIndex = 101
        '
        'FraStock
        '
        Me.FraStock.Controls.Add(Me.Label17)
        Me.FraStock.BackColor = System.Drawing.Color.White
        Me.FraStock.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FraStock.Controls.Add(Me.DgStock)
        Me.FraStock.Controls.Add(Me.Label18)
        Me.FraStock.Controls.Add(Me.LblStock)
        Me.FraStock.Location = New System.Drawing.Point(718, 42)
        Me.FraStock.Name = "FraStock"
        Me.FraStock.Size = New System.Drawing.Size(597, 148)
        Me.FraStock.TabIndex = 100
        Me.FraStock.TabStop = False
        Me.FraStock.Visible = False
        '
        'DgStock
        '
        Me.DgStock.AllowUserToAddRows = False
        Me.DgStock.AllowUserToDeleteRows = False
        DataGridViewCellStyle105.BackColor = System.Drawing.Color.AliceBlue
        Me.DgStock.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle105
        Me.DgStock.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle106.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle106.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle106.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle106.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle106.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle106.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle106.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgStock.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle106
        Me.DgStock.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle107.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle107.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle107.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle107.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle107.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle107.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle107.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgStock.DefaultCellStyle = DataGridViewCellStyle107
        Me.DgStock.Location = New System.Drawing.Point(16, 9)
        Me.DgStock.Name = "DgStock"
        DataGridViewCellStyle108.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle108.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle108.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle108.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle108.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle108.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle108.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgStock.RowHeadersDefaultCellStyle = DataGridViewCellStyle108
        Me.DgStock.RowHeadersVisible = False
        Me.DgStock.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgStock.Size = New System.Drawing.Size(567, 111)
        Me.DgStock.TabIndex = 52
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.DimGray
        Me.Label18.Location = New System.Drawing.Point(72, 124)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(47, 19)
        Me.Label18.TabIndex = 101
        Me.Label18.Text = "Stock"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label18.Visible = False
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
        'GrpCopy
        '
        Me.GrpCopy.BackColor = System.Drawing.Color.White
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
        Me.GrpCopy.Location = New System.Drawing.Point(290, 151)
        Me.GrpCopy.Name = "GrpCopy"
        Me.GrpCopy.Size = New System.Drawing.Size(564, 326)
        Me.GrpCopy.TabIndex = 101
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
        Me.CmbCtyp.Items.AddRange(New Object() {"Sales", "Estimate"})
        Me.CmbCtyp.Location = New System.Drawing.Point(111, 35)
        Me.CmbCtyp.Name = "CmbCtyp"
        Me.CmbCtyp.Size = New System.Drawing.Size(133, 27)
        Me.CmbCtyp.TabIndex = 123
        '
        'LblError
        '
        Me.LblError.AutoSize = True
        Me.LblError.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblError.ForeColor = System.Drawing.Color.Red
        Me.LblError.Location = New System.Drawing.Point(675, 305)
        Me.LblError.Name = "LblError"
        Me.LblError.Size = New System.Drawing.Size(0, 19)
        Me.LblError.TabIndex = 146
        Me.LblError.Visible = False
        '
        'TxtPc
        '
        Me.TxtPc.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPc.ForeColor = System.Drawing.Color.Black
        Me.TxtPc.Location = New System.Drawing.Point(623, 25)
        Me.TxtPc.MaxLength = 3
        Me.TxtPc.Name = "TxtPc"
        Me.TxtPc.Size = New System.Drawing.Size(96, 23)
        Me.TxtPc.TabIndex = 147
        Me.TxtPc.Visible = False
        '
        'ListHold
        '
        Me.ListHold.BackColor = System.Drawing.Color.Azure
        Me.ListHold.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListHold.ForeColor = System.Drawing.Color.SeaGreen
        Me.ListHold.FormattingEnabled = True
        Me.ListHold.ItemHeight = 20
        Me.ListHold.Location = New System.Drawing.Point(886, 212)
        Me.ListHold.Name = "ListHold"
        Me.ListHold.Size = New System.Drawing.Size(161, 204)
        Me.ListHold.TabIndex = 149
        Me.ListHold.Visible = False
        '
        'ErrMsg
        '
        Me.ErrMsg.ContainerControl = Me
        Me.ErrMsg.ContainerControl = Me
        '
        'Mscomm1
        '
        '
        'DbService1
        '
        Me.DbService1.Url = "http://localhost:64461/WebService.asmx"
        Me.DbService1.UseDefaultCredentials = True
        Me.DbService1.Url = "http://localhost:26060/WebService.asmx"
        Me.DbService1.UseDefaultCredentials = True
        '
        'BtnCopy
        '
        Me.BtnCopy.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnCopy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCopy.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCopy.ForeColor = System.Drawing.Color.White
        Me.BtnCopy.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnCopy.Location = New System.Drawing.Point(11, 516)
        Me.BtnCopy.Name = "BtnCopy"
        Me.BtnCopy.Size = New System.Drawing.Size(87, 39)
        Me.BtnCopy.TabIndex = 51
        Me.BtnCopy.TabStop = False
        Me.BtnCopy.Text = "Copy"
        Me.BtnCopy.UseVisualStyleBackColor = False
        '
        'Btnsave
        '
        Me.Btnsave.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.Btnsave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btnsave.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btnsave.ForeColor = System.Drawing.Color.White
        Me.Btnsave.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btnsave.Location = New System.Drawing.Point(101, 472)
        Me.Btnsave.Name = "Btnsave"
        Me.Btnsave.Size = New System.Drawing.Size(87, 39)
        Me.Btnsave.TabIndex = 48
        Me.Btnsave.TabStop = False
        Me.Btnsave.Text = "F4 - Hold"
        Me.Btnsave.UseVisualStyleBackColor = False
        '
        'BtnCancel
        '
        Me.BtnCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCancel.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCancel.ForeColor = System.Drawing.Color.White
        Me.BtnCancel.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnCancel.Location = New System.Drawing.Point(11, 472)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(87, 39)
        Me.BtnCancel.TabIndex = 47
        Me.BtnCancel.TabStop = False
        Me.BtnCancel.Text = "Cancel"
        Me.BtnCancel.UseVisualStyleBackColor = False
        '
        'BtnUpdate
        '
        BtnUpdate.BackColor = System.Drawing.Color.SteelBlue
        BtnUpdate.CausesValidation = False
        BtnUpdate.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        BtnUpdate.ForeColor = System.Drawing.Color.White
        BtnUpdate.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        BtnUpdate.Location = New System.Drawing.Point(995, 96)
        BtnUpdate.Name = "BtnUpdate"
        BtnUpdate.Size = New System.Drawing.Size(100, 23)
        BtnUpdate.TabIndex = 109
        BtnUpdate.TabStop = False
        BtnUpdate.Text = "F6 &Recall"
        BtnUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        BtnUpdate.UseVisualStyleBackColor = False
        '
        'BtnPrint
        '
        Me.BtnPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPrint.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPrint.ForeColor = System.Drawing.Color.White
        Me.BtnPrint.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnPrint.Location = New System.Drawing.Point(281, 472)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(87, 39)
        Me.BtnPrint.TabIndex = 50
        Me.BtnPrint.Text = "F1 - &Save"
        Me.BtnPrint.UseVisualStyleBackColor = False
        '
        'btnexit
        '
        Me.btnexit.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.btnexit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnexit.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnexit.ForeColor = System.Drawing.Color.White
        Me.btnexit.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnexit.Location = New System.Drawing.Point(644, 516)
        Me.btnexit.Name = "btnexit"
        Me.btnexit.Size = New System.Drawing.Size(87, 39)
        Me.btnexit.TabIndex = 54
        Me.btnexit.TabStop = False
        Me.btnexit.Text = "Close"
        Me.btnexit.UseVisualStyleBackColor = False
        '
        'DgvPack
        '
        Me.DgvPack.AllowUserToAddRows = False
        Me.DgvPack.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle109.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle109.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle109.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle109.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle109.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle109.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle109.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvPack.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle109
        Me.DgvPack.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle110.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle110.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle110.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle110.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle110.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle110.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle110.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvPack.DefaultCellStyle = DataGridViewCellStyle110
        Me.DgvPack.Location = New System.Drawing.Point(361, 0)
        Me.DgvPack.Name = "DgvPack"
        DataGridViewCellStyle111.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle111.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle111.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle111.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle111.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle111.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle111.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvPack.RowHeadersDefaultCellStyle = DataGridViewCellStyle111
        Me.DgvPack.Size = New System.Drawing.Size(415, 98)
        Me.DgvPack.TabIndex = 24
        Me.DgvPack.Visible = False
        '
        'TxtAdd
        '
        Me.TxtAdd.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAdd.ForeColor = System.Drawing.Color.Black
        Me.TxtAdd.Location = New System.Drawing.Point(1150, 479)
        Me.TxtAdd.Name = "TxtAdd"
        Me.TxtAdd.ReadOnly = True
        Me.TxtAdd.Size = New System.Drawing.Size(124, 23)
        Me.TxtAdd.TabIndex = 156
        Me.TxtAdd.TabStop = False
        Me.TxtAdd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(1049, 485)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(63, 17)
        Me.Label24.TabIndex = 155
        Me.Label24.Text = "Add/Less"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.DimGray
        Me.Label17.Location = New System.Drawing.Point(3, 10)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(51, 16)
        Me.Label17.TabIndex = 92
        Me.Label17.Text = "Stock:"
        '
        'lblaccod
        '
        Me.lblaccod.Location = New System.Drawing.Point(234, 179)
        Me.lblaccod.Name = "lblaccod"
        Me.lblaccod.Size = New System.Drawing.Size(224, 22)
        Me.Controls.Add(Me.lblaccod)
        '
        'Txtaccod
        '
        Me.Txtaccod.Location = New System.Drawing.Point(108, 179)
        Me.Txtaccod.Name = "Txtaccod"
        Me.Txtaccod.Size = New System.Drawing.Size(120, 22)
        Me.Controls.Add(Me.Txtaccod)
        '
        'BtnSrt
        '
        Me.BtnSrt.Location = New System.Drawing.Point(873, 177)
        Me.BtnSrt.Name = "BtnSrt"
        Me.BtnSrt.Size = New System.Drawing.Size(80, 30)
        Me.BtnSrt.Text = "Srt"
        Me.Controls.Add(Me.BtnSrt)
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
        'TxtIdisamt
        '
        Me.TxtIdisamt.Location = New System.Drawing.Point(1125, 27)
        Me.TxtIdisamt.Name = "TxtIdisamt"
        Me.TxtIdisamt.Size = New System.Drawing.Size(100, 22)
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(559, 182)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(216, 206)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 175
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'TxtMob
        '
        Me.TxtMob.BackColor = System.Drawing.Color.White
        Me.TxtMob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMob.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMob.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtMob.HideSelection = False
        Me.TxtMob.Location = New System.Drawing.Point(1198, 177)
        Me.TxtMob.MaxLength = 20
        Me.TxtMob.Name = "TxtMob"
        Me.TxtMob.Size = New System.Drawing.Size(164, 27)
        Me.TxtMob.TabIndex = 0
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(12, 40)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(51, 17)
        Me.Label33.TabIndex = 175
        Me.Label33.Text = "Customer"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CreditNote
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(1344, 629)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Controls.Add(Me.CmbRtyp)
        Me.Controls.Add(Me.TxtShip1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TxtShip3)
        Me.Controls.Add(Me.PanelMain)
        Me.Controls.Add(Me.PnlHeader)
        Me.Controls.Add(Me.LblBillno)
        Me.Controls.Add(Me.TxtShip2)
        Me.Controls.Add(Me.TxtDisper)
        Me.Controls.Add(Me.GrpCancel)
        Me.Controls.Add(Me.FraStock)
        Me.Controls.Add(Me.GrpCopy)
        Me.Controls.Add(Me.LblError)
        Me.Controls.Add(Me.TxtPc)
        Me.Controls.Add(Me.ListHold)
        Me.Controls.Add(Me.TxtIdisamt)
        Me.Controls.Add(Me.TxtMob)
        Me.Name = "CreditNote"
        Me.Text = "CreditNote"
        CType(Me.KtFlex1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvOffer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgStock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrMsg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvPack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DtlPanel.ResumeLayout(False)
        Me.PanelMain.ResumeLayout(False)
        Me.PnlHeader.ResumeLayout(False)
        Me.GrpCancel.ResumeLayout(False)
        Me.FraStock.ResumeLayout(False)
        Me.GrpCopy.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
