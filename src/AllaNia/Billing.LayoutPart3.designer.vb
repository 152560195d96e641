Namespace allaNia
Partial Class Billing
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Billing))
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
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.DgStock.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DgStock.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgStock.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DgStock.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgStock.DefaultCellStyle = DataGridViewCellStyle3
        Me.DgStock.Location = New System.Drawing.Point(16, 9)
        Me.DgStock.Name = "DgStock"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgStock.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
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
        'FraPending
        '
        Me.FraPending.BackColor = System.Drawing.Color.White
        Me.FraPending.Controls.Add(Me.BtnPexit)
        Me.FraPending.Controls.Add(Me.DgvPend)
        Me.FraPending.Location = New System.Drawing.Point(205, 102)
        Me.FraPending.Name = "FraPending"
        Me.FraPending.Size = New System.Drawing.Size(902, 379)
        Me.FraPending.TabIndex = 145
        Me.FraPending.TabStop = False
        Me.FraPending.Text = "Pending  Order"
        Me.FraPending.Visible = False
        '
        'BtnPexit
        '
        Me.BtnPexit.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnPexit.CausesValidation = False
        Me.BtnPexit.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPexit.ForeColor = System.Drawing.Color.White
        Me.BtnPexit.Image = CType(resources.GetObject("BtnPexit.Image"), System.Drawing.Image)
        Me.BtnPexit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnPexit.Location = New System.Drawing.Point(381, 370)
        Me.BtnPexit.Name = "BtnPexit"
        Me.BtnPexit.Size = New System.Drawing.Size(85, 56)
        Me.BtnPexit.TabIndex = 109
        Me.BtnPexit.TabStop = False
        Me.BtnPexit.Text = "&Close"
        Me.BtnPexit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnPexit.UseVisualStyleBackColor = False
        '
        'DgvPend
        '
        Me.DgvPend.AllowUserToAddRows = False
        Me.DgvPend.AllowUserToDeleteRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.AliceBlue
        Me.DgvPend.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DgvPend.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvPend.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DgvPend.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvPend.DefaultCellStyle = DataGridViewCellStyle7
        Me.DgvPend.Location = New System.Drawing.Point(7, 28)
        Me.DgvPend.Name = "DgvPend"
        Me.DgvPend.ReadOnly = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvPend.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DgvPend.RowHeadersVisible = False
        Me.DgvPend.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgvPend.Size = New System.Drawing.Size(879, 336)
        Me.DgvPend.TabIndex = 0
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
        'AltCash
        '
        Me.AltCash.BackColor = System.Drawing.Color.White
        Me.AltCash.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AltCash.Controls.Add(Me.lblDisvoucher)
        Me.AltCash.Controls.Add(Me.LblSodamt)
        Me.AltCash.Controls.Add(Me.TxtSodqty)
        Me.AltCash.Controls.Add(Me.TxtSodrate)
        Me.AltCash.Controls.Add(Me.LblSod)
        Me.AltCash.Controls.Add(Me.TxtSod)
        Me.AltCash.Controls.Add(Me.DgvPay)
        Me.AltCash.Controls.Add(Me.Label19)
        Me.AltCash.Controls.Add(Me.CmbType)
        Me.AltCash.Controls.Add(Me.Label20)
        Me.AltCash.Controls.Add(Me.Lblredeemed)
        Me.AltCash.Controls.Add(Me.FraRedeem)
        Me.AltCash.Controls.Add(Me.BtnRedeem)
        Me.AltCash.Controls.Add(Me.Label21)
        Me.AltCash.Controls.Add(Me.LblRtn)
        Me.AltCash.Controls.Add(Me.FraSr)
        Me.AltCash.Controls.Add(Me.CmdSr)
        Me.AltCash.Controls.Add(Me.Label22)
        Me.AltCash.Controls.Add(Me.LblColtot)
        Me.AltCash.Controls.Add(Me.Label23)
        Me.AltCash.Controls.Add(Me.LblBIllamt)
        Me.AltCash.Controls.Add(Me.BtnCashOk)
        Me.AltCash.Controls.Add(Me.BtnCashExit)
        Me.AltCash.Controls.Add(Me.Label30)
        Me.AltCash.Controls.Add(Me.LblBalancetopay)
        Me.AltCash.Controls.Add(Me.TxtCashPaid)
        Me.AltCash.Controls.Add(Me.Label28)
        Me.AltCash.Location = New System.Drawing.Point(684, 96)
        Me.AltCash.Name = "AltCash"
        Me.AltCash.Size = New System.Drawing.Size(608, 418)
        Me.AltCash.TabIndex = 148
        Me.AltCash.Visible = False
        '
        'lblDisvoucher
        '
        Me.lblDisvoucher.BackColor = System.Drawing.Color.White
        Me.lblDisvoucher.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDisvoucher.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisvoucher.ForeColor = System.Drawing.Color.Red
        Me.lblDisvoucher.Location = New System.Drawing.Point(54, 377)
        Me.lblDisvoucher.Name = "lblDisvoucher"
        Me.lblDisvoucher.Size = New System.Drawing.Size(62, 18)
        Me.lblDisvoucher.TabIndex = 172
        Me.lblDisvoucher.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblSodamt
        '
        Me.LblSodamt.BackColor = System.Drawing.Color.White
        Me.LblSodamt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSodamt.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSodamt.Location = New System.Drawing.Point(421, 158)
        Me.LblSodamt.Name = "LblSodamt"
        Me.LblSodamt.Size = New System.Drawing.Size(105, 27)
        Me.LblSodamt.TabIndex = 162
        Me.LblSodamt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtSodqty
        '
        Me.TxtSodqty.BackColor = System.Drawing.Color.White
        Me.TxtSodqty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSodqty.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSodqty.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtSodqty.Location = New System.Drawing.Point(369, 158)
        Me.TxtSodqty.MaxLength = 0
        Me.TxtSodqty.Name = "TxtSodqty"
        Me.TxtSodqty.ReadOnly = True
        Me.TxtSodqty.Size = New System.Drawing.Size(50, 27)
        Me.TxtSodqty.TabIndex = 151
        Me.TxtSodqty.TabStop = False
        Me.TxtSodqty.Text = "1"
        Me.TxtSodqty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtSodrate
        '
        Me.TxtSodrate.BackColor = System.Drawing.Color.White
        Me.TxtSodrate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSodrate.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSodrate.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtSodrate.Location = New System.Drawing.Point(290, 158)
        Me.TxtSodrate.MaxLength = 0
        Me.TxtSodrate.Name = "TxtSodrate"
        Me.TxtSodrate.Size = New System.Drawing.Size(78, 27)
        Me.TxtSodrate.TabIndex = 150
        Me.TxtSodrate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblSod
        '
        Me.LblSod.BackColor = System.Drawing.Color.White
        Me.LblSod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSod.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSod.Location = New System.Drawing.Point(141, 158)
        Me.LblSod.Name = "LblSod"
        Me.LblSod.Size = New System.Drawing.Size(148, 27)
        Me.LblSod.TabIndex = 161
        Me.LblSod.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtSod
        '
        Me.TxtSod.BackColor = System.Drawing.Color.White
        Me.TxtSod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSod.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtSod.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSod.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtSod.Location = New System.Drawing.Point(62, 158)
        Me.TxtSod.MaxLength = 0
        Me.TxtSod.Name = "TxtSod"
        Me.TxtSod.Size = New System.Drawing.Size(78, 27)
        Me.TxtSod.TabIndex = 147
        Me.TxtSod.TabStop = False
        '
        'DgvPay
        '
        Me.DgvPay.AllowUserToAddRows = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.AliceBlue
        Me.DgvPay.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.DgvPay.BackgroundColor = System.Drawing.Color.White
        Me.DgvPay.CausesValidation = False
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvPay.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DgvPay.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvPay.DefaultCellStyle = DataGridViewCellStyle11
        Me.DgvPay.Location = New System.Drawing.Point(62, 42)
        Me.DgvPay.Name = "DgvPay"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvPay.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DgvPay.RowHeadersVisible = False
        Me.DgvPay.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DgvPay.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.DgvPay.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgvPay.Size = New System.Drawing.Size(464, 113)
        Me.DgvPay.TabIndex = 146
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.DimGray
        Me.Label19.Location = New System.Drawing.Point(50, 12)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(42, 19)
        Me.Label19.TabIndex = 171
        Me.Label19.Text = "Type"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbType
        '
        Me.CmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbType.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbType.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CmbType.FormattingEnabled = True
        Me.CmbType.Items.AddRange(New Object() {"Sales", "Estimate"})
        Me.CmbType.Location = New System.Drawing.Point(94, 7)
        Me.CmbType.Name = "CmbType"
        Me.CmbType.Size = New System.Drawing.Size(177, 27)
        Me.CmbType.TabIndex = 148
        Me.CmbType.TabStop = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.DimGray
        Me.Label20.Location = New System.Drawing.Point(246, 227)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(122, 19)
        Me.Label20.TabIndex = 170
        Me.Label20.Text = "Point Redeemed"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lblredeemed
        '
        Me.Lblredeemed.BackColor = System.Drawing.Color.White
        Me.Lblredeemed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lblredeemed.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblredeemed.Location = New System.Drawing.Point(379, 223)
        Me.Lblredeemed.Name = "Lblredeemed"
        Me.Lblredeemed.Size = New System.Drawing.Size(146, 26)
        Me.Lblredeemed.TabIndex = 169
        Me.Lblredeemed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FraRedeem
        '
        Me.FraRedeem.BackColor = System.Drawing.Color.Transparent
        Me.FraRedeem.Controls.Add(Me.TxtRedeem)
        Me.FraRedeem.Location = New System.Drawing.Point(73, 188)
        Me.FraRedeem.Name = "FraRedeem"
        Me.FraRedeem.Size = New System.Drawing.Size(190, 66)
        Me.FraRedeem.TabIndex = 168
        Me.FraRedeem.TabStop = False
        Me.FraRedeem.Text = "Scan/Redeem Voucher NO"
        Me.FraRedeem.Visible = False
        '
        'TxtRedeem
        '
        Me.TxtRedeem.BackColor = System.Drawing.Color.White
        Me.TxtRedeem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRedeem.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRedeem.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtRedeem.Location = New System.Drawing.Point(21, 20)
        Me.TxtRedeem.MaxLength = 0
        Me.TxtRedeem.Name = "TxtRedeem"
        Me.TxtRedeem.Size = New System.Drawing.Size(148, 27)
        Me.TxtRedeem.TabIndex = 126
        '
        'BtnRedeem
        '
        Me.BtnRedeem.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnRedeem.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRedeem.ForeColor = System.Drawing.Color.White
        Me.BtnRedeem.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnRedeem.Location = New System.Drawing.Point(203, 353)
        Me.BtnRedeem.Name = "BtnRedeem"
        Me.BtnRedeem.Size = New System.Drawing.Size(74, 57)
        Me.BtnRedeem.TabIndex = 167
        Me.BtnRedeem.Text = "Alt+F10 Redeem Point"
        Me.BtnRedeem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnRedeem.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(10, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(312, 192)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(56, 19)
        Me.Label21.TabIndex = 166
        Me.Label21.Text = "Return"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblRtn
        '
        Me.LblRtn.BackColor = System.Drawing.Color.White
        Me.LblRtn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblRtn.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRtn.Location = New System.Drawing.Point(380, 188)
        Me.LblRtn.Name = "LblRtn"
        Me.LblRtn.Size = New System.Drawing.Size(146, 26)
        Me.LblRtn.TabIndex = 165
        Me.LblRtn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FraSr
        '
        Me.FraSr.BackColor = System.Drawing.Color.Transparent
        Me.FraSr.Controls.Add(Me.TxtCrno)
        Me.FraSr.Location = New System.Drawing.Point(73, 260)
        Me.FraSr.Name = "FraSr"
        Me.FraSr.Size = New System.Drawing.Size(190, 66)
        Me.FraSr.TabIndex = 164
        Me.FraSr.TabStop = False
        Me.FraSr.Text = "Scan/Return No."
        Me.FraSr.Visible = False
        '
        'TxtCrno
        '
        Me.TxtCrno.BackColor = System.Drawing.Color.White
        Me.TxtCrno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCrno.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCrno.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtCrno.Location = New System.Drawing.Point(21, 20)
        Me.TxtCrno.MaxLength = 0
        Me.TxtCrno.Name = "TxtCrno"
        Me.TxtCrno.Size = New System.Drawing.Size(148, 27)
        Me.TxtCrno.TabIndex = 127
        '
        'CmdSr
        '
        Me.CmdSr.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSr.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSr.ForeColor = System.Drawing.Color.White
        Me.CmdSr.Image = CType(resources.GetObject("CmdSr.Image"), System.Drawing.Image)
        Me.CmdSr.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CmdSr.Location = New System.Drawing.Point(292, 353)
        Me.CmdSr.Name = "CmdSr"
        Me.CmdSr.Size = New System.Drawing.Size(74, 57)
        Me.CmdSr.TabIndex = 163
        Me.CmdSr.Text = "F10 SR"
        Me.CmdSr.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdSr.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(10, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(328, 283)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(43, 19)
        Me.Label22.TabIndex = 160
        Me.Label22.Text = "Total"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblColtot
        '
        Me.LblColtot.BackColor = System.Drawing.Color.White
        Me.LblColtot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblColtot.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblColtot.Location = New System.Drawing.Point(379, 287)
        Me.LblColtot.Name = "LblColtot"
        Me.LblColtot.Size = New System.Drawing.Size(147, 26)
        Me.LblColtot.TabIndex = 159
        Me.LblColtot.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.DimGray
        Me.Label23.Location = New System.Drawing.Point(281, 14)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(90, 19)
        Me.Label23.TabIndex = 157
        Me.Label23.Text = "Bill Amount"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblBIllamt
        '
        Me.LblBIllamt.BackColor = System.Drawing.Color.White
        Me.LblBIllamt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblBIllamt.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBIllamt.Location = New System.Drawing.Point(379, 10)
        Me.LblBIllamt.Name = "LblBIllamt"
        Me.LblBIllamt.Size = New System.Drawing.Size(144, 26)
        Me.LblBIllamt.TabIndex = 155
        Me.LblBIllamt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnCashOk
        '
        Me.BtnCashOk.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCashOk.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCashOk.ForeColor = System.Drawing.Color.White
        Me.BtnCashOk.Image = CType(resources.GetObject("BtnCashOk.Image"), System.Drawing.Image)
        Me.BtnCashOk.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnCashOk.Location = New System.Drawing.Point(389, 353)
        Me.BtnCashOk.Name = "BtnCashOk"
        Me.BtnCashOk.Size = New System.Drawing.Size(74, 57)
        Me.BtnCashOk.TabIndex = 156
        Me.BtnCashOk.Text = "F2 Print"
        Me.BtnCashOk.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnCashOk.UseVisualStyleBackColor = False
        '
        'BtnCashExit
        '
        Me.BtnCashExit.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCashExit.CausesValidation = False
        Me.BtnCashExit.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCashExit.ForeColor = System.Drawing.Color.White
        Me.BtnCashExit.Image = CType(resources.GetObject("BtnCashExit.Image"), System.Drawing.Image)
        Me.BtnCashExit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnCashExit.Location = New System.Drawing.Point(482, 353)
        Me.BtnCashExit.Name = "BtnCashExit"
        Me.BtnCashExit.Size = New System.Drawing.Size(74, 57)
        Me.BtnCashExit.TabIndex = 158
        Me.BtnCashExit.TabStop = False
        Me.BtnCashExit.Text = "&Close"
        Me.BtnCashExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnCashExit.UseVisualStyleBackColor = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(10, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(308, 310)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(66, 19)
        Me.Label30.TabIndex = 153
        Me.Label30.Text = "Balance "
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblBalancetopay
        '
        Me.LblBalancetopay.BackColor = System.Drawing.Color.White
        Me.LblBalancetopay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblBalancetopay.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBalancetopay.Location = New System.Drawing.Point(380, 317)
        Me.LblBalancetopay.Name = "LblBalancetopay"
        Me.LblBalancetopay.Size = New System.Drawing.Size(146, 26)
        Me.LblBalancetopay.TabIndex = 152
        Me.LblBalancetopay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtCashPaid
        '
        Me.TxtCashPaid.BackColor = System.Drawing.Color.White
        Me.TxtCashPaid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCashPaid.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCashPaid.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtCashPaid.Location = New System.Drawing.Point(378, 253)
        Me.TxtCashPaid.MaxLength = 0
        Me.TxtCashPaid.Name = "TxtCashPaid"
        Me.TxtCashPaid.Size = New System.Drawing.Size(148, 27)
        Me.TxtCashPaid.TabIndex = 154
        Me.TxtCashPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(10, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(297, 249)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(74, 19)
        Me.Label28.TabIndex = 149
        Me.Label28.Text = "Cash Paid"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        '
        'PanelAddLess
        '
        Me.PanelAddLess.BackColor = System.Drawing.Color.White
        Me.PanelAddLess.Controls.Add(Me.BtnAddclose)
        Me.PanelAddLess.Controls.Add(Me.DgvAddLess)
        Me.PanelAddLess.Controls.Add(Me.Label53)
        Me.PanelAddLess.Location = New System.Drawing.Point(44, 259)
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
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvAddLess.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.DgvAddLess.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvAddLess.DefaultCellStyle = DataGridViewCellStyle14
        Me.DgvAddLess.Location = New System.Drawing.Point(13, 22)
        Me.DgvAddLess.Name = "DgvAddLess"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvAddLess.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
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
        Me.GrpCusrate.Location = New System.Drawing.Point(225, 114)
        Me.GrpCusrate.Name = "GrpCusrate"
        Me.GrpCusrate.Size = New System.Drawing.Size(828, 430)
        Me.GrpCusrate.TabIndex = 151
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
    End Sub

End Class
End Namespace
