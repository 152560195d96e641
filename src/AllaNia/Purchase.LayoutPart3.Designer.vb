Namespace allaNia
Partial Class Purchase
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Purchase))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        '
        'DgBarcode
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgBarcode.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DgBarcode.RowHeadersVisible = False
        Me.DgBarcode.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgBarcode.Size = New System.Drawing.Size(905, 330)
        Me.DgBarcode.TabIndex = 52
        '
        'ChkMrp
        '
        Me.ChkMrp.AutoSize = True
        Me.ChkMrp.Location = New System.Drawing.Point(506, 355)
        Me.ChkMrp.Name = "ChkMrp"
        Me.ChkMrp.Size = New System.Drawing.Size(50, 17)
        Me.ChkMrp.TabIndex = 96
        Me.ChkMrp.Text = "MRP"
        Me.ChkMrp.UseVisualStyleBackColor = True
        '
        'BtnBarclose
        '
        Me.BtnBarclose.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnBarclose.CausesValidation = False
        Me.BtnBarclose.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBarclose.ForeColor = System.Drawing.Color.White
        Me.BtnBarclose.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnBarclose.Location = New System.Drawing.Point(700, 343)
        Me.BtnBarclose.Name = "BtnBarclose"
        Me.BtnBarclose.Size = New System.Drawing.Size(77, 38)
        Me.BtnBarclose.TabIndex = 51
        Me.BtnBarclose.Text = "&Close"
        Me.BtnBarclose.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnBarclose.UseVisualStyleBackColor = False
        '
        'BtnPrint
        '
        Me.BtnPrint.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnPrint.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPrint.ForeColor = System.Drawing.Color.White
        Me.BtnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnPrint.Location = New System.Drawing.Point(617, 343)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(77, 38)
        Me.BtnPrint.TabIndex = 50
        Me.BtnPrint.Text = "Done"
        Me.BtnPrint.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrint.UseVisualStyleBackColor = False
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
        'BtnHeaderClose
        '
        Me.BtnHeaderClose.BackColor = System.Drawing.Color.Maroon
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
        'AlpnlStock
        '
        Me.AlpnlStock.BackColor = System.Drawing.Color.White
        Me.AlpnlStock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AlpnlStock.Controls.Add(Me.Txtpac)
        Me.AlpnlStock.Controls.Add(Me.Label2)
        Me.AlpnlStock.Controls.Add(Me.LblCompany)
        Me.AlpnlStock.Controls.Add(Me.Lblcategory)
        Me.AlpnlStock.Controls.Add(Me.Lblgeneric)
        Me.AlpnlStock.Controls.Add(Me.BtnAddcom)
        Me.AlpnlStock.Controls.Add(Me.BtnAddsg)
        Me.AlpnlStock.Controls.Add(Me.BtnAddGm)
        Me.AlpnlStock.Controls.Add(Me.CmbDept)
        Me.AlpnlStock.Controls.Add(Me.Label3)
        Me.AlpnlStock.Controls.Add(Me.txtbarcode)
        Me.AlpnlStock.Controls.Add(Me.Label4)
        Me.AlpnlStock.Controls.Add(Me.Txtweight)
        Me.AlpnlStock.Controls.Add(Me.Label5)
        Me.AlpnlStock.Controls.Add(Me.TxtSerate)
        Me.AlpnlStock.Controls.Add(Me.Label27)
        Me.AlpnlStock.Controls.Add(Me.TxtGmrp)
        Me.AlpnlStock.Controls.Add(Me.Label6)
        Me.AlpnlStock.Controls.Add(Me.txtbyrate)
        Me.AlpnlStock.Controls.Add(Me.Label7)
        Me.AlpnlStock.Controls.Add(Me.TxtStper)
        Me.AlpnlStock.Controls.Add(Me.Label8)
        Me.AlpnlStock.Controls.Add(Me.TxtGptax)
        Me.AlpnlStock.Controls.Add(Me.Label9)
        Me.AlpnlStock.Controls.Add(Me.CmbSpac1)
        Me.AlpnlStock.Controls.Add(Me.Label10)
        Me.AlpnlStock.Controls.Add(Me.Btngensrch)
        Me.AlpnlStock.Controls.Add(Me.BtnCatSearch)
        Me.AlpnlStock.Controls.Add(Me.BtnComSearch)
        Me.AlpnlStock.Controls.Add(Me.txtname)
        Me.AlpnlStock.Controls.Add(Me.txtcategory)
        Me.AlpnlStock.Controls.Add(Me.txtgeneric)
        Me.AlpnlStock.Controls.Add(Me.txtcompany)
        Me.AlpnlStock.Controls.Add(Me.txtcode)
        Me.AlpnlStock.Controls.Add(Me.Label13)
        Me.AlpnlStock.Controls.Add(Me.Label33)
        Me.AlpnlStock.Controls.Add(Me.Label34)
        Me.AlpnlStock.Controls.Add(Me.Label35)
        Me.AlpnlStock.Controls.Add(Me.Label36)
        Me.AlpnlStock.Controls.Add(Me.BtnSclose)
        Me.AlpnlStock.Controls.Add(Me.BtnSsave)
        Me.AlpnlStock.Location = New System.Drawing.Point(143, 135)
        Me.AlpnlStock.Name = "AlpnlStock"
        Me.AlpnlStock.Size = New System.Drawing.Size(546, 476)
        Me.AlpnlStock.TabIndex = 42
        Me.AlpnlStock.Visible = False
        '
        'Txtpac
        '
        Me.Txtpac.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtpac.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtpac.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txtpac.Location = New System.Drawing.Point(82, 155)
        Me.Txtpac.MaxLength = 20
        Me.Txtpac.Name = "Txtpac"
        Me.Txtpac.Size = New System.Drawing.Size(102, 23)
        Me.Txtpac.TabIndex = 113
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(21, 160)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 16)
        Me.Label2.TabIndex = 144
        Me.Label2.Text = "Packing"
        '
        'LblCompany
        '
        Me.LblCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCompany.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCompany.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LblCompany.Location = New System.Drawing.Point(265, 129)
        Me.LblCompany.MaxLength = 30
        Me.LblCompany.Name = "LblCompany"
        Me.LblCompany.Size = New System.Drawing.Size(271, 23)
        Me.LblCompany.TabIndex = 114
        Me.LblCompany.TabStop = False
        '
        'Lblcategory
        '
        Me.Lblcategory.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lblcategory.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblcategory.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lblcategory.Location = New System.Drawing.Point(267, 101)
        Me.Lblcategory.MaxLength = 30
        Me.Lblcategory.Name = "Lblcategory"
        Me.Lblcategory.Size = New System.Drawing.Size(270, 23)
        Me.Lblcategory.TabIndex = 110
        Me.Lblcategory.TabStop = False
        '
        'Lblgeneric
        '
        Me.Lblgeneric.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lblgeneric.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblgeneric.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Lblgeneric.Location = New System.Drawing.Point(267, 69)
        Me.Lblgeneric.MaxLength = 30
        Me.Lblgeneric.Name = "Lblgeneric"
        Me.Lblgeneric.Size = New System.Drawing.Size(269, 23)
        Me.Lblgeneric.TabIndex = 108
        Me.Lblgeneric.TabStop = False
        '
        'BtnAddcom
        '
        Me.BtnAddcom.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnAddcom.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAddcom.ForeColor = System.Drawing.Color.White
        Me.BtnAddcom.Image = CType(resources.GetObject("BtnAddcom.Image"), System.Drawing.Image)
        Me.BtnAddcom.Location = New System.Drawing.Point(232, 126)
        Me.BtnAddcom.Name = "BtnAddcom"
        Me.BtnAddcom.Size = New System.Drawing.Size(37, 32)
        Me.BtnAddcom.TabIndex = 143
        Me.BtnAddcom.TabStop = False
        Me.BtnAddcom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAddcom.UseVisualStyleBackColor = False
        '
        'BtnAddsg
        '
        Me.BtnAddsg.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnAddsg.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAddsg.ForeColor = System.Drawing.Color.White
        Me.BtnAddsg.Image = CType(resources.GetObject("BtnAddsg.Image"), System.Drawing.Image)
        Me.BtnAddsg.Location = New System.Drawing.Point(232, 99)
        Me.BtnAddsg.Name = "BtnAddsg"
        Me.BtnAddsg.Size = New System.Drawing.Size(37, 32)
        Me.BtnAddsg.TabIndex = 142
        Me.BtnAddsg.TabStop = False
        Me.BtnAddsg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAddsg.UseVisualStyleBackColor = False
        '
        'BtnAddGm
        '
        Me.BtnAddGm.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnAddGm.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAddGm.ForeColor = System.Drawing.Color.White
        Me.BtnAddGm.Image = CType(resources.GetObject("BtnAddGm.Image"), System.Drawing.Image)
        Me.BtnAddGm.Location = New System.Drawing.Point(232, 66)
        Me.BtnAddGm.Name = "BtnAddGm"
        Me.BtnAddGm.Size = New System.Drawing.Size(37, 32)
        Me.BtnAddGm.TabIndex = 141
        Me.BtnAddGm.TabStop = False
        Me.BtnAddGm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnAddGm.UseVisualStyleBackColor = False
        '
        'CmbDept
        '
        Me.CmbDept.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbDept.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CmbDept.FormattingEnabled = True
        Me.CmbDept.Items.AddRange(New Object() {"G Floor", "Ist Floor", "2nd Floor", "3rd Floor", "4th Floor", "Vegitable"})
        Me.CmbDept.Location = New System.Drawing.Point(294, 198)
        Me.CmbDept.Name = "CmbDept"
        Me.CmbDept.Size = New System.Drawing.Size(90, 23)
        Me.CmbDept.TabIndex = 117
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(255, 200)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 16)
        Me.Label3.TabIndex = 140
        Me.Label3.Text = "Dept"
        '
        'txtbarcode
        '
        Me.txtbarcode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtbarcode.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbarcode.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtbarcode.Location = New System.Drawing.Point(294, 167)
        Me.txtbarcode.MaxLength = 20
        Me.txtbarcode.Name = "txtbarcode"
        Me.txtbarcode.Size = New System.Drawing.Size(138, 23)
        Me.txtbarcode.TabIndex = 116
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Location = New System.Drawing.Point(233, 172)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 16)
        Me.Label4.TabIndex = 139
        Me.Label4.Text = "Bar Code"
        '
        'Txtweight
        '
        Me.Txtweight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtweight.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtweight.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Txtweight.Location = New System.Drawing.Point(84, 364)
        Me.Txtweight.MaxLength = 20
        Me.Txtweight.Name = "Txtweight"
        Me.Txtweight.Size = New System.Drawing.Size(100, 23)
        Me.Txtweight.TabIndex = 127
        Me.Txtweight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Location = New System.Drawing.Point(7, 370)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 16)
        Me.Label5.TabIndex = 138
        Me.Label5.Text = "Weight/Unit"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtSerate
        '
        Me.TxtSerate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSerate.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSerate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TxtSerate.Location = New System.Drawing.Point(84, 306)
        Me.TxtSerate.Name = "TxtSerate"
        Me.TxtSerate.Size = New System.Drawing.Size(100, 23)
        Me.TxtSerate.TabIndex = 124
        Me.TxtSerate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.DimGray
        Me.Label27.Location = New System.Drawing.Point(29, 314)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(49, 16)
        Me.Label27.TabIndex = 137
        Me.Label27.Text = "Se.Rate"
        '
        'TxtGmrp
        '
        Me.TxtGmrp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtGmrp.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtGmrp.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TxtGmrp.Location = New System.Drawing.Point(84, 335)
        Me.TxtGmrp.Name = "TxtGmrp"
        Me.TxtGmrp.Size = New System.Drawing.Size(100, 23)
        Me.TxtGmrp.TabIndex = 125
        Me.TxtGmrp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Location = New System.Drawing.Point(40, 342)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 16)
        Me.Label6.TabIndex = 136
        Me.Label6.Text = "M.R.P"
        '
        'txtbyrate
        '
        Me.txtbyrate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtbyrate.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbyrate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtbyrate.Location = New System.Drawing.Point(84, 277)
        Me.txtbyrate.Name = "txtbyrate"
        Me.txtbyrate.Size = New System.Drawing.Size(100, 23)
        Me.txtbyrate.TabIndex = 123
        Me.txtbyrate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DimGray
        Me.Label7.Location = New System.Drawing.Point(29, 284)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 16)
        Me.Label7.TabIndex = 135
        Me.Label7.Text = "By.Rate"
        '
        'TxtStper
        '
        Me.TxtStper.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtStper.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtStper.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TxtStper.Location = New System.Drawing.Point(84, 248)
        Me.TxtStper.Name = "TxtStper"
        Me.TxtStper.Size = New System.Drawing.Size(100, 23)
        Me.TxtStper.TabIndex = 122
        Me.TxtStper.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DimGray
        Me.Label8.Location = New System.Drawing.Point(44, 255)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 16)
        Me.Label8.TabIndex = 134
        Me.Label8.Text = "Gst%"
        '
        'TxtGptax
        '
        Me.TxtGptax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtGptax.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtGptax.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TxtGptax.Location = New System.Drawing.Point(84, 219)
        Me.TxtGptax.Name = "TxtGptax"
        Me.TxtGptax.Size = New System.Drawing.Size(100, 23)
        Me.TxtGptax.TabIndex = 121
        Me.TxtGptax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DimGray
        Me.Label9.Location = New System.Drawing.Point(40, 194)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(33, 16)
        Me.Label9.TabIndex = 132
        Me.Label9.Text = "UOM"
        '
        'CmbSpac1
        '
        Me.CmbSpac1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbSpac1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CmbSpac1.FormattingEnabled = True
        Me.CmbSpac1.Items.AddRange(New Object() {"PCS", "KGS", "BTL", "MTR", "LTR"})
        Me.CmbSpac1.Location = New System.Drawing.Point(84, 184)
        Me.CmbSpac1.Name = "CmbSpac1"
        Me.CmbSpac1.Size = New System.Drawing.Size(97, 23)
        Me.CmbSpac1.TabIndex = 118
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DimGray
        Me.Label10.Location = New System.Drawing.Point(26, 226)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(52, 16)
        Me.Label10.TabIndex = 133
        Me.Label10.Text = "Pu.Tax%"
        '
        'Btngensrch
        '
        Me.Btngensrch.BackColor = System.Drawing.Color.Transparent
        Me.Btngensrch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Btngensrch.CausesValidation = False
        Me.Btngensrch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btngensrch.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Btngensrch.ForeColor = System.Drawing.Color.White
        Me.Btngensrch.Image = CType(resources.GetObject("Btngensrch.Image"), System.Drawing.Image)
        Me.Btngensrch.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btngensrch.Location = New System.Drawing.Point(194, 70)
        Me.Btngensrch.Name = "Btngensrch"
        Me.Btngensrch.Size = New System.Drawing.Size(32, 24)
        Me.Btngensrch.TabIndex = 131
        Me.Btngensrch.TabStop = False
        Me.Btngensrch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btngensrch.UseVisualStyleBackColor = False
        '
        'BtnCatSearch
        '
        Me.BtnCatSearch.BackColor = System.Drawing.Color.Transparent
        Me.BtnCatSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnCatSearch.CausesValidation = False
        Me.BtnCatSearch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnCatSearch.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BtnCatSearch.ForeColor = System.Drawing.Color.White
        Me.BtnCatSearch.Image = CType(resources.GetObject("BtnCatSearch.Image"), System.Drawing.Image)
        Me.BtnCatSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnCatSearch.Location = New System.Drawing.Point(194, 101)
        Me.BtnCatSearch.Name = "BtnCatSearch"
        Me.BtnCatSearch.Size = New System.Drawing.Size(32, 24)
        Me.BtnCatSearch.TabIndex = 129
        Me.BtnCatSearch.TabStop = False
        Me.BtnCatSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCatSearch.UseVisualStyleBackColor = False
        '
        'BtnComSearch
        '
        Me.BtnComSearch.BackColor = System.Drawing.Color.Transparent
        Me.BtnComSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnComSearch.CausesValidation = False
        Me.BtnComSearch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnComSearch.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BtnComSearch.ForeColor = System.Drawing.Color.White
        Me.BtnComSearch.Image = CType(resources.GetObject("BtnComSearch.Image"), System.Drawing.Image)
        Me.BtnComSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnComSearch.Location = New System.Drawing.Point(194, 128)
        Me.BtnComSearch.Name = "BtnComSearch"
        Me.BtnComSearch.Size = New System.Drawing.Size(32, 24)
        Me.BtnComSearch.TabIndex = 126
        Me.BtnComSearch.TabStop = False
        Me.BtnComSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnComSearch.UseVisualStyleBackColor = False
        '
        'txtname
        '
        Me.txtname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtname.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtname.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtname.Location = New System.Drawing.Point(234, 44)
        Me.txtname.MaxLength = 50
        Me.txtname.Name = "txtname"
        Me.txtname.Size = New System.Drawing.Size(304, 23)
        Me.txtname.TabIndex = 106
        '
        'txtcategory
        '
        Me.txtcategory.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcategory.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcategory.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtcategory.Location = New System.Drawing.Point(84, 99)
        Me.txtcategory.MaxLength = 6
        Me.txtcategory.Name = "txtcategory"
        Me.txtcategory.Size = New System.Drawing.Size(100, 23)
        Me.txtcategory.TabIndex = 109
        '
        'txtgeneric
        '
        Me.txtgeneric.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtgeneric.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtgeneric.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtgeneric.Location = New System.Drawing.Point(84, 70)
        Me.txtgeneric.MaxLength = 6
        Me.txtgeneric.Name = "txtgeneric"
        Me.txtgeneric.Size = New System.Drawing.Size(100, 23)
        Me.txtgeneric.TabIndex = 107
        '
        'txtcompany
        '
        Me.txtcompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcompany.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcompany.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtcompany.Location = New System.Drawing.Point(84, 126)
        Me.txtcompany.MaxLength = 10
        Me.txtcompany.Name = "txtcompany"
        Me.txtcompany.Size = New System.Drawing.Size(100, 23)
        Me.txtcompany.TabIndex = 112
        '
        'txtcode
        '
        Me.txtcode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcode.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcode.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtcode.Location = New System.Drawing.Point(84, 39)
        Me.txtcode.MaxLength = 15
        Me.txtcode.Name = "txtcode"
        Me.txtcode.ReadOnly = True
        Me.txtcode.Size = New System.Drawing.Size(100, 23)
        Me.txtcode.TabIndex = 104
        Me.txtcode.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.DimGray
        Me.Label13.Location = New System.Drawing.Point(191, 44)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(37, 16)
        Me.Label13.TabIndex = 120
        Me.Label13.Text = "Name"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.DimGray
        Me.Label33.Location = New System.Drawing.Point(26, 101)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(52, 16)
        Me.Label33.TabIndex = 119
        Me.Label33.Text = "Sub.Grp"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.DimGray
        Me.Label34.Location = New System.Drawing.Point(37, 70)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(41, 16)
        Me.Label34.TabIndex = 115
        Me.Label34.Text = "Group"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.DimGray
        Me.Label35.Location = New System.Drawing.Point(20, 127)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(58, 16)
        Me.Label35.TabIndex = 111
        Me.Label35.Text = "Company"
        '
        'Label36
        '
        Me.Label36.AutoEllipsis = True
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.DimGray
        Me.Label36.Location = New System.Drawing.Point(42, 44)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(36, 16)
        Me.Label36.TabIndex = 105
        Me.Label36.Text = "Code"
        '
        'BtnSclose
        '
        Me.BtnSclose.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnSclose.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSclose.ForeColor = System.Drawing.Color.White
        Me.BtnSclose.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSclose.Location = New System.Drawing.Point(165, 398)
        Me.BtnSclose.Name = "BtnSclose"
        Me.BtnSclose.Size = New System.Drawing.Size(77, 38)
        Me.BtnSclose.TabIndex = 130
        Me.BtnSclose.Text = "&Close"
        Me.BtnSclose.UseVisualStyleBackColor = False
        '
        'BtnSsave
        '
        Me.BtnSsave.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnSsave.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSsave.ForeColor = System.Drawing.Color.White
        Me.BtnSsave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSsave.Location = New System.Drawing.Point(82, 398)
        Me.BtnSsave.Name = "BtnSsave"
        Me.BtnSsave.Size = New System.Drawing.Size(77, 38)
        Me.BtnSsave.TabIndex = 128
        Me.BtnSsave.Text = "&Save"
        Me.BtnSsave.UseVisualStyleBackColor = False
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
    End Sub


End Class
End Namespace
