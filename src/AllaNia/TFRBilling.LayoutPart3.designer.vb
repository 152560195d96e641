Namespace allaNia
Partial Class TFRBilling
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TFRBilling))
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        FraRedeem.Location = New System.Drawing.Point(26, 189)
        FraRedeem.Name = "FraRedeem"
        FraRedeem.Size = New System.Drawing.Size(190, 66)
        FraRedeem.TabIndex = 141
        FraRedeem.TabStop = False
        FraRedeem.Text = "Scan/Redeem Voucher NO"
        FraRedeem.Visible = False
        '
        'TxtRedeem
        '
        TxtRedeem.BackColor = System.Drawing.Color.White
        TxtRedeem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TxtRedeem.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtRedeem.ForeColor = System.Drawing.Color.RoyalBlue
        TxtRedeem.Location = New System.Drawing.Point(21, 20)
        TxtRedeem.MaxLength = 0
        TxtRedeem.Name = "TxtRedeem"
        TxtRedeem.Size = New System.Drawing.Size(148, 27)
        TxtRedeem.TabIndex = 126
        '
        'BtnRedeem
        '
        BtnRedeem.BackColor = System.Drawing.Color.SteelBlue
        BtnRedeem.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        BtnRedeem.ForeColor = System.Drawing.Color.White
        BtnRedeem.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        BtnRedeem.Location = New System.Drawing.Point(156, 354)
        BtnRedeem.Name = "BtnRedeem"
        BtnRedeem.Size = New System.Drawing.Size(74, 57)
        BtnRedeem.TabIndex = 140
        BtnRedeem.Text = "Alt+F10 Point"
        BtnRedeem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        BtnRedeem.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Label13.AutoSize = True
        Label13.BackColor = System.Drawing.Color.Transparent
        Label13.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(10, Byte), Integer))
        Label13.Location = New System.Drawing.Point(265, 193)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(56, 19)
        Label13.TabIndex = 139
        Label13.Text = "Return"
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'FraSr
        '
        FraSr.BackColor = System.Drawing.Color.Transparent
        FraSr.Controls.Add(TxtCrno)
        FraSr.Location = New System.Drawing.Point(26, 261)
        FraSr.Name = "FraSr"
        FraSr.Size = New System.Drawing.Size(190, 66)
        FraSr.TabIndex = 137
        FraSr.TabStop = False
        FraSr.Text = "Scan/Return No."
        FraSr.Visible = False
        '
        'TxtCrno
        '
        TxtCrno.BackColor = System.Drawing.Color.White
        TxtCrno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TxtCrno.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtCrno.ForeColor = System.Drawing.Color.RoyalBlue
        TxtCrno.Location = New System.Drawing.Point(21, 20)
        TxtCrno.MaxLength = 0
        TxtCrno.Name = "TxtCrno"
        TxtCrno.Size = New System.Drawing.Size(148, 27)
        TxtCrno.TabIndex = 127
        '
        'CmdSr
        '
        CmdSr.BackColor = System.Drawing.Color.SteelBlue
        CmdSr.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CmdSr.ForeColor = System.Drawing.Color.White
        CmdSr.Image = CType(resources.GetObject("CmdSr.Image"), System.Drawing.Image)
        CmdSr.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        CmdSr.Location = New System.Drawing.Point(245, 354)
        CmdSr.Name = "CmdSr"
        CmdSr.Size = New System.Drawing.Size(74, 57)
        CmdSr.TabIndex = 136
        CmdSr.Text = "F10 SR"
        CmdSr.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        CmdSr.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Label6.AutoSize = True
        Label6.BackColor = System.Drawing.Color.Transparent
        Label6.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(10, Byte), Integer))
        Label6.Location = New System.Drawing.Point(281, 284)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(43, 19)
        Label6.TabIndex = 130
        Label6.Text = "Total"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblColtot
        '
        LblColtot.BackColor = System.Drawing.Color.White
        LblColtot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        LblColtot.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblColtot.Location = New System.Drawing.Point(332, 288)
        LblColtot.Name = "LblColtot"
        LblColtot.Size = New System.Drawing.Size(147, 26)
        LblColtot.TabIndex = 129
        LblColtot.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.BackColor = System.Drawing.Color.Transparent
        Label2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.DimGray
        Label2.Location = New System.Drawing.Point(234, 15)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(90, 19)
        Label2.TabIndex = 128
        Label2.Text = "Bill Amount"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblBIllamt
        '
        LblBIllamt.BackColor = System.Drawing.Color.White
        LblBIllamt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        LblBIllamt.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblBIllamt.Location = New System.Drawing.Point(332, 11)
        LblBIllamt.Name = "LblBIllamt"
        LblBIllamt.Size = New System.Drawing.Size(144, 26)
        LblBIllamt.TabIndex = 127
        LblBIllamt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbCurrency
        '
        CmbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CmbCurrency.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CmbCurrency.ForeColor = System.Drawing.Color.MidnightBlue
        CmbCurrency.FormattingEnabled = True
        CmbCurrency.Items.AddRange(New Object() {"Credit Card", "Cash", "Insurance", "Branch", "Credit Customer", "Performa"})
        CmbCurrency.Location = New System.Drawing.Point(353, 10)
        CmbCurrency.Name = "CmbCurrency"
        CmbCurrency.Size = New System.Drawing.Size(177, 27)
        CmbCurrency.TabIndex = 123
        CmbCurrency.TabStop = False
        '
        'BtnCashOk
        '
        BtnCashOk.BackColor = System.Drawing.Color.SteelBlue
        BtnCashOk.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        BtnCashOk.ForeColor = System.Drawing.Color.White
        BtnCashOk.Image = CType(resources.GetObject("BtnCashOk.Image"), System.Drawing.Image)
        BtnCashOk.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        BtnCashOk.Location = New System.Drawing.Point(342, 354)
        BtnCashOk.Name = "BtnCashOk"
        BtnCashOk.Size = New System.Drawing.Size(74, 57)
        BtnCashOk.TabIndex = 128
        BtnCashOk.Text = "F2 Print"
        BtnCashOk.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        BtnCashOk.UseVisualStyleBackColor = False
        '
        'BtnCashExit
        '
        BtnCashExit.BackColor = System.Drawing.Color.SteelBlue
        BtnCashExit.CausesValidation = False
        BtnCashExit.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        BtnCashExit.ForeColor = System.Drawing.Color.White
        BtnCashExit.Image = CType(resources.GetObject("BtnCashExit.Image"), System.Drawing.Image)
        BtnCashExit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        BtnCashExit.Location = New System.Drawing.Point(435, 354)
        BtnCashExit.Name = "BtnCashExit"
        BtnCashExit.Size = New System.Drawing.Size(74, 57)
        BtnCashExit.TabIndex = 129
        BtnCashExit.TabStop = False
        BtnCashExit.Text = "&Close"
        BtnCashExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        BtnCashExit.UseVisualStyleBackColor = False
        '
        'Label30
        '
        Label30.AutoSize = True
        Label30.BackColor = System.Drawing.Color.Transparent
        Label30.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(10, Byte), Integer))
        Label30.Location = New System.Drawing.Point(261, 311)
        Label30.Name = "Label30"
        Label30.Size = New System.Drawing.Size(66, 19)
        Label30.TabIndex = 125
        Label30.Text = "Balance "
        Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblBalancetopay
        '
        LblBalancetopay.BackColor = System.Drawing.Color.White
        LblBalancetopay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        LblBalancetopay.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblBalancetopay.Location = New System.Drawing.Point(333, 318)
        LblBalancetopay.Name = "LblBalancetopay"
        LblBalancetopay.Size = New System.Drawing.Size(146, 26)
        LblBalancetopay.TabIndex = 124
        LblBalancetopay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtCashPaid
        '
        TxtCashPaid.BackColor = System.Drawing.Color.White
        TxtCashPaid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TxtCashPaid.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TxtCashPaid.ForeColor = System.Drawing.Color.RoyalBlue
        TxtCashPaid.Location = New System.Drawing.Point(331, 254)
        TxtCashPaid.MaxLength = 0
        TxtCashPaid.Name = "TxtCashPaid"
        TxtCashPaid.Size = New System.Drawing.Size(148, 27)
        TxtCashPaid.TabIndex = 125
        TxtCashPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Label28.AutoSize = True
        Label28.BackColor = System.Drawing.Color.Transparent
        Label28.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(10, Byte), Integer))
        Label28.Location = New System.Drawing.Point(250, 250)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(74, 19)
        Label28.TabIndex = 123
        Label28.Text = "Cash Paid"
        Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FraHd
        '
        FraHd.BackColor = System.Drawing.Color.LightSteelBlue
        FraHd.BackColor2 = System.Drawing.Color.White
        FraHd.BorderBottom = System.Drawing.Color.Black
        FraHd.BorderLeft = System.Drawing.Color.Black
        FraHd.BorderRight = System.Drawing.Color.Black
        FraHd.BorderTop = System.Drawing.Color.White
        FraHd.Controls.Add(Label14)
        FraHd.Controls.Add(LblNmHd)
        FraHd.Controls.Add(Label4)
        FraHd.Controls.Add(TxtHdBillno)
        FraHd.Controls.Add(LblSodamtHd)
        FraHd.Controls.Add(TxtSodQtyHd)
        FraHd.Controls.Add(TxtSodRateHd)
        FraHd.Controls.Add(LblSodHd)
        FraHd.Controls.Add(TxtSodHd)
        FraHd.Controls.Add(Label18)
        FraHd.Controls.Add(LblColtotHd)
        FraHd.Controls.Add(Label20)
        FraHd.Controls.Add(LblHdAmount)
        FraHd.Controls.Add(DgvHd)
        FraHd.Controls.Add(CmdPrintHd)
        FraHd.Controls.Add(CmdCloseHd)
        FraHd.Controls.Add(Label22)
        FraHd.Controls.Add(LblBalancetopayHd)
        FraHd.Controls.Add(TxtCashPaidHd)
        FraHd.Controls.Add(Label24)
        FraHd.LinearGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        FraHd.Location = New System.Drawing.Point(91, 134)
        FraHd.Name = "FraHd"
        FraHd.Size = New System.Drawing.Size(542, 395)
        FraHd.TabIndex = 140
        FraHd.Visible = False
        '
        'Label14
        '
        Label14.AutoSize = True
        Label14.BackColor = System.Drawing.Color.Transparent
        Label14.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(10, Byte), Integer))
        Label14.Location = New System.Drawing.Point(5, 49)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(46, 19)
        Label14.TabIndex = 141
        Label14.Text = "Party"
        Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        '
        'Label4
        '
        Label4.AutoSize = True
        Label4.BackColor = System.Drawing.Color.Transparent
        Label4.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(10, Byte), Integer))
        Label4.Location = New System.Drawing.Point(4, 15)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(58, 19)
        Label4.TabIndex = 139
        Label4.Text = "Bill No."
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        '
        'LblSodamtHd
        '
        LblSodamtHd.BackColor = System.Drawing.Color.White
        LblSodamtHd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        LblSodamtHd.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblSodamtHd.Location = New System.Drawing.Point(374, 191)
        LblSodamtHd.Name = "LblSodamtHd"
        LblSodamtHd.Size = New System.Drawing.Size(105, 27)
        LblSodamtHd.TabIndex = 135
        LblSodamtHd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        '
        'LblSodHd
        '
        LblSodHd.BackColor = System.Drawing.Color.White
        LblSodHd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        LblSodHd.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblSodHd.Location = New System.Drawing.Point(94, 191)
        LblSodHd.Name = "LblSodHd"
        LblSodHd.Size = New System.Drawing.Size(148, 27)
        LblSodHd.TabIndex = 132
        LblSodHd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        '
        'Label18
        '
        Label18.AutoSize = True
        Label18.BackColor = System.Drawing.Color.Transparent
        Label18.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(10, Byte), Integer))
        Label18.Location = New System.Drawing.Point(281, 261)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(43, 19)
        Label18.TabIndex = 130
        Label18.Text = "Total"
        Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        '
        'Label20
        '
        Label20.AutoSize = True
        Label20.BackColor = System.Drawing.Color.Transparent
        Label20.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label20.ForeColor = System.Drawing.Color.DimGray
        Label20.Location = New System.Drawing.Point(234, 15)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(65, 19)
        Label20.TabIndex = 128
        Label20.Text = "Amount"
        Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        '
        'DgvHd
        '
        DgvHd.AllowUserToAddRows = False
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.AliceBlue
        DgvHd.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle20
        DgvHd.BackgroundColor = System.Drawing.Color.White
        DgvHd.CausesValidation = False
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DgvHd.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle21
        DgvHd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DgvHd.Location = New System.Drawing.Point(15, 82)
        DgvHd.Name = "DgvHd"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DgvHd.RowHeadersDefaultCellStyle = DataGridViewCellStyle22
        DgvHd.RowHeadersVisible = False
        DgvHd.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DgvHd.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        DgvHd.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        DgvHd.Size = New System.Drawing.Size(464, 113)
        DgvHd.TabIndex = 121
        '
        'CmdPrintHd
        '
        CmdPrintHd.BackColor = System.Drawing.Color.SteelBlue
        CmdPrintHd.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CmdPrintHd.ForeColor = System.Drawing.Color.White
        CmdPrintHd.Image = CType(resources.GetObject("CmdPrintHd.Image"), System.Drawing.Image)
        CmdPrintHd.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        CmdPrintHd.Location = New System.Drawing.Point(342, 321)
        CmdPrintHd.Name = "CmdPrintHd"
        CmdPrintHd.Size = New System.Drawing.Size(74, 57)
        CmdPrintHd.TabIndex = 146
        CmdPrintHd.Text = "Ok"
        CmdPrintHd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        CmdPrintHd.UseVisualStyleBackColor = False
        '
        'CmdCloseHd
        '
        CmdCloseHd.BackColor = System.Drawing.Color.SteelBlue
        CmdCloseHd.CausesValidation = False
        CmdCloseHd.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CmdCloseHd.ForeColor = System.Drawing.Color.White
        CmdCloseHd.Image = CType(resources.GetObject("CmdCloseHd.Image"), System.Drawing.Image)
        CmdCloseHd.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        CmdCloseHd.Location = New System.Drawing.Point(435, 321)
        CmdCloseHd.Name = "CmdCloseHd"
        CmdCloseHd.Size = New System.Drawing.Size(74, 57)
        CmdCloseHd.TabIndex = 147
        CmdCloseHd.Text = "&Close"
        CmdCloseHd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        CmdCloseHd.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Label22.AutoSize = True
        Label22.BackColor = System.Drawing.Color.Transparent
        Label22.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label22.ForeColor = System.Drawing.Color.DimGray
        Label22.Location = New System.Drawing.Point(261, 288)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(66, 19)
        Label22.TabIndex = 125
        Label22.Text = "Balance "
        Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        '
        'AltGrid
        '
        AltGrid.BackColor = System.Drawing.Color.LightSteelBlue
        AltGrid.BackColor2 = System.Drawing.Color.White
        AltGrid.BorderBottom = System.Drawing.Color.Black
        AltGrid.BorderLeft = System.Drawing.Color.Black
        AltGrid.BorderRight = System.Drawing.Color.Black
        AltGrid.BorderTop = System.Drawing.Color.Black
        AltGrid.Controls.Add(DgvItem)
        AltGrid.LinearGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        AltGrid.Location = New System.Drawing.Point(0, 167)
        AltGrid.Name = "AltGrid"
        AltGrid.Size = New System.Drawing.Size(1126, 312)
        AltGrid.TabIndex = 15
        '
        'DgvItem
        '
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.AliceBlue
        DgvItem.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle17
        DgvItem.BackgroundColor = System.Drawing.Color.White
        DgvItem.CausesValidation = False
        DgvItem.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DgvItem.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        DgvItem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DgvItem.Location = New System.Drawing.Point(5, 2)
        DgvItem.Name = "DgvItem"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DgvItem.RowHeadersDefaultCellStyle = DataGridViewCellStyle19
        DgvItem.RowHeadersVisible = False
        DgvItem.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DgvItem.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        DgvItem.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        DgvItem.Size = New System.Drawing.Size(1114, 286)
        DgvItem.TabIndex = 15
        '
        'CyvivioPanel2
        '
        CyvivioPanel2.BackColor = System.Drawing.Color.LightSteelBlue
        CyvivioPanel2.BackColor2 = System.Drawing.Color.White
        CyvivioPanel2.BorderBottom = System.Drawing.Color.Black
        CyvivioPanel2.BorderLeft = System.Drawing.Color.Black
        CyvivioPanel2.BorderRight = System.Drawing.Color.Gold
        CyvivioPanel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        CyvivioPanel2.BorderTop = System.Drawing.Color.Black
        CyvivioPanel2.Controls.Add(Altbot)
        CyvivioPanel2.LinearGradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        CyvivioPanel2.Location = New System.Drawing.Point(-6, 331)
        CyvivioPanel2.Name = "CyvivioPanel2"
        CyvivioPanel2.Size = New System.Drawing.Size(1132, 249)
        CyvivioPanel2.TabIndex = 2
        '
        'Altbot
        '
        Altbot.BackColor = System.Drawing.Color.Transparent
        Altbot.Controls.Add(Label39)
        Altbot.Controls.Add(lblOffer)
        Altbot.Controls.Add(ChkPrint)
        Altbot.Controls.Add(LblDnet)
        Altbot.Controls.Add(BtnHd)
        Altbot.Controls.Add(CmdSrpay)
        Altbot.Controls.Add(CmdCust)
        Altbot.Controls.Add(Lbl)
        Altbot.Controls.Add(LblTax)
        Altbot.Controls.Add(BtnCancel)
        Altbot.Controls.Add(BtnCopy)
        Altbot.Controls.Add(BtnPrint)
        Altbot.Controls.Add(BtnUpdate)
        Altbot.Controls.Add(btnexit)
        Altbot.Controls.Add(Btnsave)
        Altbot.Controls.Add(Label11)
        Altbot.Controls.Add(LblNet)
        Altbot.Controls.Add(Label12)
        Altbot.Controls.Add(LblDis)
        Altbot.Controls.Add(Label3)
        Altbot.Controls.Add(LblTot)
        Altbot.Controls.Add(LblError)
        Altbot.Controls.Add(BtnCost)
        Altbot.Location = New System.Drawing.Point(3, 142)
        Altbot.Name = "Altbot"
        Altbot.Size = New System.Drawing.Size(1124, 116)
        Altbot.TabIndex = 20
        Altbot.TabStop = False
        '
        'Label39
        '
        Label39.AutoSize = True
        Label39.BackColor = System.Drawing.Color.Transparent
        Label39.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label39.ForeColor = System.Drawing.Color.DimGray
        Label39.Location = New System.Drawing.Point(703, 19)
        Label39.Name = "Label39"
        Label39.Size = New System.Drawing.Size(36, 15)
        Label39.TabIndex = 143
        Label39.Text = "Offer"
        Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Label39.Visible = False
        '
        'lblOffer
        '
        lblOffer.BackColor = System.Drawing.Color.White
        lblOffer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        lblOffer.Location = New System.Drawing.Point(745, 15)
        lblOffer.Name = "lblOffer"
        lblOffer.Size = New System.Drawing.Size(135, 22)
        lblOffer.TabIndex = 142
        lblOffer.TextAlign = System.Drawing.ContentAlignment.TopRight
        lblOffer.Visible = False
        '
        'ChkPrint
        '
        ChkPrint.AutoSize = True
        ChkPrint.Checked = True
        ChkPrint.CheckState = System.Windows.Forms.CheckState.Checked
        ChkPrint.Location = New System.Drawing.Point(917, 85)
        ChkPrint.Name = "ChkPrint"
        ChkPrint.Size = New System.Drawing.Size(47, 17)
        ChkPrint.TabIndex = 141
        ChkPrint.Text = "Print"
        ChkPrint.UseVisualStyleBackColor = True
        '
        'LblDnet
        '
        LblDnet.AutoSize = True
        LblDnet.BackColor = System.Drawing.Color.Transparent
        LblDnet.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblDnet.ForeColor = System.Drawing.Color.MidnightBlue
        LblDnet.Location = New System.Drawing.Point(929, 52)
        LblDnet.Name = "LblDnet"
        LblDnet.Size = New System.Drawing.Size(0, 37)
        LblDnet.TabIndex = 140
        LblDnet.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnHd
        '
        BtnHd.BackColor = System.Drawing.Color.SteelBlue
        BtnHd.CausesValidation = False
        BtnHd.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        BtnHd.ForeColor = System.Drawing.Color.White
        BtnHd.Image = CType(resources.GetObject("BtnHd.Image"), System.Drawing.Image)
        BtnHd.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        BtnHd.Location = New System.Drawing.Point(731, 49)
        BtnHd.Name = "BtnHd"
        BtnHd.Size = New System.Drawing.Size(85, 56)
        BtnHd.TabIndex = 138
        BtnHd.TabStop = False
        BtnHd.Text = "AltF12 Home Deliv"
        BtnHd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        BtnHd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        BtnHd.UseVisualStyleBackColor = False
        BtnHd.Visible = False
        '
        'CmdSrpay
        '
        CmdSrpay.BackColor = System.Drawing.Color.SteelBlue
        CmdSrpay.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CmdSrpay.ForeColor = System.Drawing.Color.White
        CmdSrpay.Image = CType(resources.GetObject("CmdSrpay.Image"), System.Drawing.Image)
        CmdSrpay.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        CmdSrpay.Location = New System.Drawing.Point(735, 49)
        CmdSrpay.Name = "CmdSrpay"
        CmdSrpay.Size = New System.Drawing.Size(85, 56)
        CmdSrpay.TabIndex = 137
        CmdSrpay.TabStop = False
        CmdSrpay.Text = "F11 SRPay"
        CmdSrpay.TextAlign = System.Drawing.ContentAlignment.BottomRight
        CmdSrpay.UseVisualStyleBackColor = False
        CmdSrpay.Visible = False
        '
        'CmdCust
        '
        CmdCust.BackColor = System.Drawing.Color.SteelBlue
        CmdCust.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CmdCust.ForeColor = System.Drawing.Color.White
        CmdCust.Image = CType(resources.GetObject("CmdCust.Image"), System.Drawing.Image)
        CmdCust.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        CmdCust.Location = New System.Drawing.Point(643, 49)
        CmdCust.Name = "CmdCust"
        CmdCust.Size = New System.Drawing.Size(85, 56)
        CmdCust.TabIndex = 126
        CmdCust.TabStop = False
        CmdCust.Text = "F9   Customer"
        CmdCust.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        CmdCust.UseVisualStyleBackColor = False
        CmdCust.Visible = False
        '
        'Lbl
        '
        Lbl.AutoSize = True
        Lbl.BackColor = System.Drawing.Color.Transparent
        Lbl.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Lbl.ForeColor = System.Drawing.Color.DimGray
        Lbl.Location = New System.Drawing.Point(520, 19)
        Lbl.Name = "Lbl"
        Lbl.Size = New System.Drawing.Size(24, 15)
        Lbl.TabIndex = 125
        Lbl.Text = "Tax"
        Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'BtnCancel
        '
        BtnCancel.BackColor = System.Drawing.Color.SteelBlue
        BtnCancel.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        BtnCancel.ForeColor = System.Drawing.Color.White
        BtnCancel.Image = CType(resources.GetObject("BtnCancel.Image"), System.Drawing.Image)
        BtnCancel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        BtnCancel.Location = New System.Drawing.Point(100, 51)
        BtnCancel.Name = "BtnCancel"
        BtnCancel.Size = New System.Drawing.Size(85, 56)
        BtnCancel.TabIndex = 115
        BtnCancel.TabStop = False
        BtnCancel.Text = "Canc&el"
        BtnCancel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        BtnCancel.UseVisualStyleBackColor = False
        '
        'BtnCopy
        '
        BtnCopy.BackColor = System.Drawing.Color.SteelBlue
        BtnCopy.CausesValidation = False
        BtnCopy.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        BtnCopy.ForeColor = System.Drawing.Color.White
        BtnCopy.Image = CType(resources.GetObject("BtnCopy.Image"), System.Drawing.Image)
        BtnCopy.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        BtnCopy.Location = New System.Drawing.Point(6, 50)
        BtnCopy.Name = "BtnCopy"
        BtnCopy.Size = New System.Drawing.Size(85, 56)
        BtnCopy.TabIndex = 112
        BtnCopy.TabStop = False
        BtnCopy.Text = "Bill Cop&y"
        BtnCopy.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        BtnCopy.UseVisualStyleBackColor = False
        '
        'BtnPrint
        '
        BtnPrint.BackColor = System.Drawing.Color.SteelBlue
        BtnPrint.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        BtnPrint.ForeColor = System.Drawing.Color.White
        BtnPrint.Image = CType(resources.GetObject("BtnPrint.Image"), System.Drawing.Image)
        BtnPrint.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        BtnPrint.Location = New System.Drawing.Point(370, 51)
        BtnPrint.Name = "BtnPrint"
        BtnPrint.Size = New System.Drawing.Size(85, 56)
        BtnPrint.TabIndex = 110
        BtnPrint.TabStop = False
        BtnPrint.Text = "F1 Print"
        BtnPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        BtnPrint.UseVisualStyleBackColor = False
        '
        'BtnUpdate
        '
        BtnUpdate.BackColor = System.Drawing.Color.SteelBlue
        BtnUpdate.CausesValidation = False
        BtnUpdate.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        BtnUpdate.ForeColor = System.Drawing.Color.White
        BtnUpdate.Image = CType(resources.GetObject("BtnUpdate.Image"), System.Drawing.Image)
        BtnUpdate.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        BtnUpdate.Location = New System.Drawing.Point(279, 51)
        BtnUpdate.Name = "BtnUpdate"
        BtnUpdate.Size = New System.Drawing.Size(85, 56)
        BtnUpdate.TabIndex = 109
        BtnUpdate.TabStop = False
        BtnUpdate.Text = "F6 &Recall"
        BtnUpdate.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        BtnUpdate.UseVisualStyleBackColor = False
        '
        'btnexit
        '
        btnexit.BackColor = System.Drawing.Color.SteelBlue
        btnexit.CausesValidation = False
        btnexit.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnexit.ForeColor = System.Drawing.Color.White
        btnexit.Image = CType(resources.GetObject("btnexit.Image"), System.Drawing.Image)
        btnexit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        btnexit.Location = New System.Drawing.Point(458, 50)
        btnexit.Name = "btnexit"
        btnexit.Size = New System.Drawing.Size(85, 56)
        btnexit.TabIndex = 108
        btnexit.TabStop = False
        btnexit.Text = "&Close"
        btnexit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        btnexit.UseVisualStyleBackColor = False
        '
        'Btnsave
        '
        Btnsave.BackColor = System.Drawing.Color.SteelBlue
        Btnsave.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Btnsave.ForeColor = System.Drawing.Color.White
        Btnsave.Image = CType(resources.GetObject("Btnsave.Image"), System.Drawing.Image)
        Btnsave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Btnsave.Location = New System.Drawing.Point(188, 51)
        Btnsave.Name = "Btnsave"
        Btnsave.Size = New System.Drawing.Size(85, 56)
        Btnsave.TabIndex = 106
        Btnsave.TabStop = False
        Btnsave.Text = "F4 &Hold"
        Btnsave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Btnsave.UseVisualStyleBackColor = False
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
        '
        'LblNet
        '
        LblNet.BackColor = System.Drawing.Color.White
        LblNet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        LblNet.Location = New System.Drawing.Point(932, 15)
        LblNet.Name = "LblNet"
        LblNet.Size = New System.Drawing.Size(186, 22)
        LblNet.TabIndex = 100
        LblNet.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Label12.AutoSize = True
        Label12.BackColor = System.Drawing.Color.Transparent
        Label12.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label12.ForeColor = System.Drawing.Color.DimGray
        Label12.Location = New System.Drawing.Point(255, 19)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(54, 15)
        Label12.TabIndex = 99
        Label12.Text = "Discount"
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblDis
        '
        LblDis.BackColor = System.Drawing.Color.White
        LblDis.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        LblDis.Location = New System.Drawing.Point(318, 15)
        LblDis.Name = "LblDis"
        LblDis.Size = New System.Drawing.Size(186, 22)
        LblDis.TabIndex = 98
        LblDis.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.BackColor = System.Drawing.Color.Transparent
        Label3.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.Color.DimGray
        Label3.Location = New System.Drawing.Point(18, 19)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(33, 15)
        Label3.TabIndex = 97
        Label3.Text = "Total"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblTot
        '
        LblTot.BackColor = System.Drawing.Color.White
        LblTot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        LblTot.Location = New System.Drawing.Point(60, 15)
        LblTot.Name = "LblTot"
        LblTot.Size = New System.Drawing.Size(186, 22)
        LblTot.TabIndex = 96
        LblTot.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LblError
        '
        LblError.AutoSize = True
        LblError.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LblError.ForeColor = System.Drawing.Color.Red
        ErrMsg.SetIconAlignment(LblError, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        LblError.Location = New System.Drawing.Point(623, 50)
        LblError.Name = "LblError"
        LblError.Size = New System.Drawing.Size(0, 19)
        LblError.TabIndex = 84
        '
        'BtnCost
        '
        BtnCost.BackColor = System.Drawing.Color.SteelBlue
        BtnCost.CausesValidation = False
        BtnCost.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        BtnCost.ForeColor = System.Drawing.Color.White
        BtnCost.Image = CType(resources.GetObject("BtnCost.Image"), System.Drawing.Image)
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
        '
        'AltTop
        '
        AltTop.BackColor = System.Drawing.Color.LightSteelBlue
        AltTop.BackColor2 = System.Drawing.Color.White
        AltTop.BorderBottom = System.Drawing.Color.Black
        AltTop.BorderLeft = System.Drawing.Color.Black
        AltTop.BorderRight = System.Drawing.Color.Gold
        AltTop.BorderTop = System.Drawing.Color.Black
        AltTop.Controls.Add(LblBranch)
        AltTop.Controls.Add(txtBranch)
        AltTop.Controls.Add(LblBranchCap)
        AltTop.Controls.Add(Label36)
        AltTop.Controls.Add(Label35)
        AltTop.Controls.Add(Txtamt)
        AltTop.Controls.Add(TxtTax)
        AltTop.Controls.Add(Label34)
        AltTop.Controls.Add(TxtIdisper)
        AltTop.Controls.Add(Label33)
        AltTop.Controls.Add(TxtMrp)
        AltTop.Controls.Add(Label29)
        AltTop.Controls.Add(Label27)
        AltTop.Controls.Add(Label26)
        AltTop.Controls.Add(LblSlno)
        AltTop.Controls.Add(TxtFrq)
        AltTop.Controls.Add(Label25)
        AltTop.Controls.Add(Label23)
        AltTop.Controls.Add(AltPayment)
        AltTop.Controls.Add(Label21)
        AltTop.Controls.Add(TxtDes)
    End Sub

End Class
End Namespace
