Namespace allaNia
Partial Class Contravou
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Contravou))
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Txtvou = New System.Windows.Forms.TextBox()
        Me.LblBc = New System.Windows.Forms.TextBox()
        Me.TxtNar = New System.Windows.Forms.TextBox()
        Me.LblTotal = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Framain = New System.Windows.Forms.Panel()
        Me.LblCashbal = New System.Windows.Forms.TextBox()
        Me.Lblgridbal = New System.Windows.Forms.Label()
        Me.ChkBalanc = New System.Windows.Forms.CheckBox()
        Me.DtpChdt = New System.Windows.Forms.DateTimePicker()
        Me.TxtChn = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.KtFlex1 = New AxProject1.AxKtFlex()
        Me.Frasave = New System.Windows.Forms.Panel()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.CmdPrint = New System.Windows.Forms.Button()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdDelete = New System.Windows.Forms.Button()
        Me.LblError = New System.Windows.Forms.Label()
        Me.FraAdv = New System.Windows.Forms.GroupBox()
        Me.BtnAdvExit = New System.Windows.Forms.Button()
        Me.BtnAdvsave = New System.Windows.Forms.Button()
        Me.Lbladvbill = New System.Windows.Forms.Label()
        Me.LblBilladjust = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LblBillbal = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LblBillamt = New System.Windows.Forms.Label()
        Me.DgvAdv = New System.Windows.Forms.DataGridView()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LblBr = New System.Windows.Forms.Label()
        Me.dtpdt = New System.Windows.Forms.DateTimePicker()
        Me.TxtBc = New System.Windows.Forms.TextBox()
        Me.LblCabank = New System.Windows.Forms.TextBox()
        Me.TxtRem = New System.Windows.Forms.TextBox()
        Me.Lblseqno = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtCode = New System.Windows.Forms.TextBox()
        Me.ErrMsg = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.FraCol = New System.Windows.Forms.GroupBox()
        Me.BtnAdv = New System.Windows.Forms.Button()
        Me.Lblslno = New System.Windows.Forms.Label()
        Me.LblAdj = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LblBal = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LblCol = New System.Windows.Forms.Label()
        Me.ColGrid = New System.Windows.Forms.DataGridView()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.DbService1 = New allaNia.DBService.DBService()
        Me.PnlHeader = New System.Windows.Forms.Panel()
        Me.BtnHeaderClose = New System.Windows.Forms.Button()
        Me.BtnHeaderMax = New System.Windows.Forms.Button()
        Me.BtnHeaderMin = New System.Windows.Forms.Button()
        Me.Framain.SuspendLayout()
        CType(Me.KtFlex1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frasave.SuspendLayout()
        Me.FraAdv.SuspendLayout()
        CType(Me.DgvAdv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrMsg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraCol.SuspendLayout()
        CType(Me.ColGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlHeader.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(31, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(122, 16)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "CONTRA VOUCHER"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(39, 76)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 17)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Voucher No."
        '
        'Txtvou
        '
        Me.Txtvou.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtvou.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Txtvou.Location = New System.Drawing.Point(131, 22)
        Me.Txtvou.Name = "Txtvou"
        Me.Txtvou.Size = New System.Drawing.Size(115, 23)
        Me.Txtvou.TabIndex = 0
        '
        'LblBc
        '
        Me.LblBc.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblBc.Location = New System.Drawing.Point(483, 22)
        Me.LblBc.Name = "LblBc"
        Me.LblBc.ReadOnly = True
        Me.LblBc.Size = New System.Drawing.Size(244, 23)
        Me.LblBc.TabIndex = 2
        Me.LblBc.TabStop = False
        Me.LblBc.Visible = False
        '
        'TxtNar
        '
        Me.TxtNar.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtNar.Location = New System.Drawing.Point(629, 397)
        Me.TxtNar.MaxLength = 100
        Me.TxtNar.Multiline = True
        Me.TxtNar.Name = "TxtNar"
        Me.TxtNar.Size = New System.Drawing.Size(409, 75)
        Me.TxtNar.TabIndex = 30
        '
        'LblTotal
        '
        Me.LblTotal.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblTotal.Location = New System.Drawing.Point(824, 364)
        Me.LblTotal.Name = "LblTotal"
        Me.LblTotal.ReadOnly = True
        Me.LblTotal.Size = New System.Drawing.Size(214, 27)
        Me.LblTotal.TabIndex = 50
        Me.LblTotal.TabStop = False
        Me.LblTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(35, 57)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 17)
        Me.Label13.TabIndex = 29
        Me.Label13.Text = "A/c Code(DR)"
        '
        'Framain
        '
        Me.Framain.BackColor = System.Drawing.Color.White
        Me.Framain.Controls.Add(Me.LblCashbal)
        Me.Framain.Controls.Add(Me.Lblgridbal)
        Me.Framain.Controls.Add(Me.ChkBalanc)
        Me.Framain.Controls.Add(Me.DtpChdt)
        Me.Framain.Controls.Add(Me.TxtChn)
        Me.Framain.Controls.Add(Me.Label8)
        Me.Framain.Controls.Add(Me.KtFlex1)
        Me.Framain.Controls.Add(Me.Frasave)
        Me.Framain.Controls.Add(Me.LblError)
        Me.Framain.Controls.Add(Me.FraAdv)
        Me.Framain.Controls.Add(Me.Label13)
        Me.Framain.Controls.Add(Me.LblBr)
        Me.Framain.Controls.Add(Me.dtpdt)
        Me.Framain.Controls.Add(Me.LblTotal)
        Me.Framain.Controls.Add(Me.TxtNar)
        Me.Framain.Controls.Add(Me.TxtBc)
        Me.Framain.Controls.Add(Me.LblCabank)
        Me.Framain.Controls.Add(Me.TxtRem)
        Me.Framain.Controls.Add(Me.LblBc)
        Me.Framain.Controls.Add(Me.Lblseqno)
        Me.Framain.Controls.Add(Me.Label5)
        Me.Framain.Controls.Add(Me.Label7)
        Me.Framain.Controls.Add(Me.Label3)
        Me.Framain.Controls.Add(Me.TxtCode)
        Me.Framain.Controls.Add(Me.Txtvou)
        Me.Framain.Location = New System.Drawing.Point(5, 53)
        Me.Framain.Name = "Framain"
        Me.Framain.Size = New System.Drawing.Size(1072, 541)
        Me.Framain.TabIndex = 35
        '
        'LblCashbal
        '
        Me.LblCashbal.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCashbal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblCashbal.Location = New System.Drawing.Point(229, 83)
        Me.LblCashbal.Name = "LblCashbal"
        Me.LblCashbal.ReadOnly = True
        Me.LblCashbal.Size = New System.Drawing.Size(243, 23)
        Me.LblCashbal.TabIndex = 283
        Me.LblCashbal.TabStop = False
        Me.LblCashbal.Visible = False
        '
        'Lblgridbal
        '
        Me.Lblgridbal.AutoSize = True
        Me.Lblgridbal.BackColor = System.Drawing.Color.White
        Me.Lblgridbal.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblgridbal.ForeColor = System.Drawing.Color.Black
        Me.Lblgridbal.Location = New System.Drawing.Point(105, 369)
        Me.Lblgridbal.Name = "Lblgridbal"
        Me.Lblgridbal.Size = New System.Drawing.Size(11, 17)
        Me.Lblgridbal.TabIndex = 282
        Me.Lblgridbal.Text = "."
        Me.Lblgridbal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Lblgridbal.Visible = False
        '
        'ChkBalanc
        '
        Me.ChkBalanc.AutoSize = True
        Me.ChkBalanc.Location = New System.Drawing.Point(34, 369)
        Me.ChkBalanc.Name = "ChkBalanc"
        Me.ChkBalanc.Size = New System.Drawing.Size(65, 17)
        Me.ChkBalanc.TabIndex = 281
        Me.ChkBalanc.Text = "Balance"
        Me.ChkBalanc.UseVisualStyleBackColor = True
        '
        'DtpChdt
        '
        Me.DtpChdt.CalendarFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpChdt.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.DtpChdt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpChdt.Location = New System.Drawing.Point(930, 50)
        Me.DtpChdt.Name = "DtpChdt"
        Me.DtpChdt.Size = New System.Drawing.Size(115, 23)
        Me.DtpChdt.TabIndex = 8
        Me.DtpChdt.Visible = False
        '
        'TxtChn
        '
        Me.TxtChn.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtChn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtChn.Location = New System.Drawing.Point(806, 51)
        Me.TxtChn.MaxLength = 15
        Me.TxtChn.Name = "TxtChn"
        Me.TxtChn.Size = New System.Drawing.Size(118, 23)
        Me.TxtChn.TabIndex = 7
        Me.TxtChn.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(728, 55)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 17)
        Me.Label8.TabIndex = 272
        Me.Label8.Text = "ChequeNo"
        Me.Label8.Visible = False
        '
        'KtFlex1
        '
        Me.KtFlex1.Enabled = True
        Me.KtFlex1.Location = New System.Drawing.Point(36, 112)
        Me.KtFlex1.Name = "KtFlex1"
        Me.KtFlex1.OcxState = CType(resources.GetObject("KtFlex1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.KtFlex1.Size = New System.Drawing.Size(1015, 246)
        Me.KtFlex1.TabIndex = 30
        '
        'Frasave
        '
        Me.Frasave.BackColor = System.Drawing.Color.White
        Me.Frasave.Controls.Add(Me.CmdExit)
        Me.Frasave.Controls.Add(Me.CmdPrint)
        Me.Frasave.Controls.Add(Me.CmdSave)
        Me.Frasave.Controls.Add(Me.CmdDelete)
        Me.Frasave.Location = New System.Drawing.Point(582, 478)
        Me.Frasave.Name = "Frasave"
        Me.Frasave.Size = New System.Drawing.Size(476, 53)
        Me.Frasave.TabIndex = 268
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdExit.ForeColor = System.Drawing.Color.White
        Me.CmdExit.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.CmdExit.Location = New System.Drawing.Point(384, 6)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(86, 42)
        Me.CmdExit.TabIndex = 67
        Me.CmdExit.Text = "&Close"
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'CmdPrint
        '
        Me.CmdPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.CmdPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdPrint.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdPrint.ForeColor = System.Drawing.Color.White
        Me.CmdPrint.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.CmdPrint.Location = New System.Drawing.Point(292, 6)
        Me.CmdPrint.Name = "CmdPrint"
        Me.CmdPrint.Size = New System.Drawing.Size(86, 42)
        Me.CmdPrint.TabIndex = 66
        Me.CmdPrint.Text = "&Print"
        Me.CmdPrint.UseVisualStyleBackColor = False
        '
        'CmdSave
        '
        Me.CmdSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSave.ForeColor = System.Drawing.Color.White
        Me.CmdSave.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.CmdSave.Location = New System.Drawing.Point(108, 6)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(86, 42)
        Me.CmdSave.TabIndex = 64
        Me.CmdSave.Text = "&Save"
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'CmdDelete
        '
        Me.CmdDelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.CmdDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdDelete.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdDelete.ForeColor = System.Drawing.Color.White
        Me.CmdDelete.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.CmdDelete.Location = New System.Drawing.Point(200, 6)
        Me.CmdDelete.Name = "CmdDelete"
        Me.CmdDelete.Size = New System.Drawing.Size(86, 42)
        Me.CmdDelete.TabIndex = 65
        Me.CmdDelete.TabStop = False
        Me.CmdDelete.Text = "Delete"
        Me.CmdDelete.UseVisualStyleBackColor = False
        '
        'LblError
        '
        Me.LblError.AutoSize = True
        Me.LblError.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblError.ForeColor = System.Drawing.Color.Red
        Me.ErrMsg.SetIconAlignment(Me.LblError, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.LblError.Location = New System.Drawing.Point(532, 261)
        Me.LblError.Name = "LblError"
        Me.LblError.Size = New System.Drawing.Size(0, 19)
        Me.LblError.TabIndex = 267
        Me.LblError.Visible = False
        '
        'FraAdv
        '
        Me.FraAdv.BackColor = System.Drawing.Color.Transparent
        Me.FraAdv.Controls.Add(Me.BtnAdvExit)
        Me.FraAdv.Controls.Add(Me.BtnAdvsave)
        Me.FraAdv.Controls.Add(Me.Lbladvbill)
        Me.FraAdv.Controls.Add(Me.LblBilladjust)
        Me.FraAdv.Controls.Add(Me.Label10)
        Me.FraAdv.Controls.Add(Me.LblBillbal)
        Me.FraAdv.Controls.Add(Me.Label11)
        Me.FraAdv.Controls.Add(Me.LblBillamt)
        Me.FraAdv.Controls.Add(Me.DgvAdv)
        Me.FraAdv.Controls.Add(Me.Label12)
        Me.FraAdv.Location = New System.Drawing.Point(3, -398)
        Me.FraAdv.Name = "FraAdv"
        Me.FraAdv.Size = New System.Drawing.Size(466, 418)
        Me.FraAdv.TabIndex = 265
        Me.FraAdv.TabStop = False
        Me.FraAdv.Visible = False
        '
        'BtnAdvExit
        '
        Me.BtnAdvExit.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnAdvExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnAdvExit.CausesValidation = False
        Me.BtnAdvExit.Font = New System.Drawing.Font("Book Antiqua", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.BtnAdvExit.ForeColor = System.Drawing.Color.White
        Me.BtnAdvExit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnAdvExit.Location = New System.Drawing.Point(248, 377)
        Me.BtnAdvExit.Name = "BtnAdvExit"
        Me.BtnAdvExit.Size = New System.Drawing.Size(99, 41)
        Me.BtnAdvExit.TabIndex = 57
        Me.BtnAdvExit.Text = "Close"
        Me.BtnAdvExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnAdvExit.UseVisualStyleBackColor = False
        '
        'BtnAdvsave
        '
        Me.BtnAdvsave.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnAdvsave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnAdvsave.CausesValidation = False
        Me.BtnAdvsave.Font = New System.Drawing.Font("Book Antiqua", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.BtnAdvsave.ForeColor = System.Drawing.Color.White
        Me.BtnAdvsave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnAdvsave.Location = New System.Drawing.Point(142, 377)
        Me.BtnAdvsave.Name = "BtnAdvsave"
        Me.BtnAdvsave.Size = New System.Drawing.Size(99, 41)
        Me.BtnAdvsave.TabIndex = 56
        Me.BtnAdvsave.Text = "Save"
        Me.BtnAdvsave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnAdvsave.UseVisualStyleBackColor = False
        '
        'Lbladvbill
        '
        Me.Lbladvbill.AutoSize = True
        Me.Lbladvbill.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbladvbill.ForeColor = System.Drawing.Color.Black
        Me.Lbladvbill.Location = New System.Drawing.Point(11, 390)
        Me.Lbladvbill.Name = "Lbladvbill"
        Me.Lbladvbill.Size = New System.Drawing.Size(32, 16)
        Me.Lbladvbill.TabIndex = 54
        Me.Lbladvbill.Text = "slno"
        Me.Lbladvbill.Visible = False
        '
        'LblBilladjust
        '
        Me.LblBilladjust.BackColor = System.Drawing.Color.AliceBlue
        Me.LblBilladjust.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblBilladjust.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBilladjust.Location = New System.Drawing.Point(341, 343)
        Me.LblBilladjust.Name = "LblBilladjust"
        Me.LblBilladjust.Size = New System.Drawing.Size(112, 23)
        Me.LblBilladjust.TabIndex = 53
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(164, 343)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 16)
        Me.Label10.TabIndex = 52
        Me.Label10.Text = "Balance:"
        '
        'LblBillbal
        '
        Me.LblBillbal.BackColor = System.Drawing.Color.AliceBlue
        Me.LblBillbal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblBillbal.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBillbal.Location = New System.Drawing.Point(229, 343)
        Me.LblBillbal.Name = "LblBillbal"
        Me.LblBillbal.Size = New System.Drawing.Size(108, 23)
        Me.LblBillbal.TabIndex = 51
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(6, 343)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(39, 16)
        Me.Label11.TabIndex = 50
        Me.Label11.Text = "Total:"
        '
        'LblBillamt
        '
        Me.LblBillamt.BackColor = System.Drawing.Color.AliceBlue
        Me.LblBillamt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblBillamt.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBillamt.Location = New System.Drawing.Point(49, 343)
        Me.LblBillamt.Name = "LblBillamt"
        Me.LblBillamt.Size = New System.Drawing.Size(109, 23)
        Me.LblBillamt.TabIndex = 32
        '
        'DgvAdv
        '
        Me.DgvAdv.AllowUserToAddRows = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.AliceBlue
        Me.DgvAdv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.DgvAdv.BackgroundColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvAdv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DgvAdv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvAdv.Location = New System.Drawing.Point(6, 19)
        Me.DgvAdv.Name = "DgvAdv"
        Me.DgvAdv.RowHeadersVisible = False
        Me.DgvAdv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgvAdv.Size = New System.Drawing.Size(452, 321)
        Me.DgvAdv.TabIndex = 5
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label12.Location = New System.Drawing.Point(241, 198)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(0, 19)
        Me.Label12.TabIndex = 30
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblBr
        '
        Me.LblBr.AutoSize = True
        Me.LblBr.BackColor = System.Drawing.Color.White
        Me.LblBr.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBr.ForeColor = System.Drawing.Color.Black
        Me.LblBr.Location = New System.Drawing.Point(289, 27)
        Me.LblBr.Name = "LblBr"
        Me.LblBr.Size = New System.Drawing.Size(50, 17)
        Me.LblBr.TabIndex = 29
        Me.LblBr.Text = "Branch"
        Me.LblBr.Visible = False
        '
        'dtpdt
        '
        Me.dtpdt.CalendarFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpdt.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.dtpdt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpdt.Location = New System.Drawing.Point(809, 19)
        Me.dtpdt.Name = "dtpdt"
        Me.dtpdt.Size = New System.Drawing.Size(115, 23)
        Me.dtpdt.TabIndex = 3
        '
        'TxtBc
        '
        Me.TxtBc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBc.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtBc.Location = New System.Drawing.Point(384, 22)
        Me.TxtBc.MaxLength = 3
        Me.TxtBc.Name = "TxtBc"
        Me.TxtBc.Size = New System.Drawing.Size(95, 23)
        Me.TxtBc.TabIndex = 1
        Me.TxtBc.Visible = False
        '
        'LblCabank
        '
        Me.LblCabank.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCabank.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblCabank.Location = New System.Drawing.Point(229, 53)
        Me.LblCabank.Name = "LblCabank"
        Me.LblCabank.ReadOnly = True
        Me.LblCabank.Size = New System.Drawing.Size(244, 23)
        Me.LblCabank.TabIndex = 5
        Me.LblCabank.TabStop = False
        '
        'TxtRem
        '
        Me.TxtRem.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtRem.Location = New System.Drawing.Point(536, 51)
        Me.TxtRem.MaxLength = 100
        Me.TxtRem.Name = "TxtRem"
        Me.TxtRem.Size = New System.Drawing.Size(509, 23)
        Me.TxtRem.TabIndex = 6
        '
        'Lblseqno
        '
        Me.Lblseqno.AutoSize = True
        Me.Lblseqno.BackColor = System.Drawing.Color.White
        Me.Lblseqno.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblseqno.ForeColor = System.Drawing.Color.Black
        Me.Lblseqno.Location = New System.Drawing.Point(763, 369)
        Me.Lblseqno.Name = "Lblseqno"
        Me.Lblseqno.Size = New System.Drawing.Size(37, 17)
        Me.Lblseqno.TabIndex = 29
        Me.Lblseqno.Text = "Total"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(624, 374)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 17)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "Narration"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(480, 55)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 17)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "Remarks"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(737, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 17)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Date"
        '
        'TxtCode
        '
        Me.TxtCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCode.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtCode.Location = New System.Drawing.Point(130, 53)
        Me.TxtCode.MaxLength = 15
        Me.TxtCode.Name = "TxtCode"
        Me.TxtCode.Size = New System.Drawing.Size(95, 23)
        Me.TxtCode.TabIndex = 4
        '
        'ErrMsg
        '
        Me.ErrMsg.ContainerControl = Me
        '
        'FraCol
        '
        Me.FraCol.BackColor = System.Drawing.Color.White
        Me.FraCol.Controls.Add(Me.BtnAdv)
        Me.FraCol.Controls.Add(Me.Lblslno)
        Me.FraCol.Controls.Add(Me.LblAdj)
        Me.FraCol.Controls.Add(Me.Label4)
        Me.FraCol.Controls.Add(Me.LblBal)
        Me.FraCol.Controls.Add(Me.Label6)
        Me.FraCol.Controls.Add(Me.LblCol)
        Me.FraCol.Controls.Add(Me.ColGrid)
        Me.FraCol.Controls.Add(Me.Label9)
        Me.FraCol.Location = New System.Drawing.Point(253, 53)
        Me.FraCol.Name = "FraCol"
        Me.FraCol.Size = New System.Drawing.Size(789, 302)
        Me.FraCol.TabIndex = 268
        Me.FraCol.TabStop = False
        Me.FraCol.Visible = False
        '
        'BtnAdv
        '
        Me.BtnAdv.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnAdv.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnAdv.CausesValidation = False
        Me.BtnAdv.Font = New System.Drawing.Font("Book Antiqua", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.BtnAdv.ForeColor = System.Drawing.Color.White
        Me.BtnAdv.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnAdv.Location = New System.Drawing.Point(217, 301)
        Me.BtnAdv.Name = "BtnAdv"
        Me.BtnAdv.Size = New System.Drawing.Size(149, 41)
        Me.BtnAdv.TabIndex = 56
        Me.BtnAdv.Text = "Adv.Adjust"
        Me.BtnAdv.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnAdv.UseVisualStyleBackColor = False
        Me.BtnAdv.Visible = False
        '
        'Lblslno
        '
        Me.Lblslno.AutoSize = True
        Me.Lblslno.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblslno.ForeColor = System.Drawing.Color.Black
        Me.Lblslno.Location = New System.Drawing.Point(60, 301)
        Me.Lblslno.Name = "Lblslno"
        Me.Lblslno.Size = New System.Drawing.Size(32, 16)
        Me.Lblslno.TabIndex = 54
        Me.Lblslno.Text = "slno"
        Me.Lblslno.Visible = False
        '
        'LblAdj
        '
        Me.LblAdj.BackColor = System.Drawing.Color.AliceBlue
        Me.LblAdj.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblAdj.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAdj.Location = New System.Drawing.Point(352, 263)
        Me.LblAdj.Name = "LblAdj"
        Me.LblAdj.Size = New System.Drawing.Size(112, 23)
        Me.LblAdj.TabIndex = 53
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(173, 263)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 16)
        Me.Label4.TabIndex = 52
        Me.Label4.Text = "Balance:"
        '
        'LblBal
        '
        Me.LblBal.BackColor = System.Drawing.Color.AliceBlue
        Me.LblBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblBal.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBal.Location = New System.Drawing.Point(238, 263)
        Me.LblBal.Name = "LblBal"
        Me.LblBal.Size = New System.Drawing.Size(108, 23)
        Me.LblBal.TabIndex = 51
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(11, 263)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 16)
        Me.Label6.TabIndex = 50
        Me.Label6.Text = "Total:"
        '
        'LblCol
        '
        Me.LblCol.BackColor = System.Drawing.Color.AliceBlue
        Me.LblCol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCol.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCol.Location = New System.Drawing.Point(55, 263)
        Me.LblCol.Name = "LblCol"
        Me.LblCol.Size = New System.Drawing.Size(112, 23)
        Me.LblCol.TabIndex = 32
        '
        'ColGrid
        '
        Me.ColGrid.AllowUserToAddRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.AliceBlue
        Me.ColGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.ColGrid.BackgroundColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.ColGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ColGrid.Location = New System.Drawing.Point(14, 19)
        Me.ColGrid.Name = "ColGrid"
        Me.ColGrid.RowHeadersVisible = False
        Me.ColGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.ColGrid.Size = New System.Drawing.Size(762, 237)
        Me.ColGrid.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label9.Location = New System.Drawing.Point(241, 198)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(0, 19)
        Me.Label9.TabIndex = 30
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DbService1
        '
        Me.DbService1.Url = "http://localhost:64461/WebService.asmx"
        Me.DbService1.UseDefaultCredentials = True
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
        Me.PnlHeader.Size = New System.Drawing.Size(1083, 19)
        Me.PnlHeader.TabIndex = 270
        '
        'BtnHeaderClose
        '
        Me.BtnHeaderClose.BackColor = System.Drawing.Color.Maroon
        Me.BtnHeaderClose.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnHeaderClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHeaderClose.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnHeaderClose.ForeColor = System.Drawing.Color.Black
        Me.BtnHeaderClose.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnHeaderClose.Location = New System.Drawing.Point(1048, 2)
        Me.BtnHeaderClose.Name = "BtnHeaderClose"
        Me.BtnHeaderClose.Size = New System.Drawing.Size(23, 14)
        Me.BtnHeaderClose.TabIndex = 33
        Me.BtnHeaderClose.TabStop = False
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
        Me.BtnHeaderMax.Location = New System.Drawing.Point(1019, 2)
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
        Me.BtnHeaderMin.Location = New System.Drawing.Point(990, 2)
        Me.BtnHeaderMin.Name = "BtnHeaderMin"
        Me.BtnHeaderMin.Size = New System.Drawing.Size(23, 14)
        Me.BtnHeaderMin.TabIndex = 32
        Me.BtnHeaderMin.TabStop = False
        Me.BtnHeaderMin.UseVisualStyleBackColor = False
        '
        'Contravou
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(1083, 600)
        Me.Controls.Add(Me.PnlHeader)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Framain)
        Me.Controls.Add(Me.FraCol)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "Contravou"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Contra Voucher"
        Me.Framain.ResumeLayout(False)
        Me.Framain.PerformLayout()
        CType(Me.KtFlex1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frasave.ResumeLayout(False)
        Me.FraAdv.ResumeLayout(False)
        Me.FraAdv.PerformLayout()
        CType(Me.DgvAdv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrMsg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraCol.ResumeLayout(False)
        Me.FraCol.PerformLayout()
        CType(Me.ColGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlHeader.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
