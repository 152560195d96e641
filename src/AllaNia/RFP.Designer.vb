Namespace allaNia
Partial Class RFP
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RFP))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.LblQuote = New System.Windows.Forms.Label()
        Me.DtlPanel = New System.Windows.Forms.Panel()
        Me.DtpVldt = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtRemark = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.CmbCopyFormat = New System.Windows.Forms.ComboBox()
        Me.TxtRc = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LblBranchCap = New System.Windows.Forms.Label()
        Me.LblBranch = New System.Windows.Forms.TextBox()
        Me.LblRc = New System.Windows.Forms.TextBox()
        Me.txtBranch = New System.Windows.Forms.TextBox()
        Me.PanelMain = New System.Windows.Forms.Panel()
        Me.BtnSub = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Txtnar = New System.Windows.Forms.TextBox()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.PanelStock = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LblPack1 = New System.Windows.Forms.Label()
        Me.TxtAdd = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.BtnAddLess = New System.Windows.Forms.Button()
        Me.CmdCust = New System.Windows.Forms.Button()
        Me.BtnCopy = New System.Windows.Forms.Button()
        Me.Btnsave = New System.Windows.Forms.Button()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnWeight = New System.Windows.Forms.Button()
        Me.BtnUpdate = New System.Windows.Forms.Button()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.btnexit = New System.Windows.Forms.Button()
        Me.KtFlex1 = New AxProject1.AxKtFlex()
        Me.DgvOffer = New System.Windows.Forms.DataGridView()
        Me.ChkPrint = New System.Windows.Forms.CheckBox()
        Me.LblTaxCaption = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LblTax = New System.Windows.Forms.TextBox()
        Me.LblNet = New System.Windows.Forms.TextBox()
        Me.Lbltot = New System.Windows.Forms.TextBox()
        Me.lblOffer = New System.Windows.Forms.TextBox()
        Me.lblDis = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.DgvPack = New System.Windows.Forms.DataGridView()
        Me.PnlHeader = New System.Windows.Forms.Panel()
        Me.BtnHeaderClose = New System.Windows.Forms.Button()
        Me.BtnHeaderMax = New System.Windows.Forms.Button()
        Me.BtnHeaderMin = New System.Windows.Forms.Button()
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
        Me.DbService1 = New allaNia.DBService.DBService()
        Me.PanelAddLess = New System.Windows.Forms.Panel()
        Me.BtnAddclose = New System.Windows.Forms.Button()
        Me.DgvAddLess = New System.Windows.Forms.DataGridView()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.GrpCusrate = New System.Windows.Forms.GroupBox()
        Me.Lblcusrate = New System.Windows.Forms.Label()
        Me.BtnRate = New System.Windows.Forms.Button()
        Me.DgvRate = New System.Windows.Forms.DataGridView()
        Me.FraSub = New System.Windows.Forms.GroupBox()
        Me.LblSub = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TxtSub = New System.Windows.Forms.TextBox()
        Me.Btnsubexit = New System.Windows.Forms.Button()
        Me.Dgvsub = New System.Windows.Forms.DataGridView()
        Me.FraSel = New System.Windows.Forms.GroupBox()
        Me.ChkSel = New System.Windows.Forms.CheckBox()
        Me.ListCom = New System.Windows.Forms.ListView()
        Me.Nm = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Code = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnSupclose = New System.Windows.Forms.Button()
        Me.BtnSupOk = New System.Windows.Forms.Button()
        Me.DtlPanel.SuspendLayout()
        Me.PanelMain.SuspendLayout()
        Me.PanelStock.SuspendLayout()
        CType(Me.KtFlex1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvOffer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvPack, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlHeader.SuspendLayout()
        Me.GrpCancel.SuspendLayout()
        Me.FraStock.SuspendLayout()
        CType(Me.DgStock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpCopy.SuspendLayout()
        CType(Me.ErrMsg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelAddLess.SuspendLayout()
        CType(Me.DgvAddLess, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpCusrate.SuspendLayout()
        CType(Me.DgvRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraSub.SuspendLayout()
        CType(Me.Dgvsub, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraSel.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblQuote
        '
        Me.LblQuote.AutoSize = True
        Me.LblQuote.BackColor = System.Drawing.Color.Transparent
        Me.LblQuote.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblQuote.ForeColor = System.Drawing.Color.White
        Me.LblQuote.Location = New System.Drawing.Point(42, 39)
        Me.LblQuote.Name = "LblQuote"
        Me.LblQuote.Size = New System.Drawing.Size(163, 16)
        Me.LblQuote.TabIndex = 29
        Me.LblQuote.Text = "REQUEST FOR PROPOSAL"
        '
        'DtlPanel
        '
        Me.DtlPanel.Controls.Add(Me.DtpVldt)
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
        Me.DtlPanel.Size = New System.Drawing.Size(1320, 120)
        Me.DtlPanel.TabIndex = 0
        '
        'DtpVldt
        '
        Me.DtpVldt.CalendarFont = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpVldt.CalendarForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DtpVldt.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.DtpVldt.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpVldt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpVldt.Location = New System.Drawing.Point(128, 69)
        Me.DtpVldt.Name = "DtpVldt"
        Me.DtpVldt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DtpVldt.Size = New System.Drawing.Size(93, 23)
        Me.DtpVldt.TabIndex = 5
        Me.DtpVldt.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(36, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 17)
        Me.Label2.TabIndex = 181
        Me.Label2.Text = "Validity Date"
        '
        'TxtRemark
        '
        Me.TxtRemark.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRemark.ForeColor = System.Drawing.Color.Black
        Me.TxtRemark.Location = New System.Drawing.Point(128, 94)
        Me.TxtRemark.MaxLength = 100
        Me.TxtRemark.Name = "TxtRemark"
        Me.TxtRemark.Size = New System.Drawing.Size(711, 23)
        Me.TxtRemark.TabIndex = 24
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(36, 99)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(54, 17)
        Me.Label34.TabIndex = 179
        Me.Label34.Text = "Remark"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbCopyFormat
        '
        Me.CmbCopyFormat.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CmbCopyFormat.FormattingEnabled = True
        Me.CmbCopyFormat.Location = New System.Drawing.Point(590, 14)
        Me.CmbCopyFormat.Name = "CmbCopyFormat"
        Me.CmbCopyFormat.Size = New System.Drawing.Size(121, 23)
        Me.CmbCopyFormat.TabIndex = 16
        Me.CmbCopyFormat.TabStop = False
        '
        'TxtRc
        '
        Me.TxtRc.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRc.ForeColor = System.Drawing.Color.Black
        Me.TxtRc.Location = New System.Drawing.Point(128, 41)
        Me.TxtRc.Name = "TxtRc"
        Me.TxtRc.Size = New System.Drawing.Size(96, 23)
        Me.TxtRc.TabIndex = 4
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(36, 44)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(76, 17)
        Me.Label13.TabIndex = 31
        Me.Label13.Text = "Request By"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(509, 14)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 17)
        Me.Label11.TabIndex = 32
        Me.Label11.Text = "Format"
        '
        'LblBranchCap
        '
        Me.LblBranchCap.AutoSize = True
        Me.LblBranchCap.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBranchCap.ForeColor = System.Drawing.Color.Black
        Me.LblBranchCap.Location = New System.Drawing.Point(36, 15)
        Me.LblBranchCap.Name = "LblBranchCap"
        Me.LblBranchCap.Size = New System.Drawing.Size(42, 17)
        Me.LblBranchCap.TabIndex = 32
        Me.LblBranchCap.Text = "Brach"
        Me.LblBranchCap.Visible = False
        '
        'LblBranch
        '
        Me.LblBranch.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblBranch.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBranch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblBranch.Location = New System.Drawing.Point(227, 12)
        Me.LblBranch.Name = "LblBranch"
        Me.LblBranch.ReadOnly = True
        Me.LblBranch.Size = New System.Drawing.Size(261, 23)
        Me.LblBranch.TabIndex = 1
        Me.LblBranch.TabStop = False
        '
        'LblRc
        '
        Me.LblRc.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblRc.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblRc.Location = New System.Drawing.Point(227, 41)
        Me.LblRc.Name = "LblRc"
        Me.LblRc.ReadOnly = True
        Me.LblRc.Size = New System.Drawing.Size(261, 23)
        Me.LblRc.TabIndex = 5
        Me.LblRc.TabStop = False
        '
        'txtBranch
        '
        Me.txtBranch.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBranch.ForeColor = System.Drawing.Color.Black
        Me.txtBranch.Location = New System.Drawing.Point(128, 12)
        Me.txtBranch.MaxLength = 3
        Me.txtBranch.Name = "txtBranch"
        Me.txtBranch.Size = New System.Drawing.Size(96, 23)
        Me.txtBranch.TabIndex = 0
        Me.txtBranch.Visible = False
        '
        'PanelMain
        '
        Me.PanelMain.AccessibleName = ""
        Me.PanelMain.BackColor = System.Drawing.Color.White
        Me.PanelMain.Controls.Add(Me.BtnSub)
        Me.PanelMain.Controls.Add(Me.Label19)
        Me.PanelMain.Controls.Add(Me.Txtnar)
        Me.PanelMain.Controls.Add(Me.BtnEdit)
        Me.PanelMain.Controls.Add(Me.PanelStock)
        Me.PanelMain.Controls.Add(Me.TxtAdd)
        Me.PanelMain.Controls.Add(Me.Label24)
        Me.PanelMain.Controls.Add(Me.BtnAddLess)
        Me.PanelMain.Controls.Add(Me.CmdCust)
        Me.PanelMain.Controls.Add(Me.BtnCopy)
        Me.PanelMain.Controls.Add(Me.Btnsave)
        Me.PanelMain.Controls.Add(Me.BtnCancel)
        Me.PanelMain.Controls.Add(Me.BtnWeight)
        Me.PanelMain.Controls.Add(Me.BtnUpdate)
        Me.PanelMain.Controls.Add(Me.BtnPrint)
        Me.PanelMain.Controls.Add(Me.btnexit)
        Me.PanelMain.Controls.Add(Me.KtFlex1)
        Me.PanelMain.Controls.Add(Me.DgvOffer)
        Me.PanelMain.Controls.Add(Me.ChkPrint)
        Me.PanelMain.Controls.Add(Me.DtlPanel)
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
        Me.PanelMain.Controls.Add(Me.DgvPack)
        Me.PanelMain.Location = New System.Drawing.Point(8, 71)
        Me.PanelMain.Name = "PanelMain"
        Me.PanelMain.Size = New System.Drawing.Size(1594, 554)
        Me.PanelMain.TabIndex = 40
        '
        'BtnSub
        '
        Me.BtnSub.BackColor = System.Drawing.Color.DimGray
        Me.BtnSub.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnSub.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSub.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSub.ForeColor = System.Drawing.Color.White
        Me.BtnSub.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnSub.Location = New System.Drawing.Point(526, 494)
        Me.BtnSub.Name = "BtnSub"
        Me.BtnSub.Size = New System.Drawing.Size(121, 47)
        Me.BtnSub.TabIndex = 178
        Me.BtnSub.Text = "F7 - Substitute"
        Me.BtnSub.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(755, 381)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(66, 17)
        Me.Label19.TabIndex = 176
        Me.Label19.Text = "Narration"
        '
        'Txtnar
        '
        Me.Txtnar.BackColor = System.Drawing.Color.White
        Me.Txtnar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtnar.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtnar.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txtnar.Location = New System.Drawing.Point(827, 381)
        Me.Txtnar.MaxLength = 100
        Me.Txtnar.Multiline = True
        Me.Txtnar.Name = "Txtnar"
        Me.Txtnar.Size = New System.Drawing.Size(452, 50)
        Me.Txtnar.TabIndex = 28
        '
        'BtnEdit
        '
        Me.BtnEdit.BackColor = System.Drawing.Color.DimGray
        Me.BtnEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnEdit.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEdit.ForeColor = System.Drawing.Color.White
        Me.BtnEdit.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnEdit.Location = New System.Drawing.Point(526, 446)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(121, 47)
        Me.BtnEdit.TabIndex = 175
        Me.BtnEdit.TabStop = False
        Me.BtnEdit.Text = "&Edit"
        Me.BtnEdit.UseVisualStyleBackColor = False
        '
        'PanelStock
        '
        Me.PanelStock.Controls.Add(Me.Label17)
        Me.PanelStock.Controls.Add(Me.LblPack1)
        Me.PanelStock.Location = New System.Drawing.Point(5, 383)
        Me.PanelStock.Name = "PanelStock"
        Me.PanelStock.Size = New System.Drawing.Size(739, 40)
        Me.PanelStock.TabIndex = 174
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
        'LblPack1
        '
        Me.LblPack1.AutoSize = True
        Me.LblPack1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPack1.ForeColor = System.Drawing.Color.DimGray
        Me.LblPack1.Location = New System.Drawing.Point(60, 10)
        Me.LblPack1.Name = "LblPack1"
        Me.LblPack1.Size = New System.Drawing.Size(12, 16)
        Me.LblPack1.TabIndex = 4
        Me.LblPack1.Text = "."
        Me.LblPack1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtAdd
        '
        Me.TxtAdd.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAdd.ForeColor = System.Drawing.Color.Black
        Me.TxtAdd.Location = New System.Drawing.Point(871, 438)
        Me.TxtAdd.Name = "TxtAdd"
        Me.TxtAdd.ReadOnly = True
        Me.TxtAdd.Size = New System.Drawing.Size(157, 23)
        Me.TxtAdd.TabIndex = 156
        Me.TxtAdd.TabStop = False
        Me.TxtAdd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtAdd.Visible = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(791, 443)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(63, 17)
        Me.Label24.TabIndex = 155
        Me.Label24.Text = "Add/Less"
        Me.Label24.Visible = False
        '
        'BtnAddLess
        '
        Me.BtnAddLess.BackColor = System.Drawing.Color.DimGray
        Me.BtnAddLess.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAddLess.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAddLess.ForeColor = System.Drawing.Color.White
        Me.BtnAddLess.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnAddLess.Location = New System.Drawing.Point(280, 493)
        Me.BtnAddLess.Name = "BtnAddLess"
        Me.BtnAddLess.Size = New System.Drawing.Size(121, 47)
        Me.BtnAddLess.TabIndex = 152
        Me.BtnAddLess.TabStop = False
        Me.BtnAddLess.Text = "&Add/Less"
        Me.BtnAddLess.UseVisualStyleBackColor = False
        '
        'CmdCust
        '
        Me.CmdCust.BackColor = System.Drawing.Color.DimGray
        Me.CmdCust.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CmdCust.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdCust.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCust.ForeColor = System.Drawing.Color.White
        Me.CmdCust.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdCust.Location = New System.Drawing.Point(280, 446)
        Me.CmdCust.Name = "CmdCust"
        Me.CmdCust.Size = New System.Drawing.Size(121, 47)
        Me.CmdCust.TabIndex = 49
        Me.CmdCust.TabStop = False
        Me.CmdCust.Text = " Pending Order"
        Me.CmdCust.UseVisualStyleBackColor = False
        '
        'BtnCopy
        '
        Me.BtnCopy.BackColor = System.Drawing.Color.DimGray
        Me.BtnCopy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCopy.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCopy.ForeColor = System.Drawing.Color.White
        Me.BtnCopy.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnCopy.Location = New System.Drawing.Point(36, 493)
        Me.BtnCopy.Name = "BtnCopy"
        Me.BtnCopy.Size = New System.Drawing.Size(121, 47)
        Me.BtnCopy.TabIndex = 51
        Me.BtnCopy.TabStop = False
        Me.BtnCopy.Text = "Copy"
        Me.BtnCopy.UseVisualStyleBackColor = False
        '
        'Btnsave
        '
        Me.Btnsave.BackColor = System.Drawing.Color.DimGray
        Me.Btnsave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btnsave.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btnsave.ForeColor = System.Drawing.Color.White
        Me.Btnsave.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Btnsave.Location = New System.Drawing.Point(158, 446)
        Me.Btnsave.Name = "Btnsave"
        Me.Btnsave.Size = New System.Drawing.Size(121, 47)
        Me.Btnsave.TabIndex = 48
        Me.Btnsave.TabStop = False
        Me.Btnsave.Text = "F4 - Hold"
        Me.Btnsave.UseVisualStyleBackColor = False
        '
        'BtnCancel
        '
        Me.BtnCancel.BackColor = System.Drawing.Color.DimGray
        Me.BtnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCancel.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCancel.ForeColor = System.Drawing.Color.White
        Me.BtnCancel.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnCancel.Location = New System.Drawing.Point(36, 446)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(121, 47)
        Me.BtnCancel.TabIndex = 47
        Me.BtnCancel.TabStop = False
        Me.BtnCancel.Text = "Cancel"
        Me.BtnCancel.UseVisualStyleBackColor = False
        '
        'BtnWeight
        '
        Me.BtnWeight.BackColor = System.Drawing.Color.DimGray
        Me.BtnWeight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnWeight.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnWeight.ForeColor = System.Drawing.Color.White
        Me.BtnWeight.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnWeight.Location = New System.Drawing.Point(529, 493)
        Me.BtnWeight.Name = "BtnWeight"
        Me.BtnWeight.Size = New System.Drawing.Size(121, 47)
        Me.BtnWeight.TabIndex = 53
        Me.BtnWeight.TabStop = False
        Me.BtnWeight.Text = "Offer"
        Me.BtnWeight.UseVisualStyleBackColor = False
        Me.BtnWeight.Visible = False
        '
        'BtnUpdate
        '
        Me.BtnUpdate.BackColor = System.Drawing.Color.DimGray
        Me.BtnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnUpdate.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUpdate.ForeColor = System.Drawing.Color.White
        Me.BtnUpdate.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnUpdate.Location = New System.Drawing.Point(158, 493)
        Me.BtnUpdate.Name = "BtnUpdate"
        Me.BtnUpdate.Size = New System.Drawing.Size(121, 47)
        Me.BtnUpdate.TabIndex = 52
        Me.BtnUpdate.TabStop = False
        Me.BtnUpdate.Text = "F6 - Recall"
        Me.BtnUpdate.UseVisualStyleBackColor = False
        '
        'BtnPrint
        '
        Me.BtnPrint.BackColor = System.Drawing.Color.DimGray
        Me.BtnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPrint.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPrint.ForeColor = System.Drawing.Color.White
        Me.BtnPrint.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnPrint.Location = New System.Drawing.Point(402, 446)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(121, 47)
        Me.BtnPrint.TabIndex = 50
        Me.BtnPrint.Text = "F1 - &Save"
        Me.BtnPrint.UseVisualStyleBackColor = False
        '
        'btnexit
        '
        Me.btnexit.BackColor = System.Drawing.Color.DimGray
        Me.btnexit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnexit.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnexit.ForeColor = System.Drawing.Color.White
        Me.btnexit.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnexit.Location = New System.Drawing.Point(402, 493)
        Me.btnexit.Name = "btnexit"
        Me.btnexit.Size = New System.Drawing.Size(121, 47)
        Me.btnexit.TabIndex = 54
        Me.btnexit.TabStop = False
        Me.btnexit.Text = "Close"
        Me.btnexit.UseVisualStyleBackColor = False
        '
        'KtFlex1
        '
        Me.KtFlex1.Enabled = True
        Me.KtFlex1.Location = New System.Drawing.Point(4, 128)
        Me.KtFlex1.Name = "KtFlex1"
        Me.KtFlex1.OcxState = CType(resources.GetObject("KtFlex1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.KtFlex1.Size = New System.Drawing.Size(1279, 245)
        Me.KtFlex1.TabIndex = 25
        '
        'DgvOffer
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.DgvOffer.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvOffer.BackgroundColor = System.Drawing.Color.White
        Me.DgvOffer.CausesValidation = False
        Me.DgvOffer.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvOffer.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DgvOffer.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvOffer.DefaultCellStyle = DataGridViewCellStyle3
        Me.DgvOffer.Location = New System.Drawing.Point(5, 253)
        Me.DgvOffer.Name = "DgvOffer"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvOffer.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DgvOffer.RowHeadersVisible = False
        Me.DgvOffer.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DgvOffer.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.DgvOffer.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgvOffer.Size = New System.Drawing.Size(1274, 102)
        Me.DgvOffer.TabIndex = 38
        Me.DgvOffer.Visible = False
        '
        'ChkPrint
        '
        Me.ChkPrint.AutoSize = True
        Me.ChkPrint.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkPrint.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ChkPrint.Location = New System.Drawing.Point(670, 443)
        Me.ChkPrint.Name = "ChkPrint"
        Me.ChkPrint.Size = New System.Drawing.Size(95, 21)
        Me.ChkPrint.TabIndex = 36
        Me.ChkPrint.TabStop = False
        Me.ChkPrint.Text = "Direct Print"
        Me.ChkPrint.UseVisualStyleBackColor = True
        '
        'LblTaxCaption
        '
        Me.LblTaxCaption.AutoSize = True
        Me.LblTaxCaption.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTaxCaption.ForeColor = System.Drawing.Color.Black
        Me.LblTaxCaption.Location = New System.Drawing.Point(791, 495)
        Me.LblTaxCaption.Name = "LblTaxCaption"
        Me.LblTaxCaption.Size = New System.Drawing.Size(28, 17)
        Me.LblTaxCaption.TabIndex = 32
        Me.LblTaxCaption.Text = "Tax"
        Me.LblTaxCaption.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(1048, 496)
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
        Me.Label12.Location = New System.Drawing.Point(1048, 443)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(37, 17)
        Me.Label12.TabIndex = 32
        Me.Label12.Text = "Total"
        Me.Label12.Visible = False
        '
        'LblTax
        '
        Me.LblTax.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTax.ForeColor = System.Drawing.Color.Black
        Me.LblTax.Location = New System.Drawing.Point(871, 490)
        Me.LblTax.Name = "LblTax"
        Me.LblTax.ReadOnly = True
        Me.LblTax.Size = New System.Drawing.Size(157, 23)
        Me.LblTax.TabIndex = 33
        Me.LblTax.TabStop = False
        Me.LblTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LblTax.Visible = False
        '
        'LblNet
        '
        Me.LblNet.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNet.ForeColor = System.Drawing.Color.Black
        Me.LblNet.Location = New System.Drawing.Point(1138, 493)
        Me.LblNet.Name = "LblNet"
        Me.LblNet.ReadOnly = True
        Me.LblNet.Size = New System.Drawing.Size(165, 23)
        Me.LblNet.TabIndex = 33
        Me.LblNet.TabStop = False
        Me.LblNet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbltot
        '
        Me.Lbltot.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbltot.ForeColor = System.Drawing.Color.Black
        Me.Lbltot.Location = New System.Drawing.Point(1138, 438)
        Me.Lbltot.Name = "Lbltot"
        Me.Lbltot.ReadOnly = True
        Me.Lbltot.Size = New System.Drawing.Size(165, 23)
        Me.Lbltot.TabIndex = 33
        Me.Lbltot.TabStop = False
        Me.Lbltot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Lbltot.Visible = False
        '
        'lblOffer
        '
        Me.lblOffer.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOffer.ForeColor = System.Drawing.Color.Black
        Me.lblOffer.Location = New System.Drawing.Point(871, 464)
        Me.lblOffer.Name = "lblOffer"
        Me.lblOffer.ReadOnly = True
        Me.lblOffer.Size = New System.Drawing.Size(157, 23)
        Me.lblOffer.TabIndex = 35
        Me.lblOffer.TabStop = False
        Me.lblOffer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblOffer.Visible = False
        '
        'lblDis
        '
        Me.lblDis.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDis.ForeColor = System.Drawing.Color.Black
        Me.lblDis.Location = New System.Drawing.Point(1138, 464)
        Me.lblDis.Name = "lblDis"
        Me.lblDis.ReadOnly = True
        Me.lblDis.Size = New System.Drawing.Size(165, 23)
        Me.lblDis.TabIndex = 35
        Me.lblDis.TabStop = False
        Me.lblDis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lblDis.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(791, 469)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(38, 17)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "Offer"
        Me.Label15.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(1048, 469)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(61, 17)
        Me.Label14.TabIndex = 32
        Me.Label14.Text = "Discount"
        Me.Label14.Visible = False
        '
        'DgvPack
        '
        Me.DgvPack.AllowUserToAddRows = False
        Me.DgvPack.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvPack.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DgvPack.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvPack.DefaultCellStyle = DataGridViewCellStyle6
        Me.DgvPack.Location = New System.Drawing.Point(431, 15)
        Me.DgvPack.Name = "DgvPack"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvPack.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DgvPack.Size = New System.Drawing.Size(415, 98)
        Me.DgvPack.TabIndex = 151
        Me.DgvPack.Visible = False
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
        Me.PnlHeader.Size = New System.Drawing.Size(1350, 19)
        Me.PnlHeader.TabIndex = 41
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
        Me.BtnHeaderClose.UseVisualStyleBackColor = False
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
        Me.BtnHeaderMin.UseVisualStyleBackColor = False
        '
        'GrpCancel
        '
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
        Me.GrpCancel.Location = New System.Drawing.Point(209, 148)
        Me.GrpCancel.Name = "GrpCancel"
        Me.GrpCancel.Size = New System.Drawing.Size(560, 333)
        Me.GrpCancel.TabIndex = 99
        Me.GrpCancel.TabStop = False
        Me.GrpCancel.Text = "Cancel"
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
        Me.BtnCancelOk.BackColor = System.Drawing.Color.DimGray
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
        Me.BtnCancelClose.BackColor = System.Drawing.Color.DimGray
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
        Me.Label57.Size = New System.Drawing.Size(41, 19)
        Me.Label57.TabIndex = 153
        Me.Label57.Text = "Date"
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
        Me.Label56.Visible = False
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
        Me.LblCancelAmt.Visible = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.DimGray
        Me.Label55.Location = New System.Drawing.Point(47, 174)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(33, 19)
        Me.Label55.TabIndex = 144
        Me.Label55.Text = "No."
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtLno
        '
        Me.TxtLno.BackColor = System.Drawing.Color.White
        Me.TxtLno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLno.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtLno.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TxtLno.Location = New System.Drawing.Point(109, 168)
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
        Me.Label54.Visible = False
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
        Me.CmbCtype.Visible = False
        '
        'FraStock
        '
        Me.FraStock.BackColor = System.Drawing.Color.White
        Me.FraStock.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FraStock.Controls.Add(Me.DgStock)
        Me.FraStock.Controls.Add(Me.Label18)
        Me.FraStock.Controls.Add(Me.LblStock)
        Me.FraStock.Location = New System.Drawing.Point(811, 80)
        Me.FraStock.Name = "FraStock"
        Me.FraStock.Size = New System.Drawing.Size(463, 148)
        Me.FraStock.TabIndex = 100
        Me.FraStock.TabStop = False
        Me.FraStock.Visible = False
        '
        'DgStock
        '
        Me.DgStock.AllowUserToAddRows = False
        Me.DgStock.AllowUserToDeleteRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.AliceBlue
        Me.DgStock.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DgStock.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgStock.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DgStock.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgStock.DefaultCellStyle = DataGridViewCellStyle10
        Me.DgStock.Location = New System.Drawing.Point(6, 5)
        Me.DgStock.Name = "DgStock"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgStock.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.DgStock.RowHeadersVisible = False
        Me.DgStock.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgStock.Size = New System.Drawing.Size(441, 111)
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
        Me.GrpCopy.Location = New System.Drawing.Point(290, 118)
        Me.GrpCopy.Name = "GrpCopy"
        Me.GrpCopy.Size = New System.Drawing.Size(564, 326)
        Me.GrpCopy.TabIndex = 0
        Me.GrpCopy.TabStop = False
        Me.GrpCopy.Text = "Copy"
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
        Me.TxtCopybranch.TabIndex = 2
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
        Me.OptPrint.TabIndex = 7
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
        Me.OptScreen.TabIndex = 6
        Me.OptScreen.TabStop = True
        Me.OptScreen.Text = "Screen"
        Me.OptScreen.UseVisualStyleBackColor = True
        Me.OptScreen.Visible = False
        '
        'BtnCopyOk
        '
        Me.BtnCopyOk.BackColor = System.Drawing.Color.DimGray
        Me.BtnCopyOk.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCopyOk.ForeColor = System.Drawing.Color.White
        Me.BtnCopyOk.Image = CType(resources.GetObject("BtnCopyOk.Image"), System.Drawing.Image)
        Me.BtnCopyOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCopyOk.Location = New System.Drawing.Point(93, 257)
        Me.BtnCopyOk.Name = "BtnCopyOk"
        Me.BtnCopyOk.Size = New System.Drawing.Size(97, 32)
        Me.BtnCopyOk.TabIndex = 8
        Me.BtnCopyOk.Text = "Ok"
        Me.BtnCopyOk.UseVisualStyleBackColor = False
        '
        'BtnCopyExit
        '
        Me.BtnCopyExit.BackColor = System.Drawing.Color.DimGray
        Me.BtnCopyExit.CausesValidation = False
        Me.BtnCopyExit.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCopyExit.ForeColor = System.Drawing.Color.White
        Me.BtnCopyExit.Image = CType(resources.GetObject("BtnCopyExit.Image"), System.Drawing.Image)
        Me.BtnCopyExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCopyExit.Location = New System.Drawing.Point(193, 256)
        Me.BtnCopyExit.Name = "BtnCopyExit"
        Me.BtnCopyExit.Size = New System.Drawing.Size(105, 32)
        Me.BtnCopyExit.TabIndex = 9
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
        Me.Label58.Visible = False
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
        Me.LblCopydate.TabIndex = 4
        Me.LblCopydate.Visible = False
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
        Me.Label60.Visible = False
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
        Me.LblCopyAmt.TabIndex = 5
        Me.LblCopyAmt.Visible = False
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.DimGray
        Me.Label62.Location = New System.Drawing.Point(47, 108)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(33, 19)
        Me.Label62.TabIndex = 144
        Me.Label62.Text = "No."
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
        Me.TxtCno.TabIndex = 3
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
        Me.Label63.Visible = False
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
        Me.CmbCtyp.TabIndex = 1
        Me.CmbCtyp.Visible = False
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
        Me.TxtPc.Location = New System.Drawing.Point(623, 30)
        Me.TxtPc.MaxLength = 3
        Me.TxtPc.Name = "TxtPc"
        Me.TxtPc.Size = New System.Drawing.Size(96, 23)
        Me.TxtPc.TabIndex = 147
        Me.TxtPc.Visible = False
        '
        'ListHold
        '
        Me.ListHold.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListHold.ForeColor = System.Drawing.Color.SeaGreen
        Me.ListHold.FormattingEnabled = True
        Me.ListHold.ItemHeight = 20
        Me.ListHold.Location = New System.Drawing.Point(922, 212)
        Me.ListHold.Name = "ListHold"
        Me.ListHold.Size = New System.Drawing.Size(136, 204)
        Me.ListHold.TabIndex = 149
        Me.ListHold.Visible = False
        '
        'ErrMsg
        '
        Me.ErrMsg.ContainerControl = Me
        '
        'DbService1
        '
        Me.DbService1.Url = "http://localhost:64461/WebService.asmx"
        Me.DbService1.UseDefaultCredentials = True
        '
        'PanelAddLess
        '
        Me.PanelAddLess.BackColor = System.Drawing.Color.White
        Me.PanelAddLess.Controls.Add(Me.BtnAddclose)
        Me.PanelAddLess.Controls.Add(Me.DgvAddLess)
        Me.PanelAddLess.Controls.Add(Me.Label53)
        Me.PanelAddLess.Location = New System.Drawing.Point(12, 321)
        Me.PanelAddLess.Name = "PanelAddLess"
        Me.PanelAddLess.Size = New System.Drawing.Size(732, 187)
        Me.PanelAddLess.TabIndex = 150
        Me.PanelAddLess.Visible = False
        '
        'BtnAddclose
        '
        Me.BtnAddclose.BackColor = System.Drawing.Color.Maroon
        Me.BtnAddclose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnAddclose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAddclose.Font = New System.Drawing.Font("Segoe UI Semibold", 6.0!, System.Drawing.FontStyle.Bold)
        Me.BtnAddclose.ForeColor = System.Drawing.Color.White
        Me.BtnAddclose.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnAddclose.Location = New System.Drawing.Point(674, 0)
        Me.BtnAddclose.Name = "BtnAddclose"
        Me.BtnAddclose.Size = New System.Drawing.Size(27, 20)
        Me.BtnAddclose.TabIndex = 43
        Me.BtnAddclose.Text = "X"
        Me.BtnAddclose.UseVisualStyleBackColor = False
        '
        'DgvAddLess
        '
        Me.DgvAddLess.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvAddLess.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DgvAddLess.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvAddLess.DefaultCellStyle = DataGridViewCellStyle13
        Me.DgvAddLess.Location = New System.Drawing.Point(13, 22)
        Me.DgvAddLess.Name = "DgvAddLess"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvAddLess.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.DgvAddLess.Size = New System.Drawing.Size(695, 127)
        Me.DgvAddLess.TabIndex = 33
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Red
        Me.Label53.Location = New System.Drawing.Point(10, 3)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(63, 17)
        Me.Label53.TabIndex = 32
        Me.Label53.Text = "Add/Less"
        '
        'GrpCusrate
        '
        Me.GrpCusrate.BackColor = System.Drawing.Color.White
        Me.GrpCusrate.Controls.Add(Me.Lblcusrate)
        Me.GrpCusrate.Controls.Add(Me.BtnRate)
        Me.GrpCusrate.Controls.Add(Me.DgvRate)
        Me.GrpCusrate.Location = New System.Drawing.Point(261, 99)
        Me.GrpCusrate.Name = "GrpCusrate"
        Me.GrpCusrate.Size = New System.Drawing.Size(828, 430)
        Me.GrpCusrate.TabIndex = 152
        Me.GrpCusrate.TabStop = False
        Me.GrpCusrate.Text = "Rate Details"
        Me.GrpCusrate.Visible = False
        '
        'Lblcusrate
        '
        Me.Lblcusrate.AutoSize = True
        Me.Lblcusrate.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblcusrate.ForeColor = System.Drawing.Color.Black
        Me.Lblcusrate.Location = New System.Drawing.Point(21, 25)
        Me.Lblcusrate.Name = "Lblcusrate"
        Me.Lblcusrate.Size = New System.Drawing.Size(67, 17)
        Me.Lblcusrate.TabIndex = 110
        Me.Lblcusrate.Text = "Customer"
        '
        'BtnRate
        '
        Me.BtnRate.BackColor = System.Drawing.Color.DimGray
        Me.BtnRate.CausesValidation = False
        Me.BtnRate.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRate.ForeColor = System.Drawing.Color.White
        Me.BtnRate.Image = CType(resources.GetObject("BtnRate.Image"), System.Drawing.Image)
        Me.BtnRate.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnRate.Location = New System.Drawing.Point(381, 370)
        Me.BtnRate.Name = "BtnRate"
        Me.BtnRate.Size = New System.Drawing.Size(85, 56)
        Me.BtnRate.TabIndex = 109
        Me.BtnRate.TabStop = False
        Me.BtnRate.Text = "&Close"
        Me.BtnRate.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnRate.UseVisualStyleBackColor = False
        '
        'DgvRate
        '
        Me.DgvRate.AllowUserToAddRows = False
        Me.DgvRate.AllowUserToDeleteRows = False
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.AliceBlue
        Me.DgvRate.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle15
        Me.DgvRate.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvRate.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.DgvRate.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvRate.DefaultCellStyle = DataGridViewCellStyle17
        Me.DgvRate.Location = New System.Drawing.Point(7, 58)
        Me.DgvRate.Name = "DgvRate"
        Me.DgvRate.ReadOnly = True
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvRate.RowHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.DgvRate.RowHeadersVisible = False
        Me.DgvRate.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgvRate.Size = New System.Drawing.Size(809, 302)
        Me.DgvRate.TabIndex = 0
        '
        'FraSub
        '
        Me.FraSub.BackColor = System.Drawing.Color.White
        Me.FraSub.Controls.Add(Me.LblSub)
        Me.FraSub.Controls.Add(Me.Label27)
        Me.FraSub.Controls.Add(Me.TxtSub)
        Me.FraSub.Controls.Add(Me.Btnsubexit)
        Me.FraSub.Controls.Add(Me.Dgvsub)
        Me.FraSub.Location = New System.Drawing.Point(15, 126)
        Me.FraSub.Name = "FraSub"
        Me.FraSub.Size = New System.Drawing.Size(1280, 377)
        Me.FraSub.TabIndex = 178
        Me.FraSub.TabStop = False
        Me.FraSub.Text = "Substitute"
        Me.FraSub.Visible = False
        '
        'LblSub
        '
        Me.LblSub.AutoSize = True
        Me.LblSub.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSub.ForeColor = System.Drawing.Color.Black
        Me.LblSub.Location = New System.Drawing.Point(349, 35)
        Me.LblSub.Name = "LblSub"
        Me.LblSub.Size = New System.Drawing.Size(57, 17)
        Me.LblSub.TabIndex = 47
        Me.LblSub.Text = "Barcode"
        Me.LblSub.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(24, 35)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(57, 17)
        Me.Label27.TabIndex = 46
        Me.Label27.Text = "Barcode"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtSub
        '
        Me.TxtSub.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSub.ForeColor = System.Drawing.Color.Black
        Me.TxtSub.Location = New System.Drawing.Point(97, 31)
        Me.TxtSub.Name = "TxtSub"
        Me.TxtSub.Size = New System.Drawing.Size(233, 23)
        Me.TxtSub.TabIndex = 1
        '
        'Btnsubexit
        '
        Me.Btnsubexit.BackColor = System.Drawing.Color.Maroon
        Me.Btnsubexit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Btnsubexit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btnsubexit.Font = New System.Drawing.Font("Segoe UI Semibold", 6.0!, System.Drawing.FontStyle.Bold)
        Me.Btnsubexit.ForeColor = System.Drawing.Color.White
        Me.Btnsubexit.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Btnsubexit.Location = New System.Drawing.Point(1232, 19)
        Me.Btnsubexit.Name = "Btnsubexit"
        Me.Btnsubexit.Size = New System.Drawing.Size(27, 20)
        Me.Btnsubexit.TabIndex = 44
        Me.Btnsubexit.Text = "X"
        Me.Btnsubexit.UseVisualStyleBackColor = False
        '
        'Dgvsub
        '
        Me.Dgvsub.AllowUserToAddRows = False
        Me.Dgvsub.AllowUserToDeleteRows = False
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.AliceBlue
        Me.Dgvsub.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle19
        Me.Dgvsub.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dgvsub.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.Dgvsub.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Dgvsub.DefaultCellStyle = DataGridViewCellStyle21
        Me.Dgvsub.Location = New System.Drawing.Point(7, 82)
        Me.Dgvsub.Name = "Dgvsub"
        Me.Dgvsub.ReadOnly = True
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dgvsub.RowHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.Dgvsub.RowHeadersVisible = False
        Me.Dgvsub.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Dgvsub.Size = New System.Drawing.Size(1263, 279)
        Me.Dgvsub.TabIndex = 0
        '
        'FraSel
        '
        Me.FraSel.BackColor = System.Drawing.Color.Gray
        Me.FraSel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FraSel.Controls.Add(Me.ListCom)
        Me.FraSel.Controls.Add(Me.BtnSupOk)
        Me.FraSel.Controls.Add(Me.BtnSupclose)
        Me.FraSel.Controls.Add(Me.ChkSel)
        Me.FraSel.Controls.Add(Me.Label1)
        Me.FraSel.Location = New System.Drawing.Point(479, 118)
        Me.FraSel.Name = "FraSel"
        Me.FraSel.Size = New System.Drawing.Size(398, 414)
        Me.FraSel.TabIndex = 360
        Me.FraSel.TabStop = False
        Me.FraSel.Visible = False
        '
        'ChkSel
        '
        Me.ChkSel.AutoSize = True
        Me.ChkSel.ForeColor = System.Drawing.Color.White
        Me.ChkSel.Location = New System.Drawing.Point(20, 348)
        Me.ChkSel.Name = "ChkSel"
        Me.ChkSel.Size = New System.Drawing.Size(70, 17)
        Me.ChkSel.TabIndex = 264
        Me.ChkSel.Text = "Select All"
        Me.ChkSel.UseVisualStyleBackColor = True
        '
        'ListCom
        '
        Me.ListCom.CheckBoxes = True
        Me.ListCom.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Nm, Me.Code})
        Me.ListCom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListCom.FullRowSelect = True
        Me.ListCom.GridLines = True
        Me.ListCom.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListCom.Location = New System.Drawing.Point(5, 20)
        Me.ListCom.Name = "ListCom"
        Me.ListCom.Size = New System.Drawing.Size(387, 319)
        Me.ListCom.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.ListCom.TabIndex = 3
        Me.ListCom.UseCompatibleStateImageBehavior = False
        Me.ListCom.View = System.Windows.Forms.View.Details
        '
        'Nm
        '
        Me.Nm.Text = "Name"
        Me.Nm.Width = 300
        '
        'Code
        '
        Me.Code.Text = "Code"
        Me.Code.Width = 100
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.AliceBlue
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(125, 184)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(2, 21)
        Me.Label1.TabIndex = 100
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnSupclose
        '
        Me.BtnSupclose.BackColor = System.Drawing.Color.DimGray
        Me.BtnSupclose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSupclose.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSupclose.ForeColor = System.Drawing.Color.White
        Me.BtnSupclose.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnSupclose.Location = New System.Drawing.Point(262, 360)
        Me.BtnSupclose.Name = "BtnSupclose"
        Me.BtnSupclose.Size = New System.Drawing.Size(96, 38)
        Me.BtnSupclose.TabIndex = 265
        Me.BtnSupclose.TabStop = False
        Me.BtnSupclose.Text = "Close"
        Me.BtnSupclose.UseVisualStyleBackColor = False
        '
        'BtnSupOk
        '
        Me.BtnSupOk.BackColor = System.Drawing.Color.DimGray
        Me.BtnSupOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSupOk.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSupOk.ForeColor = System.Drawing.Color.White
        Me.BtnSupOk.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnSupOk.Location = New System.Drawing.Point(145, 358)
        Me.BtnSupOk.Name = "BtnSupOk"
        Me.BtnSupOk.Size = New System.Drawing.Size(96, 38)
        Me.BtnSupOk.TabIndex = 266
        Me.BtnSupOk.TabStop = False
        Me.BtnSupOk.Text = "Ok"
        Me.BtnSupOk.UseVisualStyleBackColor = False
        '
        'RFP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DimGray
        Me.ClientSize = New System.Drawing.Size(1350, 628)
        Me.Controls.Add(Me.GrpCancel)
        Me.Controls.Add(Me.FraSel)
        Me.Controls.Add(Me.PanelAddLess)
        Me.Controls.Add(Me.ListHold)
        Me.Controls.Add(Me.TxtPc)
        Me.Controls.Add(Me.LblError)
        Me.Controls.Add(Me.PnlHeader)
        Me.Controls.Add(Me.LblQuote)
        Me.Controls.Add(Me.PanelMain)
        Me.Controls.Add(Me.GrpCusrate)
        Me.Controls.Add(Me.FraSub)
        Me.Controls.Add(Me.FraStock)
        Me.Controls.Add(Me.GrpCopy)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "RFP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RFP"
        Me.DtlPanel.ResumeLayout(False)
        Me.DtlPanel.PerformLayout()
        Me.PanelMain.ResumeLayout(False)
        Me.PanelMain.PerformLayout()
        Me.PanelStock.ResumeLayout(False)
        Me.PanelStock.PerformLayout()
        CType(Me.KtFlex1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvOffer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvPack, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlHeader.ResumeLayout(False)
        Me.GrpCancel.ResumeLayout(False)
        Me.GrpCancel.PerformLayout()
        Me.FraStock.ResumeLayout(False)
        Me.FraStock.PerformLayout()
        CType(Me.DgStock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpCopy.ResumeLayout(False)
        Me.GrpCopy.PerformLayout()
        CType(Me.ErrMsg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelAddLess.ResumeLayout(False)
        Me.PanelAddLess.PerformLayout()
        CType(Me.DgvAddLess, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpCusrate.ResumeLayout(False)
        Me.GrpCusrate.PerformLayout()
        CType(Me.DgvRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraSub.ResumeLayout(False)
        Me.FraSub.PerformLayout()
        CType(Me.Dgvsub, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraSel.ResumeLayout(False)
        Me.FraSel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
