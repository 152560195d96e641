Namespace allaNia
Partial Class BRPdcOutZENNOMEX
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BRPdcOutZENNOMEX))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Txtvou = New System.Windows.Forms.TextBox()
        Me.LblBc = New System.Windows.Forms.TextBox()
        Me.TxtNar = New System.Windows.Forms.TextBox()
        Me.LblTotal = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Framain = New System.Windows.Forms.Panel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Lblrep = New System.Windows.Forms.TextBox()
        Me.TxtRc = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtAmt = New System.Windows.Forms.TextBox()
        Me.LblDrTotal = New System.Windows.Forms.TextBox()
        Me.Lblgridbal = New System.Windows.Forms.Label()
        Me.ChkBalanc = New System.Windows.Forms.CheckBox()
        Me.LblCashbal = New System.Windows.Forms.TextBox()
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
        Me.FraOut = New System.Windows.Forms.GroupBox()
        Me.CmdOok = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.LblColTot2 = New System.Windows.Forms.Label()
        Me.DgvOut = New System.Windows.Forms.DataGridView()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Framain.SuspendLayout()
        CType(Me.KtFlex1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frasave.SuspendLayout()
        Me.FraAdv.SuspendLayout()
        CType(Me.DgvAdv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrMsg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraCol.SuspendLayout()
        CType(Me.ColGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlHeader.SuspendLayout()
        Me.FraOut.SuspendLayout()
        CType(Me.DgvOut, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Label1.Size = New System.Drawing.Size(61, 16)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "PDC OUT"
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
        Me.TxtNar.Location = New System.Drawing.Point(36, 456)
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
        Me.LblTotal.Location = New System.Drawing.Point(710, 346)
        Me.LblTotal.Name = "LblTotal"
        Me.LblTotal.ReadOnly = True
        Me.LblTotal.Size = New System.Drawing.Size(107, 27)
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
        Me.Label13.Size = New System.Drawing.Size(80, 17)
        Me.Label13.TabIndex = 29
        Me.Label13.Text = "Cash / Bank"
        '
        'Framain
        '
        Me.Framain.BackColor = System.Drawing.Color.White
        Me.Framain.Controls.Add(Me.Label23)
        Me.Framain.Controls.Add(Me.Label15)
        Me.Framain.Controls.Add(Me.Lblrep)
        Me.Framain.Controls.Add(Me.TxtRc)
        Me.Framain.Controls.Add(Me.Label14)
        Me.Framain.Controls.Add(Me.TxtAmt)
        Me.Framain.Controls.Add(Me.LblDrTotal)
        Me.Framain.Controls.Add(Me.Lblgridbal)
        Me.Framain.Controls.Add(Me.ChkBalanc)
        Me.Framain.Controls.Add(Me.LblCashbal)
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
        Me.Framain.Location = New System.Drawing.Point(6, 53)
        Me.Framain.Name = "Framain"
        Me.Framain.Size = New System.Drawing.Size(1250, 541)
        Me.Framain.TabIndex = 35
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.White
        Me.Label23.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(35, 403)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(167, 17)
        Me.Label23.TabIndex = 287
        Me.Label23.Text = "Press F8 to adjust the bills"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.White
        Me.Label15.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(478, 84)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(52, 17)
        Me.Label15.TabIndex = 286
        Me.Label15.Text = "Coll. By"
        Me.Label15.Visible = False
        '
        'Lblrep
        '
        Me.Lblrep.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblrep.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Lblrep.Location = New System.Drawing.Point(638, 80)
        Me.Lblrep.Name = "Lblrep"
        Me.Lblrep.ReadOnly = True
        Me.Lblrep.Size = New System.Drawing.Size(286, 23)
        Me.Lblrep.TabIndex = 285
        Me.Lblrep.TabStop = False
        Me.Lblrep.Visible = False
        '
        'TxtRc
        '
        Me.TxtRc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtRc.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtRc.Location = New System.Drawing.Point(536, 80)
        Me.TxtRc.MaxLength = 15
        Me.TxtRc.Name = "TxtRc"
        Me.TxtRc.Size = New System.Drawing.Size(95, 23)
        Me.TxtRc.TabIndex = 9
        Me.TxtRc.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.White
        Me.Label14.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(1051, 52)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(58, 17)
        Me.Label14.TabIndex = 283
        Me.Label14.Text = "Amount"
        '
        'TxtAmt
        '
        Me.TxtAmt.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAmt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtAmt.Location = New System.Drawing.Point(1114, 49)
        Me.TxtAmt.Name = "TxtAmt"
        Me.TxtAmt.ReadOnly = True
        Me.TxtAmt.Size = New System.Drawing.Size(120, 23)
        Me.TxtAmt.TabIndex = 282
        Me.TxtAmt.TabStop = False
        '
        'LblDrTotal
        '
        Me.LblDrTotal.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDrTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblDrTotal.Location = New System.Drawing.Point(604, 346)
        Me.LblDrTotal.Name = "LblDrTotal"
        Me.LblDrTotal.ReadOnly = True
        Me.LblDrTotal.Size = New System.Drawing.Size(107, 27)
        Me.LblDrTotal.TabIndex = 281
        Me.LblDrTotal.TabStop = False
        Me.LblDrTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lblgridbal
        '
        Me.Lblgridbal.AutoSize = True
        Me.Lblgridbal.BackColor = System.Drawing.Color.White
        Me.Lblgridbal.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblgridbal.ForeColor = System.Drawing.Color.Black
        Me.Lblgridbal.Location = New System.Drawing.Point(104, 346)
        Me.Lblgridbal.Name = "Lblgridbal"
        Me.Lblgridbal.Size = New System.Drawing.Size(11, 17)
        Me.Lblgridbal.TabIndex = 280
        Me.Lblgridbal.Text = "."
        Me.Lblgridbal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Lblgridbal.Visible = False
        '
        'ChkBalanc
        '
        Me.ChkBalanc.AutoSize = True
        Me.ChkBalanc.Location = New System.Drawing.Point(33, 346)
        Me.ChkBalanc.Name = "ChkBalanc"
        Me.ChkBalanc.Size = New System.Drawing.Size(65, 17)
        Me.ChkBalanc.TabIndex = 279
        Me.ChkBalanc.Text = "Balance"
        Me.ChkBalanc.UseVisualStyleBackColor = True
        '
        'LblCashbal
        '
        Me.LblCashbal.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCashbal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblCashbal.Location = New System.Drawing.Point(229, 80)
        Me.LblCashbal.Name = "LblCashbal"
        Me.LblCashbal.ReadOnly = True
        Me.LblCashbal.Size = New System.Drawing.Size(243, 23)
        Me.LblCashbal.TabIndex = 278
        Me.LblCashbal.TabStop = False
        Me.LblCashbal.Visible = False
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
        '
        'KtFlex1
        '
        Me.KtFlex1.Enabled = True
        Me.KtFlex1.Location = New System.Drawing.Point(36, 109)
        Me.KtFlex1.Name = "KtFlex1"
        Me.KtFlex1.OcxState = CType(resources.GetObject("KtFlex1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.KtFlex1.Size = New System.Drawing.Size(1198, 225)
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
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.DgvAdv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvAdv.BackgroundColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvAdv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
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
        Me.dtpdt.RightToLeft = System.Windows.Forms.RightToLeft.No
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
        Me.TxtRem.Size = New System.Drawing.Size(190, 23)
        Me.TxtRem.TabIndex = 6
        '
        'Lblseqno
        '
        Me.Lblseqno.AutoSize = True
        Me.Lblseqno.BackColor = System.Drawing.Color.White
        Me.Lblseqno.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblseqno.ForeColor = System.Drawing.Color.Black
        Me.Lblseqno.Location = New System.Drawing.Point(503, 351)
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
        Me.Label5.Location = New System.Drawing.Point(35, 436)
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
        Me.FraCol.Location = New System.Drawing.Point(275, 108)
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
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.AliceBlue
        Me.ColGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.ColGrid.BackgroundColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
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
        Me.PnlHeader.Size = New System.Drawing.Size(1268, 19)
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
        Me.BtnHeaderClose.Location = New System.Drawing.Point(1226, 3)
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
        Me.BtnHeaderMax.Location = New System.Drawing.Point(1197, 3)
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
        Me.BtnHeaderMin.Location = New System.Drawing.Point(1168, 3)
        Me.BtnHeaderMin.Name = "BtnHeaderMin"
        Me.BtnHeaderMin.Size = New System.Drawing.Size(23, 14)
        Me.BtnHeaderMin.TabIndex = 32
        Me.BtnHeaderMin.TabStop = False
        Me.BtnHeaderMin.UseVisualStyleBackColor = False
        '
        'FraOut
        '
        Me.FraOut.BackColor = System.Drawing.Color.White
        Me.FraOut.Controls.Add(Me.CmdOok)
        Me.FraOut.Controls.Add(Me.Label16)
        Me.FraOut.Controls.Add(Me.Label17)
        Me.FraOut.Controls.Add(Me.Label18)
        Me.FraOut.Controls.Add(Me.Label19)
        Me.FraOut.Controls.Add(Me.Label20)
        Me.FraOut.Controls.Add(Me.LblColTot2)
        Me.FraOut.Controls.Add(Me.DgvOut)
        Me.FraOut.Controls.Add(Me.Label22)
        Me.FraOut.Location = New System.Drawing.Point(15, 59)
        Me.FraOut.Name = "FraOut"
        Me.FraOut.Size = New System.Drawing.Size(679, 418)
        Me.FraOut.TabIndex = 271
        Me.FraOut.TabStop = False
        Me.FraOut.Visible = False
        '
        'CmdOok
        '
        Me.CmdOok.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.CmdOok.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdOok.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.CmdOok.Font = New System.Drawing.Font("Book Antiqua", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.CmdOok.ForeColor = System.Drawing.Color.White
        Me.CmdOok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdOok.Location = New System.Drawing.Point(479, 346)
        Me.CmdOok.Name = "CmdOok"
        Me.CmdOok.Size = New System.Drawing.Size(83, 42)
        Me.CmdOok.TabIndex = 55
        Me.CmdOok.Text = "&Ok"
        Me.CmdOok.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(60, 390)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(32, 16)
        Me.Label16.TabIndex = 54
        Me.Label16.Text = "slno"
        Me.Label16.Visible = False
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.AliceBlue
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(352, 352)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(112, 23)
        Me.Label17.TabIndex = 53
        Me.Label17.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(173, 352)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(59, 16)
        Me.Label18.TabIndex = 52
        Me.Label18.Text = "Balance:"
        Me.Label18.Visible = False
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.AliceBlue
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(238, 351)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(108, 23)
        Me.Label19.TabIndex = 51
        Me.Label19.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(11, 350)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(39, 16)
        Me.Label20.TabIndex = 50
        Me.Label20.Text = "Total:"
        '
        'LblColTot2
        '
        Me.LblColTot2.BackColor = System.Drawing.Color.AliceBlue
        Me.LblColTot2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblColTot2.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblColTot2.Location = New System.Drawing.Point(55, 349)
        Me.LblColTot2.Name = "LblColTot2"
        Me.LblColTot2.Size = New System.Drawing.Size(112, 23)
        Me.LblColTot2.TabIndex = 32
        '
        'DgvOut
        '
        Me.DgvOut.AllowUserToAddRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.AliceBlue
        Me.DgvOut.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DgvOut.BackgroundColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvOut.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DgvOut.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvOut.Location = New System.Drawing.Point(6, 19)
        Me.DgvOut.Name = "DgvOut"
        Me.DgvOut.RowHeadersVisible = False
        Me.DgvOut.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgvOut.Size = New System.Drawing.Size(658, 321)
        Me.DgvOut.TabIndex = 5
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label22.Location = New System.Drawing.Point(241, 198)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(0, 19)
        Me.Label22.TabIndex = 30
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BRPdcOutZENNOMEX
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(1268, 599)
        Me.Controls.Add(Me.FraOut)
        Me.Controls.Add(Me.PnlHeader)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Framain)
        Me.Controls.Add(Me.FraCol)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "BRPdcOutZENNOMEX"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Payment Voucher"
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
        Me.FraOut.ResumeLayout(False)
        Me.FraOut.PerformLayout()
        CType(Me.DgvOut, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
