Namespace allaNia
Partial Class LPONEW
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LPONEW))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle6 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle7 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle8 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle9 = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DgvRpt = New System.Windows.Forms.DataGridView()
        Me.PnlTop = New System.Windows.Forms.Panel()
        Me.TxtCperson = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TxtRef = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ChkAll = New System.Windows.Forms.CheckBox()
        Me.OptTfr = New System.Windows.Forms.RadioButton()
        Me.OptAllBranch = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DtpDtt = New System.Windows.Forms.DateTimePicker()
        Me.DtpDtf = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TxtInto = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.CmbTerms = New System.Windows.Forms.ComboBox()
        Me.DtpExpdt = New System.Windows.Forms.DateTimePicker()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.CmbType = New System.Windows.Forms.ComboBox()
        Me.TxtRate = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.CmbCur = New System.Windows.Forms.ComboBox()
        Me.LblBal = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.LblCrLimit = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.LblCode = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblList = New System.Windows.Forms.Label()
        Me.TxtCode = New System.Windows.Forms.TextBox()
        Me.cmbList = New System.Windows.Forms.ComboBox()
        Me.Lblerror = New System.Windows.Forms.Label()
        Me.Txtpc = New System.Windows.Forms.TextBox()
        Me.LblBranch = New System.Windows.Forms.Label()
        Me.txtBranch = New System.Windows.Forms.TextBox()
        Me.LblBranchCap = New System.Windows.Forms.Label()
        Me.TxtRem = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblSuplier = New System.Windows.Forms.Label()
        Me.txtSupCode = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.DtpBdt = New System.Windows.Forms.DateTimePicker()
        Me.txtVouNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PnlBottom = New System.Windows.Forms.Panel()
        Me.BtnNotes = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnExit = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnDataloader = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Lbldis = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Lbltotal = New System.Windows.Forms.Label()
        Me.Lblspl = New System.Windows.Forms.Label()
        Me.PnlLpr = New System.Windows.Forms.Panel()
        Me.LbllPrt = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.LblPfrq = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Lblpqty = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.LblPbdt = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.LblPbillno = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.LblSup = New System.Windows.Forms.Label()
        Me.LblGeneric = New System.Windows.Forms.Label()
        Me.LblCat = New System.Windows.Forms.Label()
        Me.LblCom = New System.Windows.Forms.Label()
        Me.LblStoreStk = New System.Windows.Forms.Label()
        Me.LblBrstockCaption = New System.Windows.Forms.Label()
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
        Me.BtnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnList = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnCreate = New DevExpress.XtraEditors.SimpleButton()
        Me.CmdSend = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnApprove = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnBrstock = New DevExpress.XtraEditors.SimpleButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LblNet = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.PnlMain = New System.Windows.Forms.Panel()
        Me.KtFlex1 = New AxProject1.AxKtFlex()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.FraPending = New System.Windows.Forms.GroupBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.CmdAddnew = New DevExpress.XtraEditors.SimpleButton()
        Me.DgvPend = New System.Windows.Forms.DataGridView()
        Me.PanelNotes = New System.Windows.Forms.Panel()
        Me.TxtNotes = New System.Windows.Forms.TextBox()
        Me.BtnNotesClose = New System.Windows.Forms.Button()
        Me.Label39 = New System.Windows.Forms.Label()
        CType(Me.DgvRpt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlTop.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PnlBottom.SuspendLayout()
        Me.PnlLpr.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.PnlMain.SuspendLayout()
        CType(Me.KtFlex1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.FraPending.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.DgvPend, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNotes.SuspendLayout()
        Me.SuspendLayout()
        '
        'DgvRpt
        '
        Me.DgvRpt.AllowUserToAddRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DgvRpt.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvRpt.BackgroundColor = System.Drawing.Color.White
        Me.DgvRpt.CausesValidation = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvRpt.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DgvRpt.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvRpt.DefaultCellStyle = DataGridViewCellStyle4
        Me.DgvRpt.Location = New System.Drawing.Point(263, 84)
        Me.DgvRpt.Name = "DgvRpt"
        Me.DgvRpt.ReadOnly = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvRpt.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DgvRpt.RowHeadersVisible = False
        Me.DgvRpt.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgvRpt.Size = New System.Drawing.Size(724, 290)
        Me.DgvRpt.TabIndex = 149
        Me.DgvRpt.Visible = False
        '
        'PnlTop
        '
        Me.PnlTop.BackColor = System.Drawing.Color.White
        Me.PnlTop.Controls.Add(Me.TxtCperson)
        Me.PnlTop.Controls.Add(Me.Label38)
        Me.PnlTop.Controls.Add(Me.TxtRef)
        Me.PnlTop.Controls.Add(Me.Label37)
        Me.PnlTop.Controls.Add(Me.Panel1)
        Me.PnlTop.Controls.Add(Me.Label27)
        Me.PnlTop.Controls.Add(Me.CmbTerms)
        Me.PnlTop.Controls.Add(Me.DtpExpdt)
        Me.PnlTop.Controls.Add(Me.Label26)
        Me.PnlTop.Controls.Add(Me.Label25)
        Me.PnlTop.Controls.Add(Me.CmbType)
        Me.PnlTop.Controls.Add(Me.TxtRate)
        Me.PnlTop.Controls.Add(Me.Label24)
        Me.PnlTop.Controls.Add(Me.Label22)
        Me.PnlTop.Controls.Add(Me.CmbCur)
        Me.PnlTop.Controls.Add(Me.LblBal)
        Me.PnlTop.Controls.Add(Me.Label23)
        Me.PnlTop.Controls.Add(Me.LblCrLimit)
        Me.PnlTop.Controls.Add(Me.Label13)
        Me.PnlTop.Controls.Add(Me.LblCode)
        Me.PnlTop.Controls.Add(Me.Label2)
        Me.PnlTop.Controls.Add(Me.LblList)
        Me.PnlTop.Controls.Add(Me.TxtCode)
        Me.PnlTop.Controls.Add(Me.cmbList)
        Me.PnlTop.Controls.Add(Me.Lblerror)
        Me.PnlTop.Controls.Add(Me.Txtpc)
        Me.PnlTop.Controls.Add(Me.LblBranch)
        Me.PnlTop.Controls.Add(Me.txtBranch)
        Me.PnlTop.Controls.Add(Me.LblBranchCap)
        Me.PnlTop.Controls.Add(Me.TxtRem)
        Me.PnlTop.Controls.Add(Me.Label3)
        Me.PnlTop.Controls.Add(Me.lblSuplier)
        Me.PnlTop.Controls.Add(Me.txtSupCode)
        Me.PnlTop.Controls.Add(Me.Label7)
        Me.PnlTop.Location = New System.Drawing.Point(2, 54)
        Me.PnlTop.Name = "PnlTop"
        Me.PnlTop.Size = New System.Drawing.Size(1246, 152)
        Me.PnlTop.TabIndex = 1
        '
        'TxtCperson
        '
        Me.TxtCperson.BackColor = System.Drawing.Color.White
        Me.TxtCperson.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCperson.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCperson.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtCperson.Location = New System.Drawing.Point(919, 97)
        Me.TxtCperson.MaxLength = 50
        Me.TxtCperson.Name = "TxtCperson"
        Me.TxtCperson.Size = New System.Drawing.Size(313, 23)
        Me.TxtCperson.TabIndex = 18
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(867, 92)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(45, 34)
        Me.Label38.TabIndex = 382
        Me.Label38.Text = " Cont" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Person" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtRef
        '
        Me.TxtRef.BackColor = System.Drawing.Color.White
        Me.TxtRef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRef.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRef.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtRef.Location = New System.Drawing.Point(921, 65)
        Me.TxtRef.MaxLength = 25
        Me.TxtRef.Name = "TxtRef"
        Me.TxtRef.Size = New System.Drawing.Size(313, 23)
        Me.TxtRef.TabIndex = 16
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(869, 67)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(42, 15)
        Me.Label37.TabIndex = 380
        Me.Label37.Text = "Ref.No"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.ChkAll)
        Me.Panel1.Controls.Add(Me.OptTfr)
        Me.Panel1.Controls.Add(Me.OptAllBranch)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.DtpDtt)
        Me.Panel1.Controls.Add(Me.DtpDtf)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.TxtInto)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel1.Location = New System.Drawing.Point(8, 91)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(859, 39)
        Me.Panel1.TabIndex = 378
        '
        'ChkAll
        '
        Me.ChkAll.AutoSize = True
        Me.ChkAll.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkAll.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ChkAll.Location = New System.Drawing.Point(536, 9)
        Me.ChkAll.Name = "ChkAll"
        Me.ChkAll.Size = New System.Drawing.Size(90, 19)
        Me.ChkAll.TabIndex = 23
        Me.ChkAll.Text = "All Products"
        Me.ChkAll.UseVisualStyleBackColor = True
        '
        'OptTfr
        '
        Me.OptTfr.AutoSize = True
        Me.OptTfr.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptTfr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OptTfr.Location = New System.Drawing.Point(759, 9)
        Me.OptTfr.Name = "OptTfr"
        Me.OptTfr.Size = New System.Drawing.Size(67, 19)
        Me.OptTfr.TabIndex = 25
        Me.OptTfr.Text = "Transfer"
        Me.OptTfr.UseVisualStyleBackColor = True
        '
        'OptAllBranch
        '
        Me.OptAllBranch.AutoSize = True
        Me.OptAllBranch.Checked = True
        Me.OptAllBranch.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptAllBranch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OptAllBranch.Location = New System.Drawing.Point(635, 9)
        Me.OptAllBranch.Name = "OptAllBranch"
        Me.OptAllBranch.Size = New System.Drawing.Size(109, 19)
        Me.OptAllBranch.TabIndex = 24
        Me.OptAllBranch.TabStop = True
        Me.OptAllBranch.Text = "All Branch Sales"
        Me.OptAllBranch.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(202, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 15)
        Me.Label4.TabIndex = 368
        Me.Label4.Text = "Date To"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DtpDtt
        '
        Me.DtpDtt.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpDtt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpDtt.Location = New System.Drawing.Point(254, 8)
        Me.DtpDtt.Name = "DtpDtt"
        Me.DtpDtt.Size = New System.Drawing.Size(113, 23)
        Me.DtpDtt.TabIndex = 21
        '
        'DtpDtf
        '
        Me.DtpDtf.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpDtf.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpDtf.Location = New System.Drawing.Point(87, 8)
        Me.DtpDtf.Name = "DtpDtf"
        Me.DtpDtf.Size = New System.Drawing.Size(102, 23)
        Me.DtpDtf.TabIndex = 20
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(374, 11)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(68, 15)
        Me.Label19.TabIndex = 367
        Me.Label19.Text = "Buffer Days"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtInto
        '
        Me.TxtInto.BackColor = System.Drawing.Color.White
        Me.TxtInto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtInto.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtInto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtInto.Location = New System.Drawing.Point(446, 8)
        Me.TxtInto.MaxLength = 10
        Me.TxtInto.Name = "TxtInto"
        Me.TxtInto.Size = New System.Drawing.Size(49, 23)
        Me.TxtInto.TabIndex = 22
        Me.TxtInto.Text = "30"
        Me.TxtInto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(10, 11)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 15)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Date From"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(204, 38)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(39, 15)
        Me.Label27.TabIndex = 377
        Me.Label27.Text = "Terms"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbTerms
        '
        Me.CmbTerms.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTerms.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbTerms.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbTerms.FormattingEnabled = True
        Me.CmbTerms.ItemHeight = 15
        Me.CmbTerms.Items.AddRange(New Object() {"30 Days", "60 Days", "90 Days", "120 Days", "As per Agreement"})
        Me.CmbTerms.Location = New System.Drawing.Point(263, 35)
        Me.CmbTerms.Name = "CmbTerms"
        Me.CmbTerms.Size = New System.Drawing.Size(113, 23)
        Me.CmbTerms.TabIndex = 6
        '
        'DtpExpdt
        '
        Me.DtpExpdt.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpExpdt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpExpdt.Location = New System.Drawing.Point(952, 36)
        Me.DtpExpdt.Name = "DtpExpdt"
        Me.DtpExpdt.Size = New System.Drawing.Size(97, 23)
        Me.DtpExpdt.TabIndex = 10
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(869, 40)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(71, 15)
        Me.Label26.TabIndex = 374
        Me.Label26.Text = "Expected Dt"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(19, 38)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(32, 15)
        Me.Label25.TabIndex = 373
        Me.Label25.Text = "Type"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbType
        '
        Me.CmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbType.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbType.FormattingEnabled = True
        Me.CmbType.ItemHeight = 15
        Me.CmbType.Items.AddRange(New Object() {"Credit", "Cash", "Card"})
        Me.CmbType.Location = New System.Drawing.Point(73, 35)
        Me.CmbType.Name = "CmbType"
        Me.CmbType.Size = New System.Drawing.Size(125, 23)
        Me.CmbType.TabIndex = 5
        '
        'TxtRate
        '
        Me.TxtRate.BackColor = System.Drawing.Color.White
        Me.TxtRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRate.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtRate.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtRate.Location = New System.Drawing.Point(1150, 36)
        Me.TxtRate.MaxLength = 15
        Me.TxtRate.Name = "TxtRate"
        Me.TxtRate.Size = New System.Drawing.Size(70, 23)
        Me.TxtRate.TabIndex = 4
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(1092, 41)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(30, 15)
        Me.Label24.TabIndex = 371
        Me.Label24.Text = "Rate"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(1093, 12)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(57, 15)
        Me.Label22.TabIndex = 369
        Me.Label22.Text = "Currency:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbCur
        '
        Me.CmbCur.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCur.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbCur.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbCur.FormattingEnabled = True
        Me.CmbCur.ItemHeight = 15
        Me.CmbCur.Items.AddRange(New Object() {"QAR", "OR", "AED", "USD"})
        Me.CmbCur.Location = New System.Drawing.Point(1151, 7)
        Me.CmbCur.Name = "CmbCur"
        Me.CmbCur.Size = New System.Drawing.Size(70, 23)
        Me.CmbCur.TabIndex = 3
        '
        'LblBal
        '
        Me.LblBal.BackColor = System.Drawing.Color.White
        Me.LblBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblBal.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblBal.Location = New System.Drawing.Point(952, 8)
        Me.LblBal.Name = "LblBal"
        Me.LblBal.Size = New System.Drawing.Size(96, 22)
        Me.LblBal.TabIndex = 367
        Me.LblBal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(869, 11)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(51, 15)
        Me.Label23.TabIndex = 366
        Me.Label23.Text = "Balance:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCrLimit
        '
        Me.LblCrLimit.BackColor = System.Drawing.Color.White
        Me.LblCrLimit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCrLimit.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCrLimit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblCrLimit.Location = New System.Drawing.Point(754, 8)
        Me.LblCrLimit.Name = "LblCrLimit"
        Me.LblCrLimit.Size = New System.Drawing.Size(109, 22)
        Me.LblCrLimit.TabIndex = 365
        Me.LblCrLimit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(680, 11)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(71, 15)
        Me.Label13.TabIndex = 364
        Me.Label13.Text = "Credit Limit:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCode
        '
        Me.LblCode.BackColor = System.Drawing.Color.White
        Me.LblCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCode.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCode.Location = New System.Drawing.Point(381, 63)
        Me.LblCode.Name = "LblCode"
        Me.LblCode.Size = New System.Drawing.Size(484, 22)
        Me.LblCode.TabIndex = 360
        Me.LblCode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(19, 66)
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
        Me.LblList.Location = New System.Drawing.Point(204, 66)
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
        Me.TxtCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtCode.Location = New System.Drawing.Point(263, 63)
        Me.TxtCode.MaxLength = 25
        Me.TxtCode.Name = "TxtCode"
        Me.TxtCode.Size = New System.Drawing.Size(112, 23)
        Me.TxtCode.TabIndex = 14
        '
        'cmbList
        '
        Me.cmbList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbList.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbList.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbList.FormattingEnabled = True
        Me.cmbList.ItemHeight = 15
        Me.cmbList.Items.AddRange(New Object() {"Companywise"})
        Me.cmbList.Location = New System.Drawing.Point(73, 63)
        Me.cmbList.Name = "cmbList"
        Me.cmbList.Size = New System.Drawing.Size(125, 23)
        Me.cmbList.TabIndex = 12
        '
        'Lblerror
        '
        Me.Lblerror.AutoSize = True
        Me.Lblerror.BackColor = System.Drawing.Color.Transparent
        Me.Lblerror.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblerror.ForeColor = System.Drawing.Color.DimGray
        Me.Lblerror.Location = New System.Drawing.Point(266, 38)
        Me.Lblerror.Name = "Lblerror"
        Me.Lblerror.Size = New System.Drawing.Size(48, 15)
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
        Me.Txtpc.Location = New System.Drawing.Point(209, 144)
        Me.Txtpc.MaxLength = 6
        Me.Txtpc.Name = "Txtpc"
        Me.Txtpc.Size = New System.Drawing.Size(49, 22)
        Me.Txtpc.TabIndex = 108
        Me.Txtpc.Visible = False
        '
        'LblBranch
        '
        Me.LblBranch.BackColor = System.Drawing.Color.AliceBlue
        Me.LblBranch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblBranch.Location = New System.Drawing.Point(79, 106)
        Me.LblBranch.Name = "LblBranch"
        Me.LblBranch.Size = New System.Drawing.Size(305, 23)
        Me.LblBranch.TabIndex = 106
        '
        'txtBranch
        '
        Me.txtBranch.BackColor = System.Drawing.Color.White
        Me.txtBranch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBranch.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBranch.ForeColor = System.Drawing.Color.RoyalBlue
        Me.txtBranch.Location = New System.Drawing.Point(73, 8)
        Me.txtBranch.MaxLength = 3
        Me.txtBranch.Name = "txtBranch"
        Me.txtBranch.Size = New System.Drawing.Size(82, 22)
        Me.txtBranch.TabIndex = 0
        '
        'LblBranchCap
        '
        Me.LblBranchCap.AutoSize = True
        Me.LblBranchCap.BackColor = System.Drawing.Color.Transparent
        Me.LblBranchCap.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBranchCap.ForeColor = System.Drawing.Color.DimGray
        Me.LblBranchCap.Location = New System.Drawing.Point(16, 9)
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
        Me.TxtRem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtRem.Location = New System.Drawing.Point(432, 36)
        Me.TxtRem.MaxLength = 25
        Me.TxtRem.Name = "TxtRem"
        Me.TxtRem.Size = New System.Drawing.Size(433, 23)
        Me.TxtRem.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(380, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 15)
        Me.Label3.TabIndex = 103
        Me.Label3.Text = "Remark"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSuplier
        '
        Me.lblSuplier.BackColor = System.Drawing.Color.White
        Me.lblSuplier.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSuplier.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSuplier.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblSuplier.Location = New System.Drawing.Point(379, 8)
        Me.lblSuplier.Name = "lblSuplier"
        Me.lblSuplier.Size = New System.Drawing.Size(295, 22)
        Me.lblSuplier.TabIndex = 101
        Me.lblSuplier.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSupCode
        '
        Me.txtSupCode.BackColor = System.Drawing.Color.White
        Me.txtSupCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSupCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSupCode.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtSupCode.Location = New System.Drawing.Point(263, 8)
        Me.txtSupCode.MaxLength = 15
        Me.txtSupCode.Name = "txtSupCode"
        Me.txtSupCode.Size = New System.Drawing.Size(112, 23)
        Me.txtSupCode.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(204, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 15)
        Me.Label7.TabIndex = 100
        Me.Label7.Text = "Supplier"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(176, 13)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(32, 15)
        Me.Label10.TabIndex = 93
        Me.Label10.Text = "Date"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label10.Visible = False
        '
        'DtpBdt
        '
        Me.DtpBdt.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpBdt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpBdt.Location = New System.Drawing.Point(230, 11)
        Me.DtpBdt.Name = "DtpBdt"
        Me.DtpBdt.Size = New System.Drawing.Size(93, 23)
        Me.DtpBdt.TabIndex = 1
        Me.DtpBdt.Visible = False
        '
        'txtVouNo
        '
        Me.txtVouNo.BackColor = System.Drawing.Color.White
        Me.txtVouNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVouNo.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVouNo.ForeColor = System.Drawing.Color.RoyalBlue
        Me.txtVouNo.Location = New System.Drawing.Point(435, 11)
        Me.txtVouNo.MaxLength = 10
        Me.txtVouNo.Name = "txtVouNo"
        Me.txtVouNo.Size = New System.Drawing.Size(82, 22)
        Me.txtVouNo.TabIndex = 0
        Me.txtVouNo.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(363, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 15)
        Me.Label1.TabIndex = 91
        Me.Label1.Text = "Order No.:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Visible = False
        '
        'PnlBottom
        '
        Me.PnlBottom.BackColor = System.Drawing.Color.White
        Me.PnlBottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlBottom.Controls.Add(Me.BtnNotes)
        Me.PnlBottom.Controls.Add(Me.BtnExit)
        Me.PnlBottom.Controls.Add(Me.BtnDataloader)
        Me.PnlBottom.Controls.Add(Me.SimpleButton1)
        Me.PnlBottom.Controls.Add(Me.Label29)
        Me.PnlBottom.Controls.Add(Me.Lbldis)
        Me.PnlBottom.Controls.Add(Me.Label16)
        Me.PnlBottom.Controls.Add(Me.Lbltotal)
        Me.PnlBottom.Controls.Add(Me.Lblspl)
        Me.PnlBottom.Controls.Add(Me.PnlLpr)
        Me.PnlBottom.Controls.Add(Me.LblSup)
        Me.PnlBottom.Controls.Add(Me.LblGeneric)
        Me.PnlBottom.Controls.Add(Me.LblCat)
        Me.PnlBottom.Controls.Add(Me.LblCom)
        Me.PnlBottom.Controls.Add(Me.LblStoreStk)
        Me.PnlBottom.Controls.Add(Me.LblBrstockCaption)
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
        Me.PnlBottom.Controls.Add(Me.BtnSave)
        Me.PnlBottom.Controls.Add(Me.BtnList)
        Me.PnlBottom.Controls.Add(Me.BtnCreate)
        Me.PnlBottom.Controls.Add(Me.CmdSend)
        Me.PnlBottom.Controls.Add(Me.BtnApprove)
        Me.PnlBottom.Controls.Add(Me.BtnBrstock)
        Me.PnlBottom.Controls.Add(Me.Label11)
        Me.PnlBottom.Controls.Add(Me.LblNet)
        Me.PnlBottom.Controls.Add(Me.Panel5)
        Me.PnlBottom.Location = New System.Drawing.Point(-9, 420)
        Me.PnlBottom.Name = "PnlBottom"
        Me.PnlBottom.Size = New System.Drawing.Size(1216, 165)
        Me.PnlBottom.TabIndex = 151
        '
        'BtnNotes
        '
        Me.BtnNotes.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNotes.Appearance.Options.UseFont = True
        Me.BtnNotes.Location = New System.Drawing.Point(635, 95)
        Me.BtnNotes.LookAndFeel.SkinMaskColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.BtnNotes.LookAndFeel.SkinMaskColor2 = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.BtnNotes.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.BtnNotes.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnNotes.Name = "BtnNotes"
        Me.BtnNotes.Size = New System.Drawing.Size(100, 48)
        Me.BtnNotes.TabIndex = 322
        Me.BtnNotes.TabStop = False
        Me.BtnNotes.Text = "&Notes"
        '
        'BtnExit
        '
        Me.BtnExit.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExit.Appearance.Options.UseFont = True
        Me.BtnExit.ImageOptions.Image = CType(resources.GetObject("BtnExit.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnExit.Location = New System.Drawing.Point(740, 94)
        Me.BtnExit.LookAndFeel.SkinMaskColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.BtnExit.LookAndFeel.SkinMaskColor2 = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.BtnExit.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.BtnExit.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(100, 48)
        Me.BtnExit.TabIndex = 291
        Me.BtnExit.TabStop = False
        Me.BtnExit.Text = "Close"
        '
        'BtnDataloader
        '
        Me.BtnDataloader.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDataloader.Appearance.Options.UseFont = True
        Me.BtnDataloader.ImageOptions.Image = CType(resources.GetObject("BtnDataloader.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnDataloader.Location = New System.Drawing.Point(634, 95)
        Me.BtnDataloader.LookAndFeel.SkinMaskColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.BtnDataloader.LookAndFeel.SkinMaskColor2 = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.BtnDataloader.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.BtnDataloader.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnDataloader.Name = "BtnDataloader"
        Me.BtnDataloader.Size = New System.Drawing.Size(100, 48)
        Me.BtnDataloader.TabIndex = 321
        Me.BtnDataloader.TabStop = False
        Me.BtnDataloader.Text = "&Data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Loader"
        Me.BtnDataloader.Visible = False
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.ImageOptions.Image = CType(resources.GetObject("SimpleButton1.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton1.Location = New System.Drawing.Point(531, 95)
        Me.SimpleButton1.LookAndFeel.SkinMaskColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.SimpleButton1.LookAndFeel.SkinMaskColor2 = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.SimpleButton1.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(100, 48)
        Me.SimpleButton1.TabIndex = 320
        Me.SimpleButton1.TabStop = False
        Me.SimpleButton1.Text = "&List"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label29.Location = New System.Drawing.Point(960, 113)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(54, 15)
        Me.Label29.TabIndex = 319
        Me.Label29.Text = "Discount"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbldis
        '
        Me.Lbldis.BackColor = System.Drawing.Color.AliceBlue
        Me.Lbldis.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbldis.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbldis.Location = New System.Drawing.Point(1018, 108)
        Me.Lbldis.Name = "Lbldis"
        Me.Lbldis.Size = New System.Drawing.Size(186, 22)
        Me.Lbldis.TabIndex = 318
        Me.Lbldis.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label16.Location = New System.Drawing.Point(960, 90)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(33, 15)
        Me.Label16.TabIndex = 317
        Me.Label16.Text = "Total"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbltotal
        '
        Me.Lbltotal.BackColor = System.Drawing.Color.AliceBlue
        Me.Lbltotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbltotal.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbltotal.Location = New System.Drawing.Point(1018, 83)
        Me.Lbltotal.Name = "Lbltotal"
        Me.Lbltotal.Size = New System.Drawing.Size(186, 22)
        Me.Lbltotal.TabIndex = 316
        Me.Lbltotal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Lblspl
        '
        Me.Lblspl.BackColor = System.Drawing.Color.Lime
        Me.Lblspl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lblspl.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblspl.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lblspl.Location = New System.Drawing.Point(1123, 32)
        Me.Lblspl.Name = "Lblspl"
        Me.Lblspl.Size = New System.Drawing.Size(75, 21)
        Me.Lblspl.TabIndex = 315
        Me.Lblspl.Visible = False
        '
        'PnlLpr
        '
        Me.PnlLpr.Controls.Add(Me.LbllPrt)
        Me.PnlLpr.Controls.Add(Me.Label32)
        Me.PnlLpr.Controls.Add(Me.LblPfrq)
        Me.PnlLpr.Controls.Add(Me.Label33)
        Me.PnlLpr.Controls.Add(Me.Lblpqty)
        Me.PnlLpr.Controls.Add(Me.Label31)
        Me.PnlLpr.Controls.Add(Me.LblPbdt)
        Me.PnlLpr.Controls.Add(Me.Label30)
        Me.PnlLpr.Controls.Add(Me.LblPbillno)
        Me.PnlLpr.Controls.Add(Me.Label28)
        Me.PnlLpr.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PnlLpr.Location = New System.Drawing.Point(-1, 58)
        Me.PnlLpr.Name = "PnlLpr"
        Me.PnlLpr.Size = New System.Drawing.Size(1027, 28)
        Me.PnlLpr.TabIndex = 314
        '
        'LbllPrt
        '
        Me.LbllPrt.AutoSize = True
        Me.LbllPrt.BackColor = System.Drawing.Color.Transparent
        Me.LbllPrt.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbllPrt.ForeColor = System.Drawing.Color.Blue
        Me.LbllPrt.Location = New System.Drawing.Point(956, 6)
        Me.LbllPrt.Name = "LbllPrt"
        Me.LbllPrt.Size = New System.Drawing.Size(35, 15)
        Me.LbllPrt.TabIndex = 302
        Me.LbllPrt.Text = "CMS:"
        Me.LbllPrt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(878, 6)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(74, 15)
        Me.Label32.TabIndex = 301
        Me.Label32.Text = "Last Pu.Rate:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblPfrq
        '
        Me.LblPfrq.AutoSize = True
        Me.LblPfrq.BackColor = System.Drawing.Color.Transparent
        Me.LblPfrq.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPfrq.ForeColor = System.Drawing.Color.Blue
        Me.LblPfrq.Location = New System.Drawing.Point(766, 6)
        Me.LblPfrq.Name = "LblPfrq"
        Me.LblPfrq.Size = New System.Drawing.Size(35, 15)
        Me.LblPfrq.TabIndex = 300
        Me.LblPfrq.Text = "CMS:"
        Me.LblPfrq.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(686, 6)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(73, 15)
        Me.Label33.TabIndex = 299
        Me.Label33.Text = "Last Pu.Free:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lblpqty
        '
        Me.Lblpqty.AutoSize = True
        Me.Lblpqty.BackColor = System.Drawing.Color.Transparent
        Me.Lblpqty.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblpqty.ForeColor = System.Drawing.Color.Blue
        Me.Lblpqty.Location = New System.Drawing.Point(581, 6)
        Me.Lblpqty.Name = "Lblpqty"
        Me.Lblpqty.Size = New System.Drawing.Size(35, 15)
        Me.Lblpqty.TabIndex = 298
        Me.Lblpqty.Text = "CMS:"
        Me.Lblpqty.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(508, 6)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(70, 15)
        Me.Label31.TabIndex = 297
        Me.Label31.Text = "Last Pu.Qty:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblPbdt
        '
        Me.LblPbdt.AutoSize = True
        Me.LblPbdt.BackColor = System.Drawing.Color.Transparent
        Me.LblPbdt.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPbdt.ForeColor = System.Drawing.Color.Blue
        Me.LblPbdt.Location = New System.Drawing.Point(384, 6)
        Me.LblPbdt.Name = "LblPbdt"
        Me.LblPbdt.Size = New System.Drawing.Size(69, 15)
        Me.LblPbdt.TabIndex = 296
        Me.LblPbdt.Text = "21-12-2023"
        Me.LblPbdt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(289, 6)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(98, 15)
        Me.Label30.TabIndex = 295
        Me.Label30.Text = "Last Pu.Bill Date.:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblPbillno
        '
        Me.LblPbillno.AutoSize = True
        Me.LblPbillno.BackColor = System.Drawing.Color.Transparent
        Me.LblPbillno.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPbillno.ForeColor = System.Drawing.Color.Blue
        Me.LblPbillno.Location = New System.Drawing.Point(98, 6)
        Me.LblPbillno.Name = "LblPbillno"
        Me.LblPbillno.Size = New System.Drawing.Size(174, 15)
        Me.LblPbillno.TabIndex = 294
        Me.LblPbillno.Text = "1234567890123456789012345"
        Me.LblPbillno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(7, 6)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(89, 15)
        Me.Label28.TabIndex = 293
        Me.Label28.Text = "Last Pu.Bill No.:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblSup
        '
        Me.LblSup.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.LblSup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSup.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSup.ForeColor = System.Drawing.Color.White
        Me.LblSup.Location = New System.Drawing.Point(930, 33)
        Me.LblSup.Name = "LblSup"
        Me.LblSup.Size = New System.Drawing.Size(213, 19)
        Me.LblSup.TabIndex = 313
        Me.LblSup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblGeneric
        '
        Me.LblGeneric.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.LblGeneric.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblGeneric.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblGeneric.ForeColor = System.Drawing.Color.White
        Me.LblGeneric.Location = New System.Drawing.Point(634, 33)
        Me.LblGeneric.Name = "LblGeneric"
        Me.LblGeneric.Size = New System.Drawing.Size(213, 19)
        Me.LblGeneric.TabIndex = 311
        Me.LblGeneric.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblCat
        '
        Me.LblCat.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.LblCat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCat.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCat.ForeColor = System.Drawing.Color.White
        Me.LblCat.Location = New System.Drawing.Point(364, 33)
        Me.LblCat.Name = "LblCat"
        Me.LblCat.Size = New System.Drawing.Size(213, 19)
        Me.LblCat.TabIndex = 309
        Me.LblCat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblCom
        '
        Me.LblCom.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.LblCom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCom.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCom.ForeColor = System.Drawing.Color.White
        Me.LblCom.Location = New System.Drawing.Point(70, 33)
        Me.LblCom.Name = "LblCom"
        Me.LblCom.Size = New System.Drawing.Size(213, 19)
        Me.LblCom.TabIndex = 307
        Me.LblCom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblStoreStk
        '
        Me.LblStoreStk.AutoSize = True
        Me.LblStoreStk.BackColor = System.Drawing.Color.Transparent
        Me.LblStoreStk.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStoreStk.ForeColor = System.Drawing.Color.Blue
        Me.LblStoreStk.Location = New System.Drawing.Point(1102, 10)
        Me.LblStoreStk.Name = "LblStoreStk"
        Me.LblStoreStk.Size = New System.Drawing.Size(41, 15)
        Me.LblStoreStk.TabIndex = 305
        Me.LblStoreStk.Text = "LMS2:"
        Me.LblStoreStk.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblBrstockCaption
        '
        Me.LblBrstockCaption.AutoSize = True
        Me.LblBrstockCaption.BackColor = System.Drawing.Color.Transparent
        Me.LblBrstockCaption.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBrstockCaption.ForeColor = System.Drawing.Color.Black
        Me.LblBrstockCaption.Location = New System.Drawing.Point(1039, 10)
        Me.LblBrstockCaption.Name = "LblBrstockCaption"
        Me.LblBrstockCaption.Size = New System.Drawing.Size(66, 15)
        Me.LblBrstockCaption.TabIndex = 304
        Me.LblBrstockCaption.Text = "Total Stock"
        Me.LblBrstockCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblLms12
        '
        Me.LblLms12.AutoSize = True
        Me.LblLms12.BackColor = System.Drawing.Color.Transparent
        Me.LblLms12.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLms12.ForeColor = System.Drawing.Color.Blue
        Me.LblLms12.Location = New System.Drawing.Point(956, 10)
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
        Me.Label15.Location = New System.Drawing.Point(844, 10)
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
        Me.LblLms6.ForeColor = System.Drawing.Color.Blue
        Me.LblLms6.Location = New System.Drawing.Point(766, 10)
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
        Me.Label14.Location = New System.Drawing.Point(659, 10)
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
        Me.LblLms3.ForeColor = System.Drawing.Color.Blue
        Me.LblLms3.Location = New System.Drawing.Point(581, 10)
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
        Me.Label12.Location = New System.Drawing.Point(470, 10)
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
        Me.LblLms2.ForeColor = System.Drawing.Color.Blue
        Me.LblLms2.Location = New System.Drawing.Point(327, 10)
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
        Me.Label9.Location = New System.Drawing.Point(289, 10)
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
        Me.LblLms.ForeColor = System.Drawing.Color.Blue
        Me.LblLms.Location = New System.Drawing.Point(188, 10)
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
        Me.Label8.Location = New System.Drawing.Point(154, 10)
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
        Me.LblCms.ForeColor = System.Drawing.Color.Blue
        Me.LblCms.Location = New System.Drawing.Point(46, 10)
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
        Me.Label6.Location = New System.Drawing.Point(9, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 15)
        Me.Label6.TabIndex = 292
        Me.Label6.Text = "CMS:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnSave
        '
        Me.BtnSave.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave.Appearance.Options.UseFont = True
        Me.BtnSave.ImageOptions.Image = CType(resources.GetObject("BtnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnSave.Location = New System.Drawing.Point(427, 95)
        Me.BtnSave.LookAndFeel.SkinMaskColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.BtnSave.LookAndFeel.SkinMaskColor2 = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.BtnSave.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.BtnSave.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 48)
        Me.BtnSave.TabIndex = 290
        Me.BtnSave.Text = "Save"
        '
        'BtnList
        '
        Me.BtnList.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnList.Appearance.Options.UseFont = True
        Me.BtnList.ImageOptions.Image = CType(resources.GetObject("BtnList.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnList.Location = New System.Drawing.Point(323, 95)
        Me.BtnList.LookAndFeel.SkinMaskColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.BtnList.LookAndFeel.SkinMaskColor2 = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.BtnList.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.BtnList.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnList.Name = "BtnList"
        Me.BtnList.Size = New System.Drawing.Size(100, 48)
        Me.BtnList.TabIndex = 289
        Me.BtnList.TabStop = False
        Me.BtnList.Text = "Print"
        '
        'BtnCreate
        '
        Me.BtnCreate.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCreate.Appearance.Options.UseFont = True
        Me.BtnCreate.ImageOptions.Image = CType(resources.GetObject("BtnCreate.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnCreate.Location = New System.Drawing.Point(220, 95)
        Me.BtnCreate.LookAndFeel.SkinMaskColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.BtnCreate.LookAndFeel.SkinMaskColor2 = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.BtnCreate.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.BtnCreate.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnCreate.Name = "BtnCreate"
        Me.BtnCreate.Size = New System.Drawing.Size(100, 48)
        Me.BtnCreate.TabIndex = 288
        Me.BtnCreate.TabStop = False
        Me.BtnCreate.Text = "Create P.O"
        '
        'CmdSend
        '
        Me.CmdSend.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSend.Appearance.Options.UseFont = True
        Me.CmdSend.ImageOptions.Image = CType(resources.GetObject("CmdSend.ImageOptions.Image"), System.Drawing.Image)
        Me.CmdSend.Location = New System.Drawing.Point(218, 95)
        Me.CmdSend.LookAndFeel.SkinMaskColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.CmdSend.LookAndFeel.SkinMaskColor2 = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.CmdSend.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.CmdSend.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CmdSend.Name = "CmdSend"
        Me.CmdSend.Size = New System.Drawing.Size(100, 48)
        Me.CmdSend.TabIndex = 287
        Me.CmdSend.TabStop = False
        Me.CmdSend.Text = "e-Mail"
        Me.CmdSend.Visible = False
        '
        'BtnApprove
        '
        Me.BtnApprove.Appearance.Font = New System.Drawing.Font("Segoe UI Variable Display", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnApprove.Appearance.Options.UseFont = True
        Me.BtnApprove.ImageOptions.Image = CType(resources.GetObject("BtnApprove.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnApprove.Location = New System.Drawing.Point(114, 95)
        Me.BtnApprove.LookAndFeel.SkinMaskColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.BtnApprove.LookAndFeel.SkinMaskColor2 = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.BtnApprove.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.BtnApprove.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnApprove.Name = "BtnApprove"
        Me.BtnApprove.Size = New System.Drawing.Size(100, 48)
        Me.BtnApprove.TabIndex = 286
        Me.BtnApprove.TabStop = False
        Me.BtnApprove.Text = "Update P.O"
        '
        'BtnBrstock
        '
        Me.BtnBrstock.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBrstock.Appearance.Options.UseFont = True
        Me.BtnBrstock.ImageOptions.Image = CType(resources.GetObject("BtnBrstock.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnBrstock.Location = New System.Drawing.Point(10, 95)
        Me.BtnBrstock.LookAndFeel.SkinMaskColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.BtnBrstock.LookAndFeel.SkinMaskColor2 = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.BtnBrstock.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.BtnBrstock.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnBrstock.Name = "BtnBrstock"
        Me.BtnBrstock.Size = New System.Drawing.Size(100, 48)
        Me.BtnBrstock.TabIndex = 285
        Me.BtnBrstock.TabStop = False
        Me.BtnBrstock.Text = "Branch" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Stock"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label11.Location = New System.Drawing.Point(961, 137)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(28, 15)
        Me.Label11.TabIndex = 281
        Me.Label11.Text = "NET"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblNet
        '
        Me.LblNet.BackColor = System.Drawing.Color.AliceBlue
        Me.LblNet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblNet.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNet.Location = New System.Drawing.Point(1018, 132)
        Me.LblNet.Name = "LblNet"
        Me.LblNet.Size = New System.Drawing.Size(186, 22)
        Me.LblNet.TabIndex = 280
        Me.LblNet.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.Panel5.Controls.Add(Me.Label17)
        Me.Panel5.Controls.Add(Me.Label18)
        Me.Panel5.Controls.Add(Me.Label20)
        Me.Panel5.Controls.Add(Me.Label21)
        Me.Panel5.Location = New System.Drawing.Point(2, 28)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1202, 29)
        Me.Panel5.TabIndex = 154
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(3, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(61, 15)
        Me.Label17.TabIndex = 306
        Me.Label17.Text = "Company:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(289, 6)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(67, 15)
        Me.Label18.TabIndex = 308
        Me.Label18.Text = "Sub Group:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(586, 6)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(43, 15)
        Me.Label20.TabIndex = 310
        Me.Label20.Text = "Group:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(870, 6)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(54, 15)
        Me.Label21.TabIndex = 312
        Me.Label21.Text = "Supplier:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PnlMain
        '
        Me.PnlMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlMain.Controls.Add(Me.KtFlex1)
        Me.PnlMain.Controls.Add(Me.Panel3)
        Me.PnlMain.Controls.Add(Me.PnlBottom)
        Me.PnlMain.Controls.Add(Me.PnlTop)
        Me.PnlMain.Location = New System.Drawing.Point(13, 0)
        Me.PnlMain.Margin = New System.Windows.Forms.Padding(2)
        Me.PnlMain.Name = "PnlMain"
        Me.PnlMain.Size = New System.Drawing.Size(1263, 596)
        Me.PnlMain.TabIndex = 152
        '
        'KtFlex1
        '
        Me.KtFlex1.Enabled = True
        Me.KtFlex1.Location = New System.Drawing.Point(10, 186)
        Me.KtFlex1.Name = "KtFlex1"
        Me.KtFlex1.OcxState = CType(resources.GetObject("KtFlex1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.KtFlex1.Size = New System.Drawing.Size(1235, 224)
        Me.KtFlex1.TabIndex = 30
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.Panel3.Controls.Add(Me.Label34)
        Me.Panel3.Controls.Add(Me.DtpBdt)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.txtVouNo)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Location = New System.Drawing.Point(-1, 0)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1524, 54)
        Me.Panel3.TabIndex = 153
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(17, 18)
        Me.Label34.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(96, 15)
        Me.Label34.TabIndex = 58
        Me.Label34.Text = "Purchase Order..."
        '
        'FraPending
        '
        Me.FraPending.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FraPending.Controls.Add(Me.Label36)
        Me.FraPending.Controls.Add(Me.Panel4)
        Me.FraPending.Controls.Add(Me.CmdAddnew)
        Me.FraPending.Controls.Add(Me.DgvPend)
        Me.FraPending.Location = New System.Drawing.Point(285, 24)
        Me.FraPending.Name = "FraPending"
        Me.FraPending.Size = New System.Drawing.Size(724, 558)
        Me.FraPending.TabIndex = 154
        Me.FraPending.TabStop = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.Label36.Location = New System.Drawing.Point(202, 540)
        Me.Label36.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(379, 13)
        Me.Label36.TabIndex = 155
        Me.Label36.Text = "Press 'Add New' to create a new order, or select from the list to edit a saved fi" & _
    "le."
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.Panel4.Controls.Add(Me.Label35)
        Me.Panel4.Location = New System.Drawing.Point(-1, -1)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(725, 54)
        Me.Panel4.TabIndex = 154
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(28, 18)
        Me.Label35.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(135, 15)
        Me.Label35.TabIndex = 58
        Me.Label35.Text = "Pending Purchase Order"
        '
        'CmdAddnew
        '
        Me.CmdAddnew.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdAddnew.Appearance.Options.UseFont = True
        Me.CmdAddnew.ImageOptions.Image = CType(resources.GetObject("CmdAddnew.ImageOptions.Image"), System.Drawing.Image)
        Me.CmdAddnew.Location = New System.Drawing.Point(345, 480)
        Me.CmdAddnew.LookAndFeel.SkinMaskColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.CmdAddnew.LookAndFeel.SkinMaskColor2 = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.CmdAddnew.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.CmdAddnew.LookAndFeel.UseDefaultLookAndFeel = False
        Me.CmdAddnew.Name = "CmdAddnew"
        Me.CmdAddnew.Size = New System.Drawing.Size(92, 44)
        Me.CmdAddnew.TabIndex = 56
        Me.CmdAddnew.Text = "Add New"
        '
        'DgvPend
        '
        Me.DgvPend.AllowUserToAddRows = False
        Me.DgvPend.AllowUserToDeleteRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.AliceBlue
        Me.DgvPend.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DgvPend.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvPend.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DgvPend.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvPend.DefaultCellStyle = DataGridViewCellStyle8
        Me.DgvPend.Location = New System.Drawing.Point(30, 102)
        Me.DgvPend.Name = "DgvPend"
        Me.DgvPend.ReadOnly = True
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvPend.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DgvPend.RowHeadersVisible = False
        Me.DgvPend.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgvPend.Size = New System.Drawing.Size(673, 355)
        Me.DgvPend.TabIndex = 0
        '
        'PanelNotes
        '
        Me.PanelNotes.Controls.Add(Me.TxtNotes)
        Me.PanelNotes.Controls.Add(Me.BtnNotesClose)
        Me.PanelNotes.Controls.Add(Me.Label39)
        Me.PanelNotes.Location = New System.Drawing.Point(64, 159)
        Me.PanelNotes.Name = "PanelNotes"
        Me.PanelNotes.Size = New System.Drawing.Size(1243, 278)
        Me.PanelNotes.TabIndex = 300
        Me.PanelNotes.Visible = False
        '
        'TxtNotes
        '
        Me.TxtNotes.Location = New System.Drawing.Point(10, 31)
        Me.TxtNotes.MaxLength = 0
        Me.TxtNotes.Multiline = True
        Me.TxtNotes.Name = "TxtNotes"
        Me.TxtNotes.Size = New System.Drawing.Size(1224, 231)
        Me.TxtNotes.TabIndex = 178
        '
        'BtnNotesClose
        '
        Me.BtnNotesClose.BackColor = System.Drawing.Color.Maroon
        Me.BtnNotesClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnNotesClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnNotesClose.Font = New System.Drawing.Font("Segoe UI Semibold", 6.0!, System.Drawing.FontStyle.Bold)
        Me.BtnNotesClose.ForeColor = System.Drawing.Color.White
        Me.BtnNotesClose.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnNotesClose.Location = New System.Drawing.Point(1213, 2)
        Me.BtnNotesClose.Name = "BtnNotesClose"
        Me.BtnNotesClose.Size = New System.Drawing.Size(27, 20)
        Me.BtnNotesClose.TabIndex = 177
        Me.BtnNotesClose.Text = "X"
        Me.BtnNotesClose.UseVisualStyleBackColor = False
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.SteelBlue
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.White
        Me.Label39.Location = New System.Drawing.Point(5, 3)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(1222, 19)
        Me.Label39.TabIndex = 176
        Me.Label39.Text = "Notes"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LPONEW
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(1370, 596)
        Me.Controls.Add(Me.PanelNotes)
        Me.Controls.Add(Me.PnlMain)
        Me.Controls.Add(Me.DgvRpt)
        Me.Controls.Add(Me.FraPending)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.Black
        Me.KeyPreview = True
        Me.Name = "LPONEW"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Purchase Order"
        CType(Me.DgvRpt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlTop.ResumeLayout(False)
        Me.PnlTop.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PnlBottom.ResumeLayout(False)
        Me.PnlBottom.PerformLayout()
        Me.PnlLpr.ResumeLayout(False)
        Me.PnlLpr.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.PnlMain.ResumeLayout(False)
        CType(Me.KtFlex1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.FraPending.ResumeLayout(False)
        Me.FraPending.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.DgvPend, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNotes.ResumeLayout(False)
        Me.PanelNotes.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
