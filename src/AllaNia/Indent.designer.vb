Namespace allaNia
Partial Class Indent
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Indent))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.FraPending = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.CmdAddnew = New DevExpress.XtraEditors.SimpleButton()
        Me.DgvPend = New System.Windows.Forms.DataGridView()
        Me.DgvRpt = New System.Windows.Forms.DataGridView()
        Me.PnlTop = New System.Windows.Forms.Panel()
        Me.OptOth = New System.Windows.Forms.RadioButton()
        Me.Optspl = New System.Windows.Forms.RadioButton()
        Me.OptAll = New System.Windows.Forms.RadioButton()
        Me.LblCode = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblList = New System.Windows.Forms.Label()
        Me.TxtCode = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DtpDtt = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DtpDtf = New System.Windows.Forms.DateTimePicker()
        Me.cmbList = New System.Windows.Forms.ComboBox()
        Me.Lblerror = New System.Windows.Forms.Label()
        Me.Txtpc = New System.Windows.Forms.TextBox()
        Me.ChkAll = New System.Windows.Forms.CheckBox()
        Me.LblBranch = New System.Windows.Forms.Label()
        Me.txtBranch = New System.Windows.Forms.TextBox()
        Me.LblBranchCap = New System.Windows.Forms.Label()
        Me.TxtRem = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblSuplier = New System.Windows.Forms.Label()
        Me.txtSupCode = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TxtInto = New System.Windows.Forms.TextBox()
        Me.DtpBdt = New System.Windows.Forms.DateTimePicker()
        Me.txtVouNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PnlBottom = New System.Windows.Forms.Panel()
        Me.LblSup = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.LblGeneric = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.LblCat = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LblCom = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LblStoreStk = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LblLms12 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LblLms6 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.LblLms3 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LblLms2 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LblLms = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LblCms = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.BtnExit = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnList = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnCreate = New DevExpress.XtraEditors.SimpleButton()
        Me.CmdSend = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnApprove = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnBrstock = New DevExpress.XtraEditors.SimpleButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LblNet = New System.Windows.Forms.Label()
        Me.PnlHeader = New System.Windows.Forms.Panel()
        Me.LblWarning = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.KtFlex1 = New AxProject1.AxKtFlex()
        Me.FraPending.SuspendLayout()
        CType(Me.DgvPend, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvRpt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlTop.SuspendLayout()
        Me.PnlBottom.SuspendLayout()
        Me.PnlHeader.SuspendLayout()
        CType(Me.KtFlex1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FraPending
        '
        Me.FraPending.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FraPending.Controls.Add(Me.Label13)
        Me.FraPending.Controls.Add(Me.CmdAddnew)
        Me.FraPending.Controls.Add(Me.DgvPend)
        Me.FraPending.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.FraPending.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FraPending.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FraPending.Location = New System.Drawing.Point(11, 65)
        Me.FraPending.Name = "FraPending"
        Me.FraPending.Size = New System.Drawing.Size(794, 550)
        Me.FraPending.TabIndex = 0
        Me.FraPending.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(58, 58)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(110, 15)
        Me.Label13.TabIndex = 57
        Me.Label13.Text = "Pending Indent List"
        '
        'CmdAddnew
        '
        Me.CmdAddnew.Appearance.BackColor = System.Drawing.Color.Lavender
        Me.CmdAddnew.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAddnew.Appearance.ForeColor = System.Drawing.Color.White
        Me.CmdAddnew.Appearance.Options.UseBackColor = True
        Me.CmdAddnew.Appearance.Options.UseFont = True
        Me.CmdAddnew.Appearance.Options.UseForeColor = True
        Me.CmdAddnew.ImageOptions.Image = CType(resources.GetObject("CmdAddnew.ImageOptions.Image"), System.Drawing.Image)
        Me.CmdAddnew.Location = New System.Drawing.Point(385, 491)
        Me.CmdAddnew.LookAndFeel.SkinMaskColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.CmdAddnew.LookAndFeel.SkinMaskColor2 = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.CmdAddnew.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.CmdAddnew.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CmdAddnew.Name = "CmdAddnew"
        Me.CmdAddnew.Size = New System.Drawing.Size(100, 38)
        Me.CmdAddnew.TabIndex = 56
        Me.CmdAddnew.Text = "Add New"
        '
        'DgvPend
        '
        Me.DgvPend.AllowUserToAddRows = False
        Me.DgvPend.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.DgvPend.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvPend.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvPend.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DgvPend.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DgvPend.Location = New System.Drawing.Point(61, 97)
        Me.DgvPend.Name = "DgvPend"
        Me.DgvPend.ReadOnly = True
        Me.DgvPend.RowHeadersVisible = False
        Me.DgvPend.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgvPend.Size = New System.Drawing.Size(717, 371)
        Me.DgvPend.TabIndex = 0
        '
        'DgvRpt
        '
        Me.DgvRpt.AllowUserToAddRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DgvRpt.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DgvRpt.BackgroundColor = System.Drawing.Color.White
        Me.DgvRpt.CausesValidation = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvRpt.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DgvRpt.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DgvRpt.Location = New System.Drawing.Point(335, 48)
        Me.DgvRpt.Name = "DgvRpt"
        Me.DgvRpt.ReadOnly = True
        Me.DgvRpt.RowHeadersVisible = False
        Me.DgvRpt.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgvRpt.Size = New System.Drawing.Size(723, 346)
        Me.DgvRpt.TabIndex = 149
        Me.DgvRpt.Visible = False
        '
        'PnlTop
        '
        Me.PnlTop.Controls.Add(Me.OptOth)
        Me.PnlTop.Controls.Add(Me.Optspl)
        Me.PnlTop.Controls.Add(Me.OptAll)
        Me.PnlTop.Controls.Add(Me.LblCode)
        Me.PnlTop.Controls.Add(Me.Label2)
        Me.PnlTop.Controls.Add(Me.LblList)
        Me.PnlTop.Controls.Add(Me.TxtCode)
        Me.PnlTop.Controls.Add(Me.Label4)
        Me.PnlTop.Controls.Add(Me.DtpDtt)
        Me.PnlTop.Controls.Add(Me.Label5)
        Me.PnlTop.Controls.Add(Me.DtpDtf)
        Me.PnlTop.Controls.Add(Me.cmbList)
        Me.PnlTop.Controls.Add(Me.Lblerror)
        Me.PnlTop.Controls.Add(Me.Txtpc)
        Me.PnlTop.Controls.Add(Me.ChkAll)
        Me.PnlTop.Controls.Add(Me.LblBranch)
        Me.PnlTop.Controls.Add(Me.txtBranch)
        Me.PnlTop.Controls.Add(Me.LblBranchCap)
        Me.PnlTop.Controls.Add(Me.TxtRem)
        Me.PnlTop.Controls.Add(Me.Label3)
        Me.PnlTop.Controls.Add(Me.lblSuplier)
        Me.PnlTop.Controls.Add(Me.txtSupCode)
        Me.PnlTop.Controls.Add(Me.Label7)
        Me.PnlTop.Controls.Add(Me.Label10)
        Me.PnlTop.Controls.Add(Me.Label19)
        Me.PnlTop.Controls.Add(Me.TxtInto)
        Me.PnlTop.Controls.Add(Me.DtpBdt)
        Me.PnlTop.Controls.Add(Me.txtVouNo)
        Me.PnlTop.Controls.Add(Me.Label1)
        Me.PnlTop.Location = New System.Drawing.Point(11, 58)
        Me.PnlTop.Name = "PnlTop"
        Me.PnlTop.Size = New System.Drawing.Size(1357, 93)
        Me.PnlTop.TabIndex = 1
        '
        'OptOth
        '
        Me.OptOth.AutoSize = True
        Me.OptOth.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptOth.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OptOth.Location = New System.Drawing.Point(1162, 54)
        Me.OptOth.Name = "OptOth"
        Me.OptOth.Size = New System.Drawing.Size(60, 19)
        Me.OptOth.TabIndex = 14
        Me.OptOth.Text = "Others"
        Me.OptOth.UseVisualStyleBackColor = True
        Me.OptOth.Visible = False
        '
        'Optspl
        '
        Me.Optspl.AutoSize = True
        Me.Optspl.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Optspl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Optspl.Location = New System.Drawing.Point(1162, 32)
        Me.Optspl.Name = "Optspl"
        Me.Optspl.Size = New System.Drawing.Size(63, 19)
        Me.Optspl.TabIndex = 12
        Me.Optspl.Text = "Special"
        Me.Optspl.UseVisualStyleBackColor = True
        Me.Optspl.Visible = False
        '
        'OptAll
        '
        Me.OptAll.AutoSize = True
        Me.OptAll.Checked = True
        Me.OptAll.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptAll.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OptAll.Location = New System.Drawing.Point(1162, 10)
        Me.OptAll.Name = "OptAll"
        Me.OptAll.Size = New System.Drawing.Size(39, 19)
        Me.OptAll.TabIndex = 361
        Me.OptAll.TabStop = True
        Me.OptAll.Text = "All"
        Me.OptAll.UseVisualStyleBackColor = True
        Me.OptAll.Visible = False
        '
        'LblCode
        '
        Me.LblCode.BackColor = System.Drawing.Color.White
        Me.LblCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCode.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCode.Location = New System.Drawing.Point(385, 66)
        Me.LblCode.Name = "LblCode"
        Me.LblCode.Size = New System.Drawing.Size(277, 22)
        Me.LblCode.TabIndex = 360
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(14, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 15)
        Me.Label2.TabIndex = 359
        Me.Label2.Text = "Filter by"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblList
        '
        Me.LblList.AutoSize = True
        Me.LblList.BackColor = System.Drawing.Color.Transparent
        Me.LblList.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblList.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblList.Location = New System.Drawing.Point(218, 69)
        Me.LblList.Name = "LblList"
        Me.LblList.Size = New System.Drawing.Size(34, 15)
        Me.LblList.TabIndex = 358
        Me.LblList.Text = "Code"
        Me.LblList.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtCode
        '
        Me.TxtCode.BackColor = System.Drawing.Color.White
        Me.TxtCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCode.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCode.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtCode.Location = New System.Drawing.Point(283, 65)
        Me.TxtCode.MaxLength = 25
        Me.TxtCode.Name = "TxtCode"
        Me.TxtCode.Size = New System.Drawing.Size(98, 23)
        Me.TxtCode.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(869, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(20, 15)
        Me.Label4.TabIndex = 356
        Me.Label4.Text = "To"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DtpDtt
        '
        Me.DtpDtt.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpDtt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpDtt.Location = New System.Drawing.Point(900, 9)
        Me.DtpDtt.Name = "DtpDtt"
        Me.DtpDtt.Size = New System.Drawing.Size(106, 23)
        Me.DtpDtt.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(677, 11)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 15)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Date From"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DtpDtf
        '
        Me.DtpDtf.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpDtf.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpDtf.Location = New System.Drawing.Point(751, 10)
        Me.DtpDtf.Name = "DtpDtf"
        Me.DtpDtf.Size = New System.Drawing.Size(107, 23)
        Me.DtpDtf.TabIndex = 3
        '
        'cmbList
        '
        Me.cmbList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbList.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbList.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cmbList.FormattingEnabled = True
        Me.cmbList.ItemHeight = 19
        Me.cmbList.Items.AddRange(New Object() {"Companywise", "Supplierwise", "SubGroupwise", "Groupwise"})
        Me.cmbList.Location = New System.Drawing.Point(75, 64)
        Me.cmbList.Name = "cmbList"
        Me.cmbList.Size = New System.Drawing.Size(132, 27)
        Me.cmbList.TabIndex = 6
        '
        'Lblerror
        '
        Me.Lblerror.AutoSize = True
        Me.Lblerror.BackColor = System.Drawing.Color.Transparent
        Me.Lblerror.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblerror.ForeColor = System.Drawing.Color.DimGray
        Me.Lblerror.Location = New System.Drawing.Point(292, 46)
        Me.Lblerror.Name = "Lblerror"
        Me.Lblerror.Size = New System.Drawing.Size(52, 15)
        Me.Lblerror.TabIndex = 109
        Me.Lblerror.Text = "Lblerror"
        Me.Lblerror.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Lblerror.Visible = False
        '
        'Txtpc
        '
        Me.Txtpc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtpc.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtpc.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Txtpc.Location = New System.Drawing.Point(209, 69)
        Me.Txtpc.MaxLength = 6
        Me.Txtpc.Name = "Txtpc"
        Me.Txtpc.Size = New System.Drawing.Size(49, 22)
        Me.Txtpc.TabIndex = 108
        Me.Txtpc.Visible = False
        '
        'ChkAll
        '
        Me.ChkAll.AutoSize = True
        Me.ChkAll.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkAll.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ChkAll.Location = New System.Drawing.Point(1249, 32)
        Me.ChkAll.Name = "ChkAll"
        Me.ChkAll.Size = New System.Drawing.Size(90, 19)
        Me.ChkAll.TabIndex = 107
        Me.ChkAll.Text = "All Products"
        Me.ChkAll.UseVisualStyleBackColor = True
        '
        'LblBranch
        '
        Me.LblBranch.BackColor = System.Drawing.Color.White
        Me.LblBranch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblBranch.Location = New System.Drawing.Point(79, 42)
        Me.LblBranch.Name = "LblBranch"
        Me.LblBranch.Size = New System.Drawing.Size(305, 23)
        Me.LblBranch.TabIndex = 106
        Me.LblBranch.Visible = False
        '
        'txtBranch
        '
        Me.txtBranch.BackColor = System.Drawing.Color.White
        Me.txtBranch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBranch.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBranch.ForeColor = System.Drawing.Color.RoyalBlue
        Me.txtBranch.Location = New System.Drawing.Point(86, 9)
        Me.txtBranch.MaxLength = 3
        Me.txtBranch.Name = "txtBranch"
        Me.txtBranch.Size = New System.Drawing.Size(83, 22)
        Me.txtBranch.TabIndex = 104
        '
        'LblBranchCap
        '
        Me.LblBranchCap.AutoSize = True
        Me.LblBranchCap.BackColor = System.Drawing.Color.Transparent
        Me.LblBranchCap.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBranchCap.ForeColor = System.Drawing.Color.DimGray
        Me.LblBranchCap.Location = New System.Drawing.Point(27, 12)
        Me.LblBranchCap.Name = "LblBranchCap"
        Me.LblBranchCap.Size = New System.Drawing.Size(51, 15)
        Me.LblBranchCap.TabIndex = 105
        Me.LblBranchCap.Text = "Branch :"
        Me.LblBranchCap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtRem
        '
        Me.TxtRem.BackColor = System.Drawing.Color.White
        Me.TxtRem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRem.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRem.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtRem.Location = New System.Drawing.Point(751, 45)
        Me.TxtRem.MaxLength = 25
        Me.TxtRem.Name = "TxtRem"
        Me.TxtRem.Size = New System.Drawing.Size(394, 23)
        Me.TxtRem.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(677, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 15)
        Me.Label3.TabIndex = 103
        Me.Label3.Text = "Remarks"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSuplier
        '
        Me.lblSuplier.BackColor = System.Drawing.Color.White
        Me.lblSuplier.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSuplier.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSuplier.Location = New System.Drawing.Point(385, 11)
        Me.lblSuplier.Name = "lblSuplier"
        Me.lblSuplier.Size = New System.Drawing.Size(277, 22)
        Me.lblSuplier.TabIndex = 101
        '
        'txtSupCode
        '
        Me.txtSupCode.BackColor = System.Drawing.Color.White
        Me.txtSupCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSupCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSupCode.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupCode.ForeColor = System.Drawing.Color.RoyalBlue
        Me.txtSupCode.Location = New System.Drawing.Point(283, 10)
        Me.txtSupCode.MaxLength = 15
        Me.txtSupCode.Name = "txtSupCode"
        Me.txtSupCode.Size = New System.Drawing.Size(98, 23)
        Me.txtSupCode.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(218, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 15)
        Me.Label7.TabIndex = 100
        Me.Label7.Text = "Store"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(14, 34)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(32, 15)
        Me.Label10.TabIndex = 93
        Me.Label10.Text = "Date"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(1023, 11)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(68, 15)
        Me.Label19.TabIndex = 92
        Me.Label19.Text = "Buffer Days"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtInto
        '
        Me.TxtInto.BackColor = System.Drawing.Color.White
        Me.TxtInto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtInto.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtInto.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtInto.Location = New System.Drawing.Point(1101, 9)
        Me.TxtInto.MaxLength = 10
        Me.TxtInto.Name = "TxtInto"
        Me.TxtInto.Size = New System.Drawing.Size(43, 23)
        Me.TxtInto.TabIndex = 5
        Me.TxtInto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DtpBdt
        '
        Me.DtpBdt.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpBdt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpBdt.Location = New System.Drawing.Point(76, 32)
        Me.DtpBdt.Name = "DtpBdt"
        Me.DtpBdt.Size = New System.Drawing.Size(113, 23)
        Me.DtpBdt.TabIndex = 1
        '
        'txtVouNo
        '
        Me.txtVouNo.BackColor = System.Drawing.Color.White
        Me.txtVouNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVouNo.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVouNo.ForeColor = System.Drawing.Color.RoyalBlue
        Me.txtVouNo.Location = New System.Drawing.Point(83, 9)
        Me.txtVouNo.MaxLength = 10
        Me.txtVouNo.Name = "txtVouNo"
        Me.txtVouNo.Size = New System.Drawing.Size(83, 22)
        Me.txtVouNo.TabIndex = 0
        Me.txtVouNo.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(20, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 15)
        Me.Label1.TabIndex = 91
        Me.Label1.Text = "Order No.:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Visible = False
        '
        'PnlBottom
        '
        Me.PnlBottom.Controls.Add(Me.LblSup)
        Me.PnlBottom.Controls.Add(Me.Label21)
        Me.PnlBottom.Controls.Add(Me.LblGeneric)
        Me.PnlBottom.Controls.Add(Me.Label20)
        Me.PnlBottom.Controls.Add(Me.LblCat)
        Me.PnlBottom.Controls.Add(Me.Label18)
        Me.PnlBottom.Controls.Add(Me.LblCom)
        Me.PnlBottom.Controls.Add(Me.Label17)
        Me.PnlBottom.Controls.Add(Me.LblStoreStk)
        Me.PnlBottom.Controls.Add(Me.Label16)
        Me.PnlBottom.Controls.Add(Me.LblLms12)
        Me.PnlBottom.Controls.Add(Me.Label15)
        Me.PnlBottom.Controls.Add(Me.LblLms6)
        Me.PnlBottom.Controls.Add(Me.Label14)
        Me.PnlBottom.Controls.Add(Me.LblLms3)
        Me.PnlBottom.Controls.Add(Me.Label12)
        Me.PnlBottom.Controls.Add(Me.LblLms2)
        Me.PnlBottom.Controls.Add(Me.Label9)
        Me.PnlBottom.Controls.Add(Me.LblLms)
        Me.PnlBottom.Controls.Add(Me.Label8)
        Me.PnlBottom.Controls.Add(Me.LblCms)
        Me.PnlBottom.Controls.Add(Me.Label6)
        Me.PnlBottom.Controls.Add(Me.BtnExit)
        Me.PnlBottom.Controls.Add(Me.BtnSave)
        Me.PnlBottom.Controls.Add(Me.BtnList)
        Me.PnlBottom.Controls.Add(Me.BtnCreate)
        Me.PnlBottom.Controls.Add(Me.CmdSend)
        Me.PnlBottom.Controls.Add(Me.BtnApprove)
        Me.PnlBottom.Controls.Add(Me.BtnBrstock)
        Me.PnlBottom.Controls.Add(Me.Label11)
        Me.PnlBottom.Controls.Add(Me.LblNet)
        Me.PnlBottom.Location = New System.Drawing.Point(11, 495)
        Me.PnlBottom.Name = "PnlBottom"
        Me.PnlBottom.Size = New System.Drawing.Size(1218, 123)
        Me.PnlBottom.TabIndex = 151
        '
        'LblSup
        '
        Me.LblSup.BackColor = System.Drawing.Color.White
        Me.LblSup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSup.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSup.ForeColor = System.Drawing.Color.Black
        Me.LblSup.Location = New System.Drawing.Point(981, 39)
        Me.LblSup.Name = "LblSup"
        Me.LblSup.Size = New System.Drawing.Size(213, 19)
        Me.LblSup.TabIndex = 313
        Me.LblSup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(911, 40)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(54, 15)
        Me.Label21.TabIndex = 312
        Me.Label21.Text = "Supplier:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblGeneric
        '
        Me.LblGeneric.BackColor = System.Drawing.Color.White
        Me.LblGeneric.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblGeneric.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblGeneric.ForeColor = System.Drawing.Color.Black
        Me.LblGeneric.Location = New System.Drawing.Point(682, 39)
        Me.LblGeneric.Name = "LblGeneric"
        Me.LblGeneric.Size = New System.Drawing.Size(213, 19)
        Me.LblGeneric.TabIndex = 311
        Me.LblGeneric.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(617, 40)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(43, 15)
        Me.Label20.TabIndex = 310
        Me.Label20.Text = "Group:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblCat
        '
        Me.LblCat.BackColor = System.Drawing.Color.White
        Me.LblCat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCat.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCat.ForeColor = System.Drawing.Color.Black
        Me.LblCat.Location = New System.Drawing.Point(388, 39)
        Me.LblCat.Name = "LblCat"
        Me.LblCat.Size = New System.Drawing.Size(213, 19)
        Me.LblCat.TabIndex = 309
        Me.LblCat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(314, 40)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(64, 15)
        Me.Label18.TabIndex = 308
        Me.Label18.Text = "SubGroup:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblCom
        '
        Me.LblCom.BackColor = System.Drawing.Color.White
        Me.LblCom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCom.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCom.ForeColor = System.Drawing.Color.Black
        Me.LblCom.Location = New System.Drawing.Point(85, 39)
        Me.LblCom.Name = "LblCom"
        Me.LblCom.Size = New System.Drawing.Size(213, 19)
        Me.LblCom.TabIndex = 307
        Me.LblCom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(9, 40)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(61, 15)
        Me.Label17.TabIndex = 306
        Me.Label17.Text = "Company:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblStoreStk
        '
        Me.LblStoreStk.AutoSize = True
        Me.LblStoreStk.BackColor = System.Drawing.Color.Transparent
        Me.LblStoreStk.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStoreStk.ForeColor = System.Drawing.Color.Black
        Me.LblStoreStk.Location = New System.Drawing.Point(1153, 12)
        Me.LblStoreStk.Name = "LblStoreStk"
        Me.LblStoreStk.Size = New System.Drawing.Size(41, 15)
        Me.LblStoreStk.TabIndex = 305
        Me.LblStoreStk.Text = "LMS2:"
        Me.LblStoreStk.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(1075, 12)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(71, 15)
        Me.Label16.TabIndex = 304
        Me.Label16.Text = "Store Stock:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblLms12
        '
        Me.LblLms12.AutoSize = True
        Me.LblLms12.BackColor = System.Drawing.Color.Transparent
        Me.LblLms12.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLms12.ForeColor = System.Drawing.Color.Black
        Me.LblLms12.Location = New System.Drawing.Point(981, 12)
        Me.LblLms12.Name = "LblLms12"
        Me.LblLms12.Size = New System.Drawing.Size(41, 15)
        Me.LblLms12.TabIndex = 303
        Me.LblLms12.Text = "LMS2:"
        Me.LblLms12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(855, 12)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(116, 15)
        Me.Label15.TabIndex = 302
        Me.Label15.Text = "12 Month CumSales:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblLms6
        '
        Me.LblLms6.AutoSize = True
        Me.LblLms6.BackColor = System.Drawing.Color.Transparent
        Me.LblLms6.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLms6.ForeColor = System.Drawing.Color.Black
        Me.LblLms6.Location = New System.Drawing.Point(753, 12)
        Me.LblLms6.Name = "LblLms6"
        Me.LblLms6.Size = New System.Drawing.Size(41, 15)
        Me.LblLms6.TabIndex = 301
        Me.LblLms6.Text = "LMS2:"
        Me.LblLms6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(633, 12)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(111, 15)
        Me.Label14.TabIndex = 300
        Me.Label14.Text = "6 Month CumSales:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblLms3
        '
        Me.LblLms3.AutoSize = True
        Me.LblLms3.BackColor = System.Drawing.Color.Transparent
        Me.LblLms3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLms3.ForeColor = System.Drawing.Color.Black
        Me.LblLms3.Location = New System.Drawing.Point(531, 12)
        Me.LblLms3.Name = "LblLms3"
        Me.LblLms3.Size = New System.Drawing.Size(41, 15)
        Me.LblLms3.TabIndex = 299
        Me.LblLms3.Text = "LMS2:"
        Me.LblLms3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(411, 12)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(111, 15)
        Me.Label12.TabIndex = 298
        Me.Label12.Text = "3 Month CumSales:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblLms2
        '
        Me.LblLms2.AutoSize = True
        Me.LblLms2.BackColor = System.Drawing.Color.Transparent
        Me.LblLms2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLms2.ForeColor = System.Drawing.Color.Black
        Me.LblLms2.Location = New System.Drawing.Point(307, 12)
        Me.LblLms2.Name = "LblLms2"
        Me.LblLms2.Size = New System.Drawing.Size(41, 15)
        Me.LblLms2.TabIndex = 297
        Me.LblLms2.Text = "LMS2:"
        Me.LblLms2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(264, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(41, 15)
        Me.Label9.TabIndex = 296
        Me.Label9.Text = "LMS2:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblLms
        '
        Me.LblLms.AutoSize = True
        Me.LblLms.BackColor = System.Drawing.Color.Transparent
        Me.LblLms.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLms.ForeColor = System.Drawing.Color.Black
        Me.LblLms.Location = New System.Drawing.Point(175, 12)
        Me.LblLms.Name = "LblLms"
        Me.LblLms.Size = New System.Drawing.Size(34, 15)
        Me.LblLms.TabIndex = 295
        Me.LblLms.Text = "LMS:"
        Me.LblLms.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(138, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 15)
        Me.Label8.TabIndex = 294
        Me.Label8.Text = "LMS:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCms
        '
        Me.LblCms.AutoSize = True
        Me.LblCms.BackColor = System.Drawing.Color.Transparent
        Me.LblCms.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCms.ForeColor = System.Drawing.Color.Black
        Me.LblCms.Location = New System.Drawing.Point(48, 12)
        Me.LblCms.Name = "LblCms"
        Me.LblCms.Size = New System.Drawing.Size(35, 15)
        Me.LblCms.TabIndex = 293
        Me.LblCms.Text = "CMS:"
        Me.LblCms.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(9, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 15)
        Me.Label6.TabIndex = 292
        Me.Label6.Text = "CMS:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnExit
        '
        Me.BtnExit.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnExit.Appearance.ForeColor = System.Drawing.Color.White
        Me.BtnExit.Appearance.Options.UseFont = True
        Me.BtnExit.Appearance.Options.UseForeColor = True
        Me.BtnExit.AppearanceHovered.BackColor = System.Drawing.Color.Red
        Me.BtnExit.AppearanceHovered.BackColor2 = System.Drawing.Color.Red
        Me.BtnExit.AppearanceHovered.BorderColor = System.Drawing.Color.Red
        Me.BtnExit.AppearanceHovered.Options.UseBackColor = True
        Me.BtnExit.AppearanceHovered.Options.UseBorderColor = True
        Me.BtnExit.ImageOptions.Image = CType(resources.GetObject("BtnExit.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnExit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BtnExit.Location = New System.Drawing.Point(761, 67)
        Me.BtnExit.LookAndFeel.SkinMaskColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.BtnExit.LookAndFeel.SkinMaskColor2 = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.BtnExit.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.BtnExit.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(120, 46)
        Me.BtnExit.TabIndex = 291
        Me.BtnExit.TabStop = False
        Me.BtnExit.Text = "Close"
        '
        'BtnSave
        '
        Me.BtnSave.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSave.Appearance.ForeColor = System.Drawing.Color.White
        Me.BtnSave.Appearance.Options.UseFont = True
        Me.BtnSave.Appearance.Options.UseForeColor = True
        Me.BtnSave.ImageOptions.Image = CType(resources.GetObject("BtnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnSave.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BtnSave.Location = New System.Drawing.Point(637, 67)
        Me.BtnSave.LookAndFeel.SkinMaskColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.BtnSave.LookAndFeel.SkinMaskColor2 = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.BtnSave.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.BtnSave.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(120, 46)
        Me.BtnSave.TabIndex = 290
        Me.BtnSave.Text = "Save"
        '
        'BtnList
        '
        Me.BtnList.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnList.Appearance.ForeColor = System.Drawing.Color.White
        Me.BtnList.Appearance.Options.UseFont = True
        Me.BtnList.Appearance.Options.UseForeColor = True
        Me.BtnList.ImageOptions.Image = CType(resources.GetObject("BtnList.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnList.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BtnList.Location = New System.Drawing.Point(513, 67)
        Me.BtnList.LookAndFeel.SkinMaskColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.BtnList.LookAndFeel.SkinMaskColor2 = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.BtnList.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.BtnList.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnList.Name = "BtnList"
        Me.BtnList.Size = New System.Drawing.Size(120, 46)
        Me.BtnList.TabIndex = 289
        Me.BtnList.TabStop = False
        Me.BtnList.Text = "Print"
        '
        'BtnCreate
        '
        Me.BtnCreate.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnCreate.Appearance.ForeColor = System.Drawing.Color.White
        Me.BtnCreate.Appearance.Options.UseFont = True
        Me.BtnCreate.Appearance.Options.UseForeColor = True
        Me.BtnCreate.ImageOptions.Image = CType(resources.GetObject("BtnCreate.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnCreate.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BtnCreate.Location = New System.Drawing.Point(388, 67)
        Me.BtnCreate.LookAndFeel.SkinMaskColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.BtnCreate.LookAndFeel.SkinMaskColor2 = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.BtnCreate.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.BtnCreate.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnCreate.Name = "BtnCreate"
        Me.BtnCreate.Size = New System.Drawing.Size(120, 46)
        Me.BtnCreate.TabIndex = 288
        Me.BtnCreate.TabStop = False
        Me.BtnCreate.Text = "Create Indent"
        '
        'CmdSend
        '
        Me.CmdSend.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CmdSend.Appearance.ForeColor = System.Drawing.Color.White
        Me.CmdSend.Appearance.Options.UseFont = True
        Me.CmdSend.Appearance.Options.UseForeColor = True
        Me.CmdSend.ImageOptions.Image = CType(resources.GetObject("CmdSend.ImageOptions.Image"), System.Drawing.Image)
        Me.CmdSend.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.CmdSend.Location = New System.Drawing.Point(264, 67)
        Me.CmdSend.LookAndFeel.SkinMaskColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.CmdSend.LookAndFeel.SkinMaskColor2 = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.CmdSend.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.CmdSend.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CmdSend.Name = "CmdSend"
        Me.CmdSend.Size = New System.Drawing.Size(120, 46)
        Me.CmdSend.TabIndex = 287
        Me.CmdSend.TabStop = False
        Me.CmdSend.Text = "e-Mail"
        '
        'BtnApprove
        '
        Me.BtnApprove.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnApprove.Appearance.ForeColor = System.Drawing.Color.White
        Me.BtnApprove.Appearance.Options.UseFont = True
        Me.BtnApprove.Appearance.Options.UseForeColor = True
        Me.BtnApprove.ImageOptions.Image = CType(resources.GetObject("BtnApprove.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnApprove.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BtnApprove.Location = New System.Drawing.Point(140, 67)
        Me.BtnApprove.LookAndFeel.SkinMaskColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.BtnApprove.LookAndFeel.SkinMaskColor2 = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.BtnApprove.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.BtnApprove.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnApprove.Name = "BtnApprove"
        Me.BtnApprove.Size = New System.Drawing.Size(120, 46)
        Me.BtnApprove.TabIndex = 286
        Me.BtnApprove.TabStop = False
        Me.BtnApprove.Text = "Update Indent"
        '
        'BtnBrstock
        '
        Me.BtnBrstock.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnBrstock.Appearance.ForeColor = System.Drawing.Color.White
        Me.BtnBrstock.Appearance.Options.UseFont = True
        Me.BtnBrstock.Appearance.Options.UseForeColor = True
        Me.BtnBrstock.ImageOptions.Image = CType(resources.GetObject("BtnBrstock.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnBrstock.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BtnBrstock.Location = New System.Drawing.Point(15, 67)
        Me.BtnBrstock.LookAndFeel.SkinMaskColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.BtnBrstock.LookAndFeel.SkinMaskColor2 = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.BtnBrstock.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.BtnBrstock.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnBrstock.Name = "BtnBrstock"
        Me.BtnBrstock.Size = New System.Drawing.Size(120, 46)
        Me.BtnBrstock.TabIndex = 285
        Me.BtnBrstock.TabStop = False
        Me.BtnBrstock.Text = "Branch Stock"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label11.Location = New System.Drawing.Point(939, 84)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(28, 15)
        Me.Label11.TabIndex = 281
        Me.Label11.Text = "NET"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblNet
        '
        Me.LblNet.BackColor = System.Drawing.Color.White
        Me.LblNet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblNet.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblNet.Location = New System.Drawing.Point(981, 81)
        Me.LblNet.Name = "LblNet"
        Me.LblNet.Size = New System.Drawing.Size(214, 22)
        Me.LblNet.TabIndex = 280
        Me.LblNet.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PnlHeader
        '
        Me.PnlHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.PnlHeader.Controls.Add(Me.LblWarning)
        Me.PnlHeader.Controls.Add(Me.Label22)
        Me.PnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.PnlHeader.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PnlHeader.Name = "PnlHeader"
        Me.PnlHeader.Size = New System.Drawing.Size(1697, 54)
        Me.PnlHeader.TabIndex = 152
        '
        'LblWarning
        '
        Me.LblWarning.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblWarning.ForeColor = System.Drawing.Color.White
        Me.LblWarning.Location = New System.Drawing.Point(150, 18)
        Me.LblWarning.Name = "LblWarning"
        Me.LblWarning.Size = New System.Drawing.Size(1007, 19)
        Me.LblWarning.TabIndex = 354
        Me.LblWarning.Text = "WAR"
        Me.LblWarning.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(20, 18)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(112, 19)
        Me.Label22.TabIndex = 58
        Me.Label22.Text = "Indent to Store..."
        '
        'KtFlex1
        '
        Me.KtFlex1.Enabled = True
        Me.KtFlex1.Location = New System.Drawing.Point(34, 155)
        Me.KtFlex1.Name = "KtFlex1"
        Me.KtFlex1.OcxState = CType(resources.GetObject("KtFlex1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.KtFlex1.Size = New System.Drawing.Size(1199, 310)
        Me.KtFlex1.TabIndex = 20
        '
        'Appearance
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseForeColor = True
        '
        'Indent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(1280, 630)
        Me.Controls.Add(Me.KtFlex1)
        Me.Controls.Add(Me.PnlHeader)
        Me.Controls.Add(Me.PnlBottom)
        Me.Controls.Add(Me.PnlTop)
        Me.Controls.Add(Me.DgvRpt)
        Me.Controls.Add(Me.FraPending)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "Indent"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Indent"
        Me.FraPending.ResumeLayout(False)
        Me.FraPending.PerformLayout()
        CType(Me.DgvPend, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvRpt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlTop.ResumeLayout(False)
        Me.PnlTop.PerformLayout()
        Me.PnlBottom.ResumeLayout(False)
        Me.PnlBottom.PerformLayout()
        Me.PnlHeader.ResumeLayout(False)
        Me.PnlHeader.PerformLayout()
        CType(Me.KtFlex1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
