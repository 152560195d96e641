Namespace allaNia
Partial Class JOBOUTWARD
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(JOBOUTWARD))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnUpdate = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PanelStock = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LblPack1 = New System.Windows.Forms.Label()
        Me.PanelButtons = New System.Windows.Forms.Panel()
        Me.btnexit = New System.Windows.Forms.Button()
        Me.Btnsave = New System.Windows.Forms.Button()
        Me.KtFlex1 = New AxProject1.AxKtFlex()
        Me.FraAc = New System.Windows.Forms.Panel()
        Me.DgvPack = New System.Windows.Forms.DataGridView()
        Me.LblBranch = New System.Windows.Forms.Label()
        Me.LblBranchCap = New System.Windows.Forms.Label()
        Me.txtBranch = New System.Windows.Forms.TextBox()
        Me.DtpBdt = New System.Windows.Forms.DateTimePicker()
        Me.txtSupCode = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.LblTin = New System.Windows.Forms.TextBox()
        Me.lblSuplier = New System.Windows.Forms.TextBox()
        Me.txtVouNo = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LblQty = New System.Windows.Forms.TextBox()
        Me.LblTot = New System.Windows.Forms.TextBox()
        Me.PnlHeader = New System.Windows.Forms.Panel()
        Me.BtnHeaderClose = New System.Windows.Forms.Button()
        Me.BtnHeaderMax = New System.Windows.Forms.Button()
        Me.BtnHeaderMin = New System.Windows.Forms.Button()
        Me.Panelgst = New System.Windows.Forms.Panel()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.LblTotIgst = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.LblTotCess = New System.Windows.Forms.Label()
        Me.Lbligst4 = New System.Windows.Forms.Label()
        Me.LblTotcess2 = New System.Windows.Forms.Label()
        Me.LblCess4 = New System.Windows.Forms.Label()
        Me.Lbligst3 = New System.Windows.Forms.Label()
        Me.LblCess24 = New System.Windows.Forms.Label()
        Me.LblCess3 = New System.Windows.Forms.Label()
        Me.Lbligst2 = New System.Windows.Forms.Label()
        Me.LblCess23 = New System.Windows.Forms.Label()
        Me.LblCess2 = New System.Windows.Forms.Label()
        Me.Lbligst1 = New System.Windows.Forms.Label()
        Me.LblCess22 = New System.Windows.Forms.Label()
        Me.LblCess1 = New System.Windows.Forms.Label()
        Me.Lbligst0 = New System.Windows.Forms.Label()
        Me.LblCess0 = New System.Windows.Forms.Label()
        Me.LblCess21 = New System.Windows.Forms.Label()
        Me.LblCess20 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.LblTotCgst = New System.Windows.Forms.Label()
        Me.LblCgst4 = New System.Windows.Forms.Label()
        Me.LblCgst3 = New System.Windows.Forms.Label()
        Me.LblCgst2 = New System.Windows.Forms.Label()
        Me.LblCgst1 = New System.Windows.Forms.Label()
        Me.LblCgst0 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.LblTotSgst = New System.Windows.Forms.Label()
        Me.LblSgst4 = New System.Windows.Forms.Label()
        Me.LblSgst3 = New System.Windows.Forms.Label()
        Me.LblSgst2 = New System.Windows.Forms.Label()
        Me.LblSgst1 = New System.Windows.Forms.Label()
        Me.LblSgst0 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.LblTotTxble = New System.Windows.Forms.Label()
        Me.LblTxble4 = New System.Windows.Forms.Label()
        Me.LblTxble3 = New System.Windows.Forms.Label()
        Me.LblTxble2 = New System.Windows.Forms.Label()
        Me.LblTxble1 = New System.Windows.Forms.Label()
        Me.LblTxble0 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.ErrMsg = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.LblError = New System.Windows.Forms.Label()
        Me.TxtPc = New System.Windows.Forms.TextBox()
        Me.LblGrn = New System.Windows.Forms.Label()
        Me.DbService1 = New allaNia.DBService.DBService()
        Me.FraStock = New System.Windows.Forms.GroupBox()
        Me.DgStock = New System.Windows.Forms.DataGridView()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LblStock = New System.Windows.Forms.Label()
        Me.BtnCopy = New System.Windows.Forms.Button()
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblCopyAmt = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.TxtCno = New System.Windows.Forms.TextBox()
        Me.GrpEdit = New System.Windows.Forms.GroupBox()
        Me.LblEditbranch = New System.Windows.Forms.Label()
        Me.TxtEditbranch = New System.Windows.Forms.TextBox()
        Me.LblEditBranchcaption = New System.Windows.Forms.Label()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.BtnEditOk = New System.Windows.Forms.Button()
        Me.BtnEditClose = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtEdno = New System.Windows.Forms.TextBox()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.PanelStock.SuspendLayout()
        Me.PanelButtons.SuspendLayout()
        CType(Me.KtFlex1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraAc.SuspendLayout()
        CType(Me.DgvPack, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlHeader.SuspendLayout()
        Me.Panelgst.SuspendLayout()
        CType(Me.ErrMsg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraStock.SuspendLayout()
        CType(Me.DgStock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpCopy.SuspendLayout()
        Me.GrpEdit.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(42, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 16)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Job Outward"
        '
        'BtnUpdate
        '
        Me.BtnUpdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnUpdate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnUpdate.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUpdate.ForeColor = System.Drawing.Color.White
        Me.BtnUpdate.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnUpdate.Location = New System.Drawing.Point(518, 11)
        Me.BtnUpdate.Name = "BtnUpdate"
        Me.BtnUpdate.Size = New System.Drawing.Size(101, 45)
        Me.BtnUpdate.TabIndex = 105
        Me.BtnUpdate.Text = "&Update"
        Me.BtnUpdate.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.GrpEdit)
        Me.Panel1.Controls.Add(Me.GrpCopy)
        Me.Panel1.Controls.Add(Me.PanelStock)
        Me.Panel1.Controls.Add(Me.PanelButtons)
        Me.Panel1.Controls.Add(Me.KtFlex1)
        Me.Panel1.Controls.Add(Me.FraAc)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.LblQty)
        Me.Panel1.Controls.Add(Me.LblTot)
        Me.Panel1.Location = New System.Drawing.Point(3, 75)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(986, 552)
        Me.Panel1.TabIndex = 40
        '
        'PanelStock
        '
        Me.PanelStock.Controls.Add(Me.Label11)
        Me.PanelStock.Controls.Add(Me.LblPack1)
        Me.PanelStock.Location = New System.Drawing.Point(25, 440)
        Me.PanelStock.Name = "PanelStock"
        Me.PanelStock.Size = New System.Drawing.Size(739, 40)
        Me.PanelStock.TabIndex = 175
        Me.PanelStock.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.DimGray
        Me.Label11.Location = New System.Drawing.Point(3, 10)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(51, 16)
        Me.Label11.TabIndex = 92
        Me.Label11.Text = "Stock:"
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
        'PanelButtons
        '
        Me.PanelButtons.Controls.Add(Me.BtnEdit)
        Me.PanelButtons.Controls.Add(Me.BtnCopy)
        Me.PanelButtons.Controls.Add(Me.btnexit)
        Me.PanelButtons.Controls.Add(Me.Btnsave)
        Me.PanelButtons.Controls.Add(Me.BtnUpdate)
        Me.PanelButtons.Location = New System.Drawing.Point(28, 486)
        Me.PanelButtons.Name = "PanelButtons"
        Me.PanelButtons.Size = New System.Drawing.Size(730, 61)
        Me.PanelButtons.TabIndex = 100
        '
        'btnexit
        '
        Me.btnexit.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.btnexit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnexit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnexit.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnexit.ForeColor = System.Drawing.Color.White
        Me.btnexit.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnexit.Location = New System.Drawing.Point(620, 11)
        Me.btnexit.Name = "btnexit"
        Me.btnexit.Size = New System.Drawing.Size(101, 45)
        Me.btnexit.TabIndex = 106
        Me.btnexit.TabStop = False
        Me.btnexit.Text = "&Close"
        Me.btnexit.UseVisualStyleBackColor = False
        '
        'Btnsave
        '
        Me.Btnsave.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.Btnsave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Btnsave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btnsave.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btnsave.ForeColor = System.Drawing.Color.White
        Me.Btnsave.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Btnsave.Location = New System.Drawing.Point(416, 11)
        Me.Btnsave.Name = "Btnsave"
        Me.Btnsave.Size = New System.Drawing.Size(101, 45)
        Me.Btnsave.TabIndex = 104
        Me.Btnsave.Text = "&Save"
        Me.Btnsave.UseVisualStyleBackColor = False
        '
        'KtFlex1
        '
        Me.KtFlex1.Enabled = True
        Me.KtFlex1.Location = New System.Drawing.Point(4, 108)
        Me.KtFlex1.Name = "KtFlex1"
        Me.KtFlex1.OcxState = CType(resources.GetObject("KtFlex1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.KtFlex1.Size = New System.Drawing.Size(972, 254)
        Me.KtFlex1.TabIndex = 25
        '
        'FraAc
        '
        Me.FraAc.Controls.Add(Me.DgvPack)
        Me.FraAc.Controls.Add(Me.LblBranch)
        Me.FraAc.Controls.Add(Me.LblBranchCap)
        Me.FraAc.Controls.Add(Me.txtBranch)
        Me.FraAc.Controls.Add(Me.DtpBdt)
        Me.FraAc.Controls.Add(Me.txtSupCode)
        Me.FraAc.Controls.Add(Me.Label24)
        Me.FraAc.Controls.Add(Me.Label26)
        Me.FraAc.Controls.Add(Me.Label31)
        Me.FraAc.Controls.Add(Me.LblTin)
        Me.FraAc.Controls.Add(Me.lblSuplier)
        Me.FraAc.Controls.Add(Me.txtVouNo)
        Me.FraAc.Location = New System.Drawing.Point(4, 0)
        Me.FraAc.Name = "FraAc"
        Me.FraAc.Size = New System.Drawing.Size(974, 103)
        Me.FraAc.TabIndex = 0
        '
        'DgvPack
        '
        Me.DgvPack.AllowUserToAddRows = False
        Me.DgvPack.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvPack.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DgvPack.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvPack.DefaultCellStyle = DataGridViewCellStyle5
        Me.DgvPack.Location = New System.Drawing.Point(194, -92)
        Me.DgvPack.Name = "DgvPack"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvPack.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvPack.Size = New System.Drawing.Size(415, 98)
        Me.DgvPack.TabIndex = 97
        Me.DgvPack.Visible = False
        '
        'LblBranch
        '
        Me.LblBranch.BackColor = System.Drawing.Color.AliceBlue
        Me.LblBranch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblBranch.Location = New System.Drawing.Point(106, 68)
        Me.LblBranch.Name = "LblBranch"
        Me.LblBranch.Size = New System.Drawing.Size(244, 23)
        Me.LblBranch.TabIndex = 86
        '
        'LblBranchCap
        '
        Me.LblBranchCap.AutoSize = True
        Me.LblBranchCap.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBranchCap.ForeColor = System.Drawing.Color.Black
        Me.LblBranchCap.Location = New System.Drawing.Point(26, 43)
        Me.LblBranchCap.Name = "LblBranchCap"
        Me.LblBranchCap.Size = New System.Drawing.Size(50, 17)
        Me.LblBranchCap.TabIndex = 41
        Me.LblBranchCap.Text = "Branch"
        '
        'txtBranch
        '
        Me.txtBranch.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBranch.ForeColor = System.Drawing.Color.Black
        Me.txtBranch.Location = New System.Drawing.Point(106, 39)
        Me.txtBranch.Name = "txtBranch"
        Me.txtBranch.Size = New System.Drawing.Size(79, 23)
        Me.txtBranch.TabIndex = 1
        '
        'DtpBdt
        '
        Me.DtpBdt.CalendarFont = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpBdt.CalendarForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DtpBdt.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.DtpBdt.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpBdt.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DtpBdt.Location = New System.Drawing.Point(254, 13)
        Me.DtpBdt.Name = "DtpBdt"
        Me.DtpBdt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DtpBdt.Size = New System.Drawing.Size(118, 23)
        Me.DtpBdt.TabIndex = 3
        '
        'txtSupCode
        '
        Me.txtSupCode.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupCode.ForeColor = System.Drawing.Color.Black
        Me.txtSupCode.Location = New System.Drawing.Point(449, 12)
        Me.txtSupCode.Name = "txtSupCode"
        Me.txtSupCode.Size = New System.Drawing.Size(91, 23)
        Me.txtSupCode.TabIndex = 5
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(191, 15)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(36, 17)
        Me.Label24.TabIndex = 31
        Me.Label24.Text = "Date"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(378, 15)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(57, 17)
        Me.Label26.TabIndex = 32
        Me.Label26.Text = "Supplier"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(18, 15)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(82, 17)
        Me.Label31.TabIndex = 32
        Me.Label31.Text = "Voucher No."
        '
        'LblTin
        '
        Me.LblTin.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblTin.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblTin.Location = New System.Drawing.Point(449, 38)
        Me.LblTin.Name = "LblTin"
        Me.LblTin.ReadOnly = True
        Me.LblTin.Size = New System.Drawing.Size(356, 23)
        Me.LblTin.TabIndex = 7
        Me.LblTin.TabStop = False
        '
        'lblSuplier
        '
        Me.lblSuplier.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblSuplier.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSuplier.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblSuplier.Location = New System.Drawing.Point(543, 12)
        Me.lblSuplier.Name = "lblSuplier"
        Me.lblSuplier.ReadOnly = True
        Me.lblSuplier.Size = New System.Drawing.Size(262, 23)
        Me.lblSuplier.TabIndex = 6
        Me.lblSuplier.TabStop = False
        '
        'txtVouNo
        '
        Me.txtVouNo.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVouNo.ForeColor = System.Drawing.Color.Black
        Me.txtVouNo.Location = New System.Drawing.Point(106, 12)
        Me.txtVouNo.Name = "txtVouNo"
        Me.txtVouNo.Size = New System.Drawing.Size(79, 23)
        Me.txtVouNo.TabIndex = 0
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(289, 410)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(63, 17)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "Total Qty"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(581, 411)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(37, 17)
        Me.Label12.TabIndex = 32
        Me.Label12.Text = "Total"
        '
        'LblQty
        '
        Me.LblQty.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblQty.ForeColor = System.Drawing.Color.Black
        Me.LblQty.Location = New System.Drawing.Point(372, 407)
        Me.LblQty.Name = "LblQty"
        Me.LblQty.ReadOnly = True
        Me.LblQty.Size = New System.Drawing.Size(183, 23)
        Me.LblQty.TabIndex = 125
        Me.LblQty.TabStop = False
        Me.LblQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblTot
        '
        Me.LblTot.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTot.ForeColor = System.Drawing.Color.Black
        Me.LblTot.Location = New System.Drawing.Point(657, 407)
        Me.LblTot.Name = "LblTot"
        Me.LblTot.ReadOnly = True
        Me.LblTot.Size = New System.Drawing.Size(165, 23)
        Me.LblTot.TabIndex = 107
        Me.LblTot.TabStop = False
        Me.LblTot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me.PnlHeader.Size = New System.Drawing.Size(1001, 19)
        Me.PnlHeader.TabIndex = 41
        '
        'BtnHeaderClose
        '
        Me.BtnHeaderClose.BackColor = System.Drawing.Color.Maroon
        Me.BtnHeaderClose.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnHeaderClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHeaderClose.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnHeaderClose.ForeColor = System.Drawing.Color.Black
        Me.BtnHeaderClose.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnHeaderClose.Location = New System.Drawing.Point(966, 2)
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
        Me.BtnHeaderMax.Location = New System.Drawing.Point(939, 2)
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
        Me.BtnHeaderMin.Location = New System.Drawing.Point(913, 2)
        Me.BtnHeaderMin.Name = "BtnHeaderMin"
        Me.BtnHeaderMin.Size = New System.Drawing.Size(23, 14)
        Me.BtnHeaderMin.TabIndex = 32
        Me.BtnHeaderMin.UseVisualStyleBackColor = False
        '
        'Panelgst
        '
        Me.Panelgst.BackColor = System.Drawing.Color.Transparent
        Me.Panelgst.Controls.Add(Me.Label60)
        Me.Panelgst.Controls.Add(Me.LblTotIgst)
        Me.Panelgst.Controls.Add(Me.Label67)
        Me.Panelgst.Controls.Add(Me.Label46)
        Me.Panelgst.Controls.Add(Me.LblTotCess)
        Me.Panelgst.Controls.Add(Me.Lbligst4)
        Me.Panelgst.Controls.Add(Me.LblTotcess2)
        Me.Panelgst.Controls.Add(Me.LblCess4)
        Me.Panelgst.Controls.Add(Me.Lbligst3)
        Me.Panelgst.Controls.Add(Me.LblCess24)
        Me.Panelgst.Controls.Add(Me.LblCess3)
        Me.Panelgst.Controls.Add(Me.Lbligst2)
        Me.Panelgst.Controls.Add(Me.LblCess23)
        Me.Panelgst.Controls.Add(Me.LblCess2)
        Me.Panelgst.Controls.Add(Me.Lbligst1)
        Me.Panelgst.Controls.Add(Me.LblCess22)
        Me.Panelgst.Controls.Add(Me.LblCess1)
        Me.Panelgst.Controls.Add(Me.Lbligst0)
        Me.Panelgst.Controls.Add(Me.LblCess0)
        Me.Panelgst.Controls.Add(Me.LblCess21)
        Me.Panelgst.Controls.Add(Me.LblCess20)
        Me.Panelgst.Controls.Add(Me.Label59)
        Me.Panelgst.Controls.Add(Me.LblTotCgst)
        Me.Panelgst.Controls.Add(Me.LblCgst4)
        Me.Panelgst.Controls.Add(Me.LblCgst3)
        Me.Panelgst.Controls.Add(Me.LblCgst2)
        Me.Panelgst.Controls.Add(Me.LblCgst1)
        Me.Panelgst.Controls.Add(Me.LblCgst0)
        Me.Panelgst.Controls.Add(Me.Label45)
        Me.Panelgst.Controls.Add(Me.LblTotSgst)
        Me.Panelgst.Controls.Add(Me.LblSgst4)
        Me.Panelgst.Controls.Add(Me.LblSgst3)
        Me.Panelgst.Controls.Add(Me.LblSgst2)
        Me.Panelgst.Controls.Add(Me.LblSgst1)
        Me.Panelgst.Controls.Add(Me.LblSgst0)
        Me.Panelgst.Controls.Add(Me.Label44)
        Me.Panelgst.Controls.Add(Me.Label43)
        Me.Panelgst.Controls.Add(Me.LblTotTxble)
        Me.Panelgst.Controls.Add(Me.LblTxble4)
        Me.Panelgst.Controls.Add(Me.LblTxble3)
        Me.Panelgst.Controls.Add(Me.LblTxble2)
        Me.Panelgst.Controls.Add(Me.LblTxble1)
        Me.Panelgst.Controls.Add(Me.LblTxble0)
        Me.Panelgst.Controls.Add(Me.Label42)
        Me.Panelgst.Controls.Add(Me.Label41)
        Me.Panelgst.Controls.Add(Me.Label40)
        Me.Panelgst.Controls.Add(Me.Label39)
        Me.Panelgst.Controls.Add(Me.Label37)
        Me.Panelgst.Controls.Add(Me.Label38)
        Me.Panelgst.Location = New System.Drawing.Point(112, 449)
        Me.Panelgst.Name = "Panelgst"
        Me.Panelgst.Size = New System.Drawing.Size(662, 173)
        Me.Panelgst.TabIndex = 96
        Me.Panelgst.Visible = False
        '
        'Label60
        '
        Me.Label60.AutoEllipsis = True
        Me.Label60.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label60.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.White
        Me.Label60.Location = New System.Drawing.Point(352, 2)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(96, 20)
        Me.Label60.TabIndex = 176
        Me.Label60.Text = "IGST"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblTotIgst
        '
        Me.LblTotIgst.AutoEllipsis = True
        Me.LblTotIgst.BackColor = System.Drawing.Color.White
        Me.LblTotIgst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTotIgst.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotIgst.ForeColor = System.Drawing.Color.Black
        Me.LblTotIgst.Location = New System.Drawing.Point(351, 146)
        Me.LblTotIgst.Name = "LblTotIgst"
        Me.LblTotIgst.Size = New System.Drawing.Size(99, 20)
        Me.LblTotIgst.TabIndex = 173
        Me.LblTotIgst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label67
        '
        Me.Label67.AutoEllipsis = True
        Me.Label67.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label67.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.White
        Me.Label67.Location = New System.Drawing.Point(454, 2)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(96, 20)
        Me.Label67.TabIndex = 178
        Me.Label67.Text = "CESS"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label46
        '
        Me.Label46.AutoEllipsis = True
        Me.Label46.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label46.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.White
        Me.Label46.Location = New System.Drawing.Point(556, 2)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(96, 20)
        Me.Label46.TabIndex = 177
        Me.Label46.Text = "Cess(SP)"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblTotCess
        '
        Me.LblTotCess.AutoEllipsis = True
        Me.LblTotCess.BackColor = System.Drawing.Color.White
        Me.LblTotCess.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTotCess.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotCess.ForeColor = System.Drawing.Color.Black
        Me.LblTotCess.Location = New System.Drawing.Point(453, 146)
        Me.LblTotCess.Name = "LblTotCess"
        Me.LblTotCess.Size = New System.Drawing.Size(99, 20)
        Me.LblTotCess.TabIndex = 174
        Me.LblTotCess.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbligst4
        '
        Me.Lbligst4.AutoEllipsis = True
        Me.Lbligst4.BackColor = System.Drawing.Color.White
        Me.Lbligst4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbligst4.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbligst4.ForeColor = System.Drawing.Color.Black
        Me.Lbligst4.Location = New System.Drawing.Point(351, 121)
        Me.Lbligst4.Name = "Lbligst4"
        Me.Lbligst4.Size = New System.Drawing.Size(99, 20)
        Me.Lbligst4.TabIndex = 170
        Me.Lbligst4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblTotcess2
        '
        Me.LblTotcess2.AutoEllipsis = True
        Me.LblTotcess2.BackColor = System.Drawing.Color.White
        Me.LblTotcess2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTotcess2.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotcess2.ForeColor = System.Drawing.Color.Black
        Me.LblTotcess2.Location = New System.Drawing.Point(555, 146)
        Me.LblTotcess2.Name = "LblTotcess2"
        Me.LblTotcess2.Size = New System.Drawing.Size(99, 20)
        Me.LblTotcess2.TabIndex = 175
        Me.LblTotcess2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCess4
        '
        Me.LblCess4.AutoEllipsis = True
        Me.LblCess4.BackColor = System.Drawing.Color.White
        Me.LblCess4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCess4.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCess4.ForeColor = System.Drawing.Color.Black
        Me.LblCess4.Location = New System.Drawing.Point(453, 121)
        Me.LblCess4.Name = "LblCess4"
        Me.LblCess4.Size = New System.Drawing.Size(99, 20)
        Me.LblCess4.TabIndex = 171
        Me.LblCess4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbligst3
        '
        Me.Lbligst3.AutoEllipsis = True
        Me.Lbligst3.BackColor = System.Drawing.Color.White
        Me.Lbligst3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbligst3.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbligst3.ForeColor = System.Drawing.Color.Black
        Me.Lbligst3.Location = New System.Drawing.Point(351, 98)
        Me.Lbligst3.Name = "Lbligst3"
        Me.Lbligst3.Size = New System.Drawing.Size(99, 20)
        Me.Lbligst3.TabIndex = 167
        Me.Lbligst3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCess24
        '
        Me.LblCess24.AutoEllipsis = True
        Me.LblCess24.BackColor = System.Drawing.Color.White
        Me.LblCess24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCess24.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCess24.ForeColor = System.Drawing.Color.Black
        Me.LblCess24.Location = New System.Drawing.Point(555, 121)
        Me.LblCess24.Name = "LblCess24"
        Me.LblCess24.Size = New System.Drawing.Size(99, 20)
        Me.LblCess24.TabIndex = 172
        Me.LblCess24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCess3
        '
        Me.LblCess3.AutoEllipsis = True
        Me.LblCess3.BackColor = System.Drawing.Color.White
        Me.LblCess3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCess3.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCess3.ForeColor = System.Drawing.Color.Black
        Me.LblCess3.Location = New System.Drawing.Point(453, 98)
        Me.LblCess3.Name = "LblCess3"
        Me.LblCess3.Size = New System.Drawing.Size(99, 20)
        Me.LblCess3.TabIndex = 168
        Me.LblCess3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbligst2
        '
        Me.Lbligst2.AutoEllipsis = True
        Me.Lbligst2.BackColor = System.Drawing.Color.White
        Me.Lbligst2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbligst2.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbligst2.ForeColor = System.Drawing.Color.Black
        Me.Lbligst2.Location = New System.Drawing.Point(351, 73)
        Me.Lbligst2.Name = "Lbligst2"
        Me.Lbligst2.Size = New System.Drawing.Size(99, 20)
        Me.Lbligst2.TabIndex = 164
        Me.Lbligst2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCess23
        '
        Me.LblCess23.AutoEllipsis = True
        Me.LblCess23.BackColor = System.Drawing.Color.White
        Me.LblCess23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCess23.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCess23.ForeColor = System.Drawing.Color.Black
        Me.LblCess23.Location = New System.Drawing.Point(555, 98)
        Me.LblCess23.Name = "LblCess23"
        Me.LblCess23.Size = New System.Drawing.Size(99, 20)
        Me.LblCess23.TabIndex = 169
        Me.LblCess23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCess2
        '
        Me.LblCess2.AutoEllipsis = True
        Me.LblCess2.BackColor = System.Drawing.Color.White
        Me.LblCess2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCess2.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCess2.ForeColor = System.Drawing.Color.Black
        Me.LblCess2.Location = New System.Drawing.Point(453, 73)
        Me.LblCess2.Name = "LblCess2"
        Me.LblCess2.Size = New System.Drawing.Size(99, 20)
        Me.LblCess2.TabIndex = 165
        Me.LblCess2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbligst1
        '
        Me.Lbligst1.AutoEllipsis = True
        Me.Lbligst1.BackColor = System.Drawing.Color.White
        Me.Lbligst1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbligst1.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbligst1.ForeColor = System.Drawing.Color.Black
        Me.Lbligst1.Location = New System.Drawing.Point(351, 49)
        Me.Lbligst1.Name = "Lbligst1"
        Me.Lbligst1.Size = New System.Drawing.Size(99, 20)
        Me.Lbligst1.TabIndex = 161
        Me.Lbligst1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCess22
        '
        Me.LblCess22.AutoEllipsis = True
        Me.LblCess22.BackColor = System.Drawing.Color.White
        Me.LblCess22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCess22.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCess22.ForeColor = System.Drawing.Color.Black
        Me.LblCess22.Location = New System.Drawing.Point(555, 73)
        Me.LblCess22.Name = "LblCess22"
        Me.LblCess22.Size = New System.Drawing.Size(99, 20)
        Me.LblCess22.TabIndex = 166
        Me.LblCess22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCess1
        '
        Me.LblCess1.AutoEllipsis = True
        Me.LblCess1.BackColor = System.Drawing.Color.White
        Me.LblCess1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCess1.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCess1.ForeColor = System.Drawing.Color.Black
        Me.LblCess1.Location = New System.Drawing.Point(453, 49)
        Me.LblCess1.Name = "LblCess1"
        Me.LblCess1.Size = New System.Drawing.Size(99, 20)
        Me.LblCess1.TabIndex = 162
        Me.LblCess1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbligst0
        '
        Me.Lbligst0.AutoEllipsis = True
        Me.Lbligst0.BackColor = System.Drawing.Color.White
        Me.Lbligst0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbligst0.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbligst0.ForeColor = System.Drawing.Color.Black
        Me.Lbligst0.Location = New System.Drawing.Point(351, 26)
        Me.Lbligst0.Name = "Lbligst0"
        Me.Lbligst0.Size = New System.Drawing.Size(99, 20)
        Me.Lbligst0.TabIndex = 159
        Me.Lbligst0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCess0
        '
        Me.LblCess0.AutoEllipsis = True
        Me.LblCess0.BackColor = System.Drawing.Color.White
        Me.LblCess0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCess0.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCess0.ForeColor = System.Drawing.Color.Black
        Me.LblCess0.Location = New System.Drawing.Point(453, 26)
        Me.LblCess0.Name = "LblCess0"
        Me.LblCess0.Size = New System.Drawing.Size(99, 20)
        Me.LblCess0.TabIndex = 158
        Me.LblCess0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCess21
        '
        Me.LblCess21.AutoEllipsis = True
        Me.LblCess21.BackColor = System.Drawing.Color.White
        Me.LblCess21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCess21.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCess21.ForeColor = System.Drawing.Color.Black
        Me.LblCess21.Location = New System.Drawing.Point(555, 49)
        Me.LblCess21.Name = "LblCess21"
        Me.LblCess21.Size = New System.Drawing.Size(99, 20)
        Me.LblCess21.TabIndex = 163
        Me.LblCess21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCess20
        '
        Me.LblCess20.AutoEllipsis = True
        Me.LblCess20.BackColor = System.Drawing.Color.White
        Me.LblCess20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCess20.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCess20.ForeColor = System.Drawing.Color.Black
        Me.LblCess20.Location = New System.Drawing.Point(555, 26)
        Me.LblCess20.Name = "LblCess20"
        Me.LblCess20.Size = New System.Drawing.Size(99, 20)
        Me.LblCess20.TabIndex = 160
        Me.LblCess20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label59
        '
        Me.Label59.AutoEllipsis = True
        Me.Label59.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label59.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.White
        Me.Label59.Location = New System.Drawing.Point(250, 2)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(96, 20)
        Me.Label59.TabIndex = 157
        Me.Label59.Text = "CGST"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblTotCgst
        '
        Me.LblTotCgst.AutoEllipsis = True
        Me.LblTotCgst.BackColor = System.Drawing.Color.White
        Me.LblTotCgst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTotCgst.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotCgst.ForeColor = System.Drawing.Color.Black
        Me.LblTotCgst.Location = New System.Drawing.Point(249, 146)
        Me.LblTotCgst.Name = "LblTotCgst"
        Me.LblTotCgst.Size = New System.Drawing.Size(99, 20)
        Me.LblTotCgst.TabIndex = 156
        Me.LblTotCgst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCgst4
        '
        Me.LblCgst4.AutoEllipsis = True
        Me.LblCgst4.BackColor = System.Drawing.Color.White
        Me.LblCgst4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCgst4.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCgst4.ForeColor = System.Drawing.Color.Black
        Me.LblCgst4.Location = New System.Drawing.Point(249, 121)
        Me.LblCgst4.Name = "LblCgst4"
        Me.LblCgst4.Size = New System.Drawing.Size(99, 20)
        Me.LblCgst4.TabIndex = 155
        Me.LblCgst4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCgst3
        '
        Me.LblCgst3.AutoEllipsis = True
        Me.LblCgst3.BackColor = System.Drawing.Color.White
        Me.LblCgst3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCgst3.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCgst3.ForeColor = System.Drawing.Color.Black
        Me.LblCgst3.Location = New System.Drawing.Point(249, 98)
        Me.LblCgst3.Name = "LblCgst3"
        Me.LblCgst3.Size = New System.Drawing.Size(99, 20)
        Me.LblCgst3.TabIndex = 154
        Me.LblCgst3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCgst2
        '
        Me.LblCgst2.AutoEllipsis = True
        Me.LblCgst2.BackColor = System.Drawing.Color.White
        Me.LblCgst2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCgst2.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCgst2.ForeColor = System.Drawing.Color.Black
        Me.LblCgst2.Location = New System.Drawing.Point(249, 73)
        Me.LblCgst2.Name = "LblCgst2"
        Me.LblCgst2.Size = New System.Drawing.Size(99, 20)
        Me.LblCgst2.TabIndex = 153
        Me.LblCgst2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCgst1
        '
        Me.LblCgst1.AutoEllipsis = True
        Me.LblCgst1.BackColor = System.Drawing.Color.White
        Me.LblCgst1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCgst1.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCgst1.ForeColor = System.Drawing.Color.Black
        Me.LblCgst1.Location = New System.Drawing.Point(249, 49)
        Me.LblCgst1.Name = "LblCgst1"
        Me.LblCgst1.Size = New System.Drawing.Size(99, 20)
        Me.LblCgst1.TabIndex = 152
        Me.LblCgst1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCgst0
        '
        Me.LblCgst0.AutoEllipsis = True
        Me.LblCgst0.BackColor = System.Drawing.Color.White
        Me.LblCgst0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCgst0.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCgst0.ForeColor = System.Drawing.Color.Black
        Me.LblCgst0.Location = New System.Drawing.Point(249, 26)
        Me.LblCgst0.Name = "LblCgst0"
        Me.LblCgst0.Size = New System.Drawing.Size(99, 20)
        Me.LblCgst0.TabIndex = 151
        Me.LblCgst0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label45
        '
        Me.Label45.AutoEllipsis = True
        Me.Label45.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label45.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.White
        Me.Label45.Location = New System.Drawing.Point(148, 2)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(96, 20)
        Me.Label45.TabIndex = 150
        Me.Label45.Text = "SGST"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblTotSgst
        '
        Me.LblTotSgst.AutoEllipsis = True
        Me.LblTotSgst.BackColor = System.Drawing.Color.White
        Me.LblTotSgst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTotSgst.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotSgst.ForeColor = System.Drawing.Color.Black
        Me.LblTotSgst.Location = New System.Drawing.Point(147, 146)
        Me.LblTotSgst.Name = "LblTotSgst"
        Me.LblTotSgst.Size = New System.Drawing.Size(99, 20)
        Me.LblTotSgst.TabIndex = 149
        Me.LblTotSgst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblSgst4
        '
        Me.LblSgst4.AutoEllipsis = True
        Me.LblSgst4.BackColor = System.Drawing.Color.White
        Me.LblSgst4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSgst4.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSgst4.ForeColor = System.Drawing.Color.Black
        Me.LblSgst4.Location = New System.Drawing.Point(147, 121)
        Me.LblSgst4.Name = "LblSgst4"
        Me.LblSgst4.Size = New System.Drawing.Size(99, 20)
        Me.LblSgst4.TabIndex = 148
        Me.LblSgst4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblSgst3
        '
        Me.LblSgst3.AutoEllipsis = True
        Me.LblSgst3.BackColor = System.Drawing.Color.White
        Me.LblSgst3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSgst3.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSgst3.ForeColor = System.Drawing.Color.Black
        Me.LblSgst3.Location = New System.Drawing.Point(147, 98)
        Me.LblSgst3.Name = "LblSgst3"
        Me.LblSgst3.Size = New System.Drawing.Size(99, 20)
        Me.LblSgst3.TabIndex = 147
        Me.LblSgst3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblSgst2
        '
        Me.LblSgst2.AutoEllipsis = True
        Me.LblSgst2.BackColor = System.Drawing.Color.White
        Me.LblSgst2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSgst2.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSgst2.ForeColor = System.Drawing.Color.Black
        Me.LblSgst2.Location = New System.Drawing.Point(147, 73)
        Me.LblSgst2.Name = "LblSgst2"
        Me.LblSgst2.Size = New System.Drawing.Size(99, 20)
        Me.LblSgst2.TabIndex = 146
        Me.LblSgst2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblSgst1
        '
        Me.LblSgst1.AutoEllipsis = True
        Me.LblSgst1.BackColor = System.Drawing.Color.White
        Me.LblSgst1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSgst1.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSgst1.ForeColor = System.Drawing.Color.Black
        Me.LblSgst1.Location = New System.Drawing.Point(147, 49)
        Me.LblSgst1.Name = "LblSgst1"
        Me.LblSgst1.Size = New System.Drawing.Size(99, 20)
        Me.LblSgst1.TabIndex = 145
        Me.LblSgst1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblSgst0
        '
        Me.LblSgst0.AutoEllipsis = True
        Me.LblSgst0.BackColor = System.Drawing.Color.White
        Me.LblSgst0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSgst0.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSgst0.ForeColor = System.Drawing.Color.Black
        Me.LblSgst0.Location = New System.Drawing.Point(147, 26)
        Me.LblSgst0.Name = "LblSgst0"
        Me.LblSgst0.Size = New System.Drawing.Size(99, 20)
        Me.LblSgst0.TabIndex = 144
        Me.LblSgst0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label44
        '
        Me.Label44.AutoEllipsis = True
        Me.Label44.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label44.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.White
        Me.Label44.Location = New System.Drawing.Point(46, 2)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(96, 20)
        Me.Label44.TabIndex = 143
        Me.Label44.Text = "Taxable"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Me.Label43.AutoEllipsis = True
        Me.Label43.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label43.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.White
        Me.Label43.Location = New System.Drawing.Point(4, 146)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(35, 20)
        Me.Label43.TabIndex = 142
        Me.Label43.Text = "Tot"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblTotTxble
        '
        Me.LblTotTxble.AutoEllipsis = True
        Me.LblTotTxble.BackColor = System.Drawing.Color.White
        Me.LblTotTxble.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTotTxble.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotTxble.ForeColor = System.Drawing.Color.Black
        Me.LblTotTxble.Location = New System.Drawing.Point(45, 146)
        Me.LblTotTxble.Name = "LblTotTxble"
        Me.LblTotTxble.Size = New System.Drawing.Size(99, 20)
        Me.LblTotTxble.TabIndex = 141
        Me.LblTotTxble.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblTxble4
        '
        Me.LblTxble4.AutoEllipsis = True
        Me.LblTxble4.BackColor = System.Drawing.Color.White
        Me.LblTxble4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTxble4.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTxble4.ForeColor = System.Drawing.Color.Black
        Me.LblTxble4.Location = New System.Drawing.Point(45, 121)
        Me.LblTxble4.Name = "LblTxble4"
        Me.LblTxble4.Size = New System.Drawing.Size(99, 20)
        Me.LblTxble4.TabIndex = 140
        Me.LblTxble4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblTxble3
        '
        Me.LblTxble3.AutoEllipsis = True
        Me.LblTxble3.BackColor = System.Drawing.Color.White
        Me.LblTxble3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTxble3.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTxble3.ForeColor = System.Drawing.Color.Black
        Me.LblTxble3.Location = New System.Drawing.Point(45, 98)
        Me.LblTxble3.Name = "LblTxble3"
        Me.LblTxble3.Size = New System.Drawing.Size(99, 20)
        Me.LblTxble3.TabIndex = 139
        Me.LblTxble3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblTxble2
        '
        Me.LblTxble2.AutoEllipsis = True
        Me.LblTxble2.BackColor = System.Drawing.Color.White
        Me.LblTxble2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTxble2.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTxble2.ForeColor = System.Drawing.Color.Black
        Me.LblTxble2.Location = New System.Drawing.Point(45, 73)
        Me.LblTxble2.Name = "LblTxble2"
        Me.LblTxble2.Size = New System.Drawing.Size(99, 20)
        Me.LblTxble2.TabIndex = 138
        Me.LblTxble2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblTxble1
        '
        Me.LblTxble1.AutoEllipsis = True
        Me.LblTxble1.BackColor = System.Drawing.Color.White
        Me.LblTxble1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTxble1.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTxble1.ForeColor = System.Drawing.Color.Black
        Me.LblTxble1.Location = New System.Drawing.Point(45, 49)
        Me.LblTxble1.Name = "LblTxble1"
        Me.LblTxble1.Size = New System.Drawing.Size(99, 20)
        Me.LblTxble1.TabIndex = 137
        Me.LblTxble1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblTxble0
        '
        Me.LblTxble0.AutoEllipsis = True
        Me.LblTxble0.BackColor = System.Drawing.Color.White
        Me.LblTxble0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTxble0.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTxble0.ForeColor = System.Drawing.Color.Black
        Me.LblTxble0.Location = New System.Drawing.Point(45, 26)
        Me.LblTxble0.Name = "LblTxble0"
        Me.LblTxble0.Size = New System.Drawing.Size(99, 20)
        Me.LblTxble0.TabIndex = 136
        Me.LblTxble0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label42
        '
        Me.Label42.AutoEllipsis = True
        Me.Label42.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label42.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.White
        Me.Label42.Location = New System.Drawing.Point(4, 121)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(35, 20)
        Me.Label42.TabIndex = 135
        Me.Label42.Text = "28%"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.AutoEllipsis = True
        Me.Label41.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label41.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.White
        Me.Label41.Location = New System.Drawing.Point(4, 98)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(35, 20)
        Me.Label41.TabIndex = 134
        Me.Label41.Text = "18%"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label40
        '
        Me.Label40.AutoEllipsis = True
        Me.Label40.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label40.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.White
        Me.Label40.Location = New System.Drawing.Point(4, 73)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(35, 20)
        Me.Label40.TabIndex = 133
        Me.Label40.Text = "12%"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.AutoEllipsis = True
        Me.Label39.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label39.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.White
        Me.Label39.Location = New System.Drawing.Point(4, 49)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(35, 20)
        Me.Label39.TabIndex = 132
        Me.Label39.Text = "5%"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.AutoEllipsis = True
        Me.Label37.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label37.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.White
        Me.Label37.Location = New System.Drawing.Point(4, 2)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(35, 20)
        Me.Label37.TabIndex = 131
        Me.Label37.Text = "Gst%"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Me.Label38.AutoEllipsis = True
        Me.Label38.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label38.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.White
        Me.Label38.Location = New System.Drawing.Point(4, 26)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(35, 20)
        Me.Label38.TabIndex = 130
        Me.Label38.Text = "0%"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.LblError.Location = New System.Drawing.Point(959, 37)
        Me.LblError.Name = "LblError"
        Me.LblError.Size = New System.Drawing.Size(0, 19)
        Me.LblError.TabIndex = 98
        '
        'TxtPc
        '
        Me.TxtPc.BackColor = System.Drawing.Color.White
        Me.TxtPc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPc.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPc.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TxtPc.Location = New System.Drawing.Point(797, 31)
        Me.TxtPc.MaxLength = 15
        Me.TxtPc.Name = "TxtPc"
        Me.TxtPc.Size = New System.Drawing.Size(115, 23)
        Me.TxtPc.TabIndex = 97
        Me.TxtPc.TabStop = False
        Me.TxtPc.Visible = False
        '
        'LblGrn
        '
        Me.LblGrn.BackColor = System.Drawing.Color.AliceBlue
        Me.LblGrn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblGrn.Location = New System.Drawing.Point(949, 31)
        Me.LblGrn.Name = "LblGrn"
        Me.LblGrn.Size = New System.Drawing.Size(95, 22)
        Me.LblGrn.TabIndex = 100
        Me.LblGrn.Visible = False
        '
        'DbService1
        '
        Me.DbService1.Url = "http://localhost:64461/WebService.asmx"
        Me.DbService1.UseDefaultCredentials = True
        '
        'FraStock
        '
        Me.FraStock.BackColor = System.Drawing.Color.White
        Me.FraStock.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FraStock.Controls.Add(Me.DgStock)
        Me.FraStock.Controls.Add(Me.Label18)
        Me.FraStock.Controls.Add(Me.LblStock)
        Me.FraStock.Location = New System.Drawing.Point(56, 25)
        Me.FraStock.Name = "FraStock"
        Me.FraStock.Size = New System.Drawing.Size(608, 148)
        Me.FraStock.TabIndex = 101
        Me.FraStock.TabStop = False
        Me.FraStock.Visible = False
        '
        'DgStock
        '
        Me.DgStock.AllowUserToAddRows = False
        Me.DgStock.AllowUserToDeleteRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.AliceBlue
        Me.DgStock.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DgStock.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgStock.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DgStock.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgStock.DefaultCellStyle = DataGridViewCellStyle8
        Me.DgStock.Location = New System.Drawing.Point(16, 9)
        Me.DgStock.Name = "DgStock"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgStock.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DgStock.RowHeadersVisible = False
        Me.DgStock.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgStock.Size = New System.Drawing.Size(586, 111)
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
        'BtnCopy
        '
        Me.BtnCopy.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnCopy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCopy.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCopy.ForeColor = System.Drawing.Color.White
        Me.BtnCopy.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnCopy.Location = New System.Drawing.Point(309, 11)
        Me.BtnCopy.Name = "BtnCopy"
        Me.BtnCopy.Size = New System.Drawing.Size(101, 45)
        Me.BtnCopy.TabIndex = 107
        Me.BtnCopy.TabStop = False
        Me.BtnCopy.Text = "Copy"
        Me.BtnCopy.UseVisualStyleBackColor = False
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
        Me.GrpCopy.Controls.Add(Me.Label2)
        Me.GrpCopy.Controls.Add(Me.LblCopyAmt)
        Me.GrpCopy.Controls.Add(Me.Label62)
        Me.GrpCopy.Controls.Add(Me.TxtCno)
        Me.GrpCopy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpCopy.Location = New System.Drawing.Point(211, 113)
        Me.GrpCopy.Name = "GrpCopy"
        Me.GrpCopy.Size = New System.Drawing.Size(564, 326)
        Me.GrpCopy.TabIndex = 176
        Me.GrpCopy.TabStop = False
        Me.GrpCopy.Text = "Challan Copy"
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
        Me.Lblcopybranchcaption.Location = New System.Drawing.Point(27, 71)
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
        Me.Label58.Location = New System.Drawing.Point(18, 135)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(41, 19)
        Me.Label58.TabIndex = 153
        Me.Label58.Text = "Date"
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
        Me.LblCopydate.TabIndex = 126
        Me.LblCopydate.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(15, 172)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 19)
        Me.Label2.TabIndex = 146
        Me.Label2.Text = "Amount"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Visible = False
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
        Me.LblCopyAmt.Visible = False
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.DimGray
        Me.Label62.Location = New System.Drawing.Point(18, 108)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(87, 19)
        Me.Label62.TabIndex = 144
        Me.Label62.Text = "Chellan No."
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
        'GrpEdit
        '
        Me.GrpEdit.BackColor = System.Drawing.Color.LightCyan
        Me.GrpEdit.Controls.Add(Me.LblEditbranch)
        Me.GrpEdit.Controls.Add(Me.TxtEditbranch)
        Me.GrpEdit.Controls.Add(Me.LblEditBranchcaption)
        Me.GrpEdit.Controls.Add(Me.RadioButton1)
        Me.GrpEdit.Controls.Add(Me.RadioButton2)
        Me.GrpEdit.Controls.Add(Me.BtnEditOk)
        Me.GrpEdit.Controls.Add(Me.BtnEditClose)
        Me.GrpEdit.Controls.Add(Me.Label5)
        Me.GrpEdit.Controls.Add(Me.Label6)
        Me.GrpEdit.Controls.Add(Me.Label7)
        Me.GrpEdit.Controls.Add(Me.Label8)
        Me.GrpEdit.Controls.Add(Me.Label9)
        Me.GrpEdit.Controls.Add(Me.TxtEdno)
        Me.GrpEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpEdit.Location = New System.Drawing.Point(219, 121)
        Me.GrpEdit.Name = "GrpEdit"
        Me.GrpEdit.Size = New System.Drawing.Size(564, 326)
        Me.GrpEdit.TabIndex = 177
        Me.GrpEdit.TabStop = False
        Me.GrpEdit.Text = "Challan Edit"
        Me.GrpEdit.Visible = False
        '
        'LblEditbranch
        '
        Me.LblEditbranch.BackColor = System.Drawing.Color.AliceBlue
        Me.LblEditbranch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblEditbranch.Location = New System.Drawing.Point(197, 68)
        Me.LblEditbranch.Name = "LblEditbranch"
        Me.LblEditbranch.Size = New System.Drawing.Size(361, 23)
        Me.LblEditbranch.TabIndex = 173
        Me.LblEditbranch.Visible = False
        '
        'TxtEditbranch
        '
        Me.TxtEditbranch.BackColor = System.Drawing.Color.White
        Me.TxtEditbranch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtEditbranch.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtEditbranch.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtEditbranch.Location = New System.Drawing.Point(111, 69)
        Me.TxtEditbranch.MaxLength = 3
        Me.TxtEditbranch.Name = "TxtEditbranch"
        Me.TxtEditbranch.Size = New System.Drawing.Size(82, 22)
        Me.TxtEditbranch.TabIndex = 124
        Me.TxtEditbranch.Visible = False
        '
        'LblEditBranchcaption
        '
        Me.LblEditBranchcaption.AutoSize = True
        Me.LblEditBranchcaption.BackColor = System.Drawing.Color.Transparent
        Me.LblEditBranchcaption.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEditBranchcaption.ForeColor = System.Drawing.Color.DimGray
        Me.LblEditBranchcaption.Location = New System.Drawing.Point(27, 71)
        Me.LblEditBranchcaption.Name = "LblEditBranchcaption"
        Me.LblEditBranchcaption.Size = New System.Drawing.Size(51, 15)
        Me.LblEditBranchcaption.TabIndex = 172
        Me.LblEditBranchcaption.Text = "Branch :"
        Me.LblEditBranchcaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblEditBranchcaption.Visible = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.ForeColor = System.Drawing.Color.DimGray
        Me.RadioButton1.Location = New System.Drawing.Point(142, 221)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(57, 20)
        Me.RadioButton1.TabIndex = 127
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Print"
        Me.RadioButton1.UseVisualStyleBackColor = True
        Me.RadioButton1.Visible = False
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Checked = True
        Me.RadioButton2.ForeColor = System.Drawing.Color.DimGray
        Me.RadioButton2.Location = New System.Drawing.Point(30, 220)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(75, 20)
        Me.RadioButton2.TabIndex = 126
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Screen"
        Me.RadioButton2.UseVisualStyleBackColor = True
        Me.RadioButton2.Visible = False
        '
        'BtnEditOk
        '
        Me.BtnEditOk.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnEditOk.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEditOk.ForeColor = System.Drawing.Color.White
        Me.BtnEditOk.Image = CType(resources.GetObject("BtnEditOk.Image"), System.Drawing.Image)
        Me.BtnEditOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEditOk.Location = New System.Drawing.Point(93, 257)
        Me.BtnEditOk.Name = "BtnEditOk"
        Me.BtnEditOk.Size = New System.Drawing.Size(97, 32)
        Me.BtnEditOk.TabIndex = 128
        Me.BtnEditOk.Text = "Ok"
        Me.BtnEditOk.UseVisualStyleBackColor = False
        '
        'BtnEditClose
        '
        Me.BtnEditClose.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnEditClose.CausesValidation = False
        Me.BtnEditClose.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEditClose.ForeColor = System.Drawing.Color.White
        Me.BtnEditClose.Image = CType(resources.GetObject("BtnEditClose.Image"), System.Drawing.Image)
        Me.BtnEditClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEditClose.Location = New System.Drawing.Point(193, 256)
        Me.BtnEditClose.Name = "BtnEditClose"
        Me.BtnEditClose.Size = New System.Drawing.Size(105, 32)
        Me.BtnEditClose.TabIndex = 129
        Me.BtnEditClose.TabStop = False
        Me.BtnEditClose.Text = "&Close       "
        Me.BtnEditClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnEditClose.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Location = New System.Drawing.Point(18, 135)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 19)
        Me.Label5.TabIndex = 153
        Me.Label5.Text = "Date"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.Visible = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label6.Location = New System.Drawing.Point(111, 134)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(139, 27)
        Me.Label6.TabIndex = 126
        Me.Label6.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DimGray
        Me.Label7.Location = New System.Drawing.Point(15, 172)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 19)
        Me.Label7.TabIndex = 146
        Me.Label7.Text = "Amount"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.Visible = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label8.Location = New System.Drawing.Point(111, 170)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(138, 27)
        Me.Label8.TabIndex = 127
        Me.Label8.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DimGray
        Me.Label9.Location = New System.Drawing.Point(18, 108)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 19)
        Me.Label9.TabIndex = 144
        Me.Label9.Text = "Chellan No."
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtEdno
        '
        Me.TxtEdno.BackColor = System.Drawing.Color.White
        Me.TxtEdno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtEdno.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtEdno.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TxtEdno.Location = New System.Drawing.Point(111, 102)
        Me.TxtEdno.MaxLength = 0
        Me.TxtEdno.Name = "TxtEdno"
        Me.TxtEdno.Size = New System.Drawing.Size(138, 27)
        Me.TxtEdno.TabIndex = 125
        '
        'BtnEdit
        '
        Me.BtnEdit.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnEdit.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEdit.ForeColor = System.Drawing.Color.White
        Me.BtnEdit.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnEdit.Location = New System.Drawing.Point(202, 11)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(101, 45)
        Me.BtnEdit.TabIndex = 108
        Me.BtnEdit.TabStop = False
        Me.BtnEdit.Text = "Edit"
        Me.BtnEdit.UseVisualStyleBackColor = False
        '
        'JOBOUTWARD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1001, 634)
        Me.Controls.Add(Me.FraStock)
        Me.Controls.Add(Me.LblGrn)
        Me.Controls.Add(Me.LblError)
        Me.Controls.Add(Me.TxtPc)
        Me.Controls.Add(Me.PnlHeader)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panelgst)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "JOBOUTWARD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Job Outward"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelStock.ResumeLayout(False)
        Me.PanelStock.PerformLayout()
        Me.PanelButtons.ResumeLayout(False)
        CType(Me.KtFlex1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraAc.ResumeLayout(False)
        Me.FraAc.PerformLayout()
        CType(Me.DgvPack, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlHeader.ResumeLayout(False)
        Me.Panelgst.ResumeLayout(False)
        CType(Me.ErrMsg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraStock.ResumeLayout(False)
        Me.FraStock.PerformLayout()
        CType(Me.DgStock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpCopy.ResumeLayout(False)
        Me.GrpCopy.PerformLayout()
        Me.GrpEdit.ResumeLayout(False)
        Me.GrpEdit.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
