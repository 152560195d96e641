Namespace allaNia
Partial Class Billing
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Billing))
        Dim DataGridViewCellStyle255 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle256 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle257 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle258 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle253 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle254 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle243 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle244 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle245 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle246 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle247 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle248 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle249 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle250 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle251 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle252 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.BtnRate.BackColor = System.Drawing.Color.SteelBlue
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
        DataGridViewCellStyle255.BackColor = System.Drawing.Color.AliceBlue
        Me.DgvRate.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle255
        Me.DgvRate.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle256.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle256.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle256.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle256.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle256.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle256.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle256.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvRate.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle256
        Me.DgvRate.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle257.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle257.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle257.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle257.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle257.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle257.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle257.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvRate.DefaultCellStyle = DataGridViewCellStyle257
        Me.DgvRate.Location = New System.Drawing.Point(7, 58)
        Me.DgvRate.Name = "DgvRate"
        Me.DgvRate.ReadOnly = True
        DataGridViewCellStyle258.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle258.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle258.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle258.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle258.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle258.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle258.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvRate.RowHeadersDefaultCellStyle = DataGridViewCellStyle258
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
        Me.FraSub.Location = New System.Drawing.Point(13, 69)
        Me.FraSub.Name = "FraSub"
        Me.FraSub.Size = New System.Drawing.Size(1280, 377)
        Me.FraSub.TabIndex = 0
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
        DataGridViewCellStyle243.BackColor = System.Drawing.Color.AliceBlue
        Me.Dgvsub.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle243
        Me.Dgvsub.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle244.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle244.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle244.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle244.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle244.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle244.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle244.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dgvsub.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle244
        Me.Dgvsub.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle245.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle245.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle245.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle245.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle245.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle245.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle245.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Dgvsub.DefaultCellStyle = DataGridViewCellStyle245
        Me.Dgvsub.Location = New System.Drawing.Point(7, 82)
        Me.Dgvsub.Name = "Dgvsub"
        Me.Dgvsub.ReadOnly = True
        DataGridViewCellStyle246.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle246.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle246.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle246.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle246.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle246.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle246.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dgvsub.RowHeadersDefaultCellStyle = DataGridViewCellStyle246
        Me.Dgvsub.RowHeadersVisible = False
        Me.Dgvsub.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Dgvsub.Size = New System.Drawing.Size(1263, 279)
        Me.Dgvsub.TabIndex = 0
        '
        'DbService1
        '
        Me.DbService1.Url = "http://localhost:26060/WebService.asmx"
        Me.DbService1.UseDefaultCredentials = True
        '
        'FraOrdPending
        '
        Me.FraOrdPending.BackColor = System.Drawing.Color.White
        Me.FraOrdPending.Controls.Add(Me.DgvPordDet)
        Me.FraOrdPending.Controls.Add(Me.BtnpordExit)
        Me.FraOrdPending.Controls.Add(Me.DgvPord)
        Me.FraOrdPending.Location = New System.Drawing.Point(59, 110)
        Me.FraOrdPending.Name = "FraOrdPending"
        Me.FraOrdPending.Size = New System.Drawing.Size(1230, 426)
        Me.FraOrdPending.TabIndex = 152
        Me.FraOrdPending.TabStop = False
        Me.FraOrdPending.Text = "Pending Order"
        Me.FraOrdPending.Visible = False
        '
        'DgvPordDet
        '
        Me.DgvPordDet.AllowUserToAddRows = False
        Me.DgvPordDet.AllowUserToDeleteRows = False
        DataGridViewCellStyle247.BackColor = System.Drawing.Color.AliceBlue
        Me.DgvPordDet.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle247
        Me.DgvPordDet.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle248.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle248.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle248.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle248.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle248.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle248.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle248.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvPordDet.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle248
        Me.DgvPordDet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle249.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle249.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle249.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle249.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle249.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle249.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle249.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvPordDet.DefaultCellStyle = DataGridViewCellStyle249
        Me.DgvPordDet.Location = New System.Drawing.Point(528, 29)
        Me.DgvPordDet.Name = "DgvPordDet"
        Me.DgvPordDet.ReadOnly = True
        DataGridViewCellStyle250.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle250.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle250.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle250.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle250.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle250.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle250.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvPordDet.RowHeadersDefaultCellStyle = DataGridViewCellStyle250
        Me.DgvPordDet.RowHeadersVisible = False
        Me.DgvPordDet.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgvPordDet.Size = New System.Drawing.Size(685, 336)
        Me.DgvPordDet.TabIndex = 110
        '
        'BtnpordExit
        '
        Me.BtnpordExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnpordExit.CausesValidation = False
        Me.BtnpordExit.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnpordExit.ForeColor = System.Drawing.Color.White
        Me.BtnpordExit.Image = CType(resources.GetObject("BtnpordExit.Image"), System.Drawing.Image)
        Me.BtnpordExit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnpordExit.Location = New System.Drawing.Point(381, 370)
        Me.BtnpordExit.Name = "BtnpordExit"
        Me.BtnpordExit.Size = New System.Drawing.Size(99, 44)
        Me.BtnpordExit.TabIndex = 109
        Me.BtnpordExit.TabStop = False
        Me.BtnpordExit.Text = "&Close"
        Me.BtnpordExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnpordExit.UseVisualStyleBackColor = False
        '
        'DgvPord
        '
        Me.DgvPord.AllowUserToAddRows = False
        Me.DgvPord.AllowUserToDeleteRows = False
        DataGridViewCellStyle251.BackColor = System.Drawing.Color.AliceBlue
        Me.DgvPord.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle251
        Me.DgvPord.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle252.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle252.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle252.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle252.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle252.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle252.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle252.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvPord.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle252
        Me.DgvPord.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle253.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle253.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle253.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle253.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle253.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle253.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle253.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvPord.DefaultCellStyle = DataGridViewCellStyle253
        Me.DgvPord.Location = New System.Drawing.Point(7, 28)
        Me.DgvPord.Name = "DgvPord"
        Me.DgvPord.ReadOnly = True
        DataGridViewCellStyle254.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle254.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle254.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle254.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle254.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle254.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle254.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvPord.RowHeadersDefaultCellStyle = DataGridViewCellStyle254
        Me.DgvPord.RowHeadersVisible = False
        Me.DgvPord.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgvPord.Size = New System.Drawing.Size(508, 336)
        Me.DgvPord.TabIndex = 0
        '
        'PnlTrn
        '
        Me.PnlTrn.BackColor = System.Drawing.Color.White
        Me.PnlTrn.Controls.Add(Me.LblMparty)
        Me.PnlTrn.Controls.Add(Me.Label32)
        Me.PnlTrn.Controls.Add(Me.TxtMparty)
        Me.PnlTrn.Controls.Add(Me.LblMpc)
        Me.PnlTrn.Controls.Add(Me.Label31)
        Me.PnlTrn.Controls.Add(Me.TxtMpc)
        Me.PnlTrn.Controls.Add(Me.Label29)
        Me.PnlTrn.Controls.Add(Me.TxtMbrcod)
        Me.PnlTrn.Controls.Add(Me.BtnGet)
        Me.PnlTrn.Controls.Add(Me.Dtpdtt)
        Me.PnlTrn.Controls.Add(Me.Label1)
        Me.PnlTrn.Controls.Add(Me.DtpFrom)
        Me.PnlTrn.Controls.Add(Me.Label15)
        Me.PnlTrn.Controls.Add(Me.BtnPnlTrnexit)
        Me.PnlTrn.Controls.Add(Me.GridControl1)
        Me.PnlTrn.Location = New System.Drawing.Point(16, 94)
        Me.PnlTrn.Name = "PnlTrn"
        Me.PnlTrn.Size = New System.Drawing.Size(1317, 426)
        Me.PnlTrn.TabIndex = 297
        Me.PnlTrn.Visible = False
        '
        'LblMparty
        '
        Me.LblMparty.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblMparty.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMparty.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblMparty.Location = New System.Drawing.Point(993, 5)
        Me.LblMparty.Name = "LblMparty"
        Me.LblMparty.ReadOnly = True
        Me.LblMparty.Size = New System.Drawing.Size(221, 23)
        Me.LblMparty.TabIndex = 302
        Me.LblMparty.TabStop = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(852, 8)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(40, 17)
        Me.Label32.TabIndex = 301
        Me.Label32.Text = "Party"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtMparty
        '
        Me.TxtMparty.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMparty.ForeColor = System.Drawing.Color.Black
        Me.TxtMparty.Location = New System.Drawing.Point(894, 5)
        Me.TxtMparty.MaxLength = 0
        Me.TxtMparty.Name = "TxtMparty"
        Me.TxtMparty.Size = New System.Drawing.Size(93, 23)
        Me.TxtMparty.TabIndex = 300
        '
        'LblMpc
        '
        Me.LblMpc.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblMpc.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMpc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblMpc.Location = New System.Drawing.Point(588, 7)
        Me.LblMpc.Name = "LblMpc"
        Me.LblMpc.ReadOnly = True
        Me.LblMpc.Size = New System.Drawing.Size(256, 23)
        Me.LblMpc.TabIndex = 299
        Me.LblMpc.TabStop = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(428, 12)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(36, 17)
        Me.Label31.TabIndex = 298
        Me.Label31.Text = "Item"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtMpc
        '
        Me.TxtMpc.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMpc.ForeColor = System.Drawing.Color.Black
        Me.TxtMpc.Location = New System.Drawing.Point(470, 11)
        Me.TxtMpc.MaxLength = 0
        Me.TxtMpc.Name = "TxtMpc"
        Me.TxtMpc.Size = New System.Drawing.Size(109, 23)
        Me.TxtMpc.TabIndex = 297
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(322, 13)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(50, 17)
        Me.Label29.TabIndex = 296
        Me.Label29.Text = "Branch"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtMbrcod
        '
        Me.TxtMbrcod.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMbrcod.ForeColor = System.Drawing.Color.Black
        Me.TxtMbrcod.Location = New System.Drawing.Point(378, 9)
        Me.TxtMbrcod.MaxLength = 3
        Me.TxtMbrcod.Name = "TxtMbrcod"
        Me.TxtMbrcod.Size = New System.Drawing.Size(46, 23)
        Me.TxtMbrcod.TabIndex = 295
        '
        'BtnGet
        '
        Me.BtnGet.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnGet.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnGet.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnGet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnGet.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnGet.ForeColor = System.Drawing.Color.White
        Me.BtnGet.Location = New System.Drawing.Point(1217, 6)
        Me.BtnGet.Name = "BtnGet"
        Me.BtnGet.Size = New System.Drawing.Size(54, 30)
        Me.BtnGet.TabIndex = 294
        Me.BtnGet.Text = "Get"
        Me.BtnGet.UseVisualStyleBackColor = False
        '
        'Dtpdtt
        '
        Me.Dtpdtt.CalendarFont = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dtpdtt.CalendarForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Dtpdtt.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.Dtpdtt.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dtpdtt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dtpdtt.Location = New System.Drawing.Point(209, 11)
        Me.Dtpdtt.Name = "Dtpdtt"
        Me.Dtpdtt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Dtpdtt.Size = New System.Drawing.Size(104, 23)
        Me.Dtpdtt.TabIndex = 105
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(186, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 17)
        Me.Label1.TabIndex = 106
        Me.Label1.Text = "To"
        '
        'DtpFrom
        '
        Me.DtpFrom.CalendarFont = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpFrom.CalendarForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DtpFrom.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.DtpFrom.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpFrom.Location = New System.Drawing.Point(84, 11)
        Me.DtpFrom.Name = "DtpFrom"
        Me.DtpFrom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DtpFrom.Size = New System.Drawing.Size(93, 23)
        Me.DtpFrom.TabIndex = 103
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(6, 13)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(72, 17)
        Me.Label15.TabIndex = 104
        Me.Label15.Text = "Date From"
        '
        'BtnPnlTrnexit
        '
        Me.BtnPnlTrnexit.BackColor = System.Drawing.Color.Maroon
        Me.BtnPnlTrnexit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnPnlTrnexit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPnlTrnexit.Font = New System.Drawing.Font("Segoe UI Semibold", 6.0!, System.Drawing.FontStyle.Bold)
        Me.BtnPnlTrnexit.ForeColor = System.Drawing.Color.White
        Me.BtnPnlTrnexit.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnPnlTrnexit.Location = New System.Drawing.Point(1283, 3)
        Me.BtnPnlTrnexit.Name = "BtnPnlTrnexit"
        Me.BtnPnlTrnexit.Size = New System.Drawing.Size(27, 20)
        Me.BtnPnlTrnexit.TabIndex = 44
        Me.BtnPnlTrnexit.Text = "X"
        Me.BtnPnlTrnexit.UseVisualStyleBackColor = False
        '
        'PnlBrstock
        '
        Me.PnlBrstock.BackColor = System.Drawing.Color.White
        Me.PnlBrstock.Controls.Add(Me.BtnBrstockexit)
        Me.PnlBrstock.Controls.Add(Me.GridControl2)
        Me.PnlBrstock.Location = New System.Drawing.Point(16, 101)
        Me.PnlBrstock.Name = "PnlBrstock"
        Me.PnlBrstock.Size = New System.Drawing.Size(1317, 426)
        Me.PnlBrstock.TabIndex = 298
        Me.PnlBrstock.Visible = False
        '
        'BtnBrstockexit
        '
        Me.BtnBrstockexit.BackColor = System.Drawing.Color.Maroon
        Me.BtnBrstockexit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnBrstockexit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBrstockexit.Font = New System.Drawing.Font("Segoe UI Semibold", 6.0!, System.Drawing.FontStyle.Bold)
        Me.BtnBrstockexit.ForeColor = System.Drawing.Color.White
        Me.BtnBrstockexit.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnBrstockexit.Location = New System.Drawing.Point(1272, 3)
        Me.BtnBrstockexit.Name = "BtnBrstockexit"
        Me.BtnBrstockexit.Size = New System.Drawing.Size(27, 20)
        Me.BtnBrstockexit.TabIndex = 44
        Me.BtnBrstockexit.Text = "X"
        Me.BtnBrstockexit.UseVisualStyleBackColor = False
        '
        'PanelNotes
        '
        Me.PanelNotes.Controls.Add(Me.TxtNotes)
        Me.PanelNotes.Controls.Add(Me.BtnNotesClose)
        Me.PanelNotes.Controls.Add(Me.Label36)
        Me.PanelNotes.Location = New System.Drawing.Point(59, 195)
        Me.PanelNotes.Name = "PanelNotes"
        Me.PanelNotes.Size = New System.Drawing.Size(1243, 278)
        Me.PanelNotes.TabIndex = 299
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
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.SteelBlue
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(5, 3)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(1222, 19)
        Me.Label36.TabIndex = 176
        Me.Label36.Text = "Notes"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlRedeem
        '
        Me.PnlRedeem.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.PnlRedeem.Controls.Add(Me.Label104)
        Me.PnlRedeem.Controls.Add(Me.PictureBox3)
        Me.PnlRedeem.Controls.Add(Me.Label103)
        Me.PnlRedeem.Controls.Add(Me.TxtinpRedeemAmt)
        Me.PnlRedeem.Controls.Add(Me.Label102)
        Me.PnlRedeem.Controls.Add(Me.BtnRedeemOk)
        Me.PnlRedeem.Controls.Add(Me.BtnRedeemClose)
        Me.PnlRedeem.Controls.Add(Me.LblbalPoints)
        Me.PnlRedeem.Location = New System.Drawing.Point(225, 177)
        Me.PnlRedeem.Name = "PnlRedeem"
        Me.PnlRedeem.Size = New System.Drawing.Size(431, 275)
        Me.PnlRedeem.TabIndex = 300
        Me.PnlRedeem.Visible = False
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.Location = New System.Drawing.Point(148, 39)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(176, 18)
        Me.Label104.TabIndex = 171
        Me.Label104.Text = "R E D E E M  P O I N T S"
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(27, 24)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(45, 47)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 170
        Me.PictureBox3.TabStop = False
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.BackColor = System.Drawing.Color.Transparent
        Me.Label103.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label103.Location = New System.Drawing.Point(32, 149)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(113, 18)
        Me.Label103.TabIndex = 169
        Me.Label103.Text = "Redeem Amount"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtinpRedeemAmt
        '
        Me.TxtinpRedeemAmt.BackColor = System.Drawing.Color.White
        Me.TxtinpRedeemAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtinpRedeemAmt.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtinpRedeemAmt.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtinpRedeemAmt.Location = New System.Drawing.Point(147, 146)
        Me.TxtinpRedeemAmt.MaxLength = 0
        Me.TxtinpRedeemAmt.Name = "TxtinpRedeemAmt"
        Me.TxtinpRedeemAmt.Size = New System.Drawing.Size(201, 27)
        Me.TxtinpRedeemAmt.TabIndex = 168
        Me.TxtinpRedeemAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.BackColor = System.Drawing.Color.Transparent
        Me.Label102.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label102.Location = New System.Drawing.Point(32, 108)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(109, 18)
        Me.Label102.TabIndex = 167
        Me.Label102.Text = "Balance Amount"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnRedeemOk
        '
        Me.BtnRedeemOk.ImageOptions.Image = CType(resources.GetObject("BtnRedeemOk.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnRedeemOk.Location = New System.Drawing.Point(146, 201)
        Me.BtnRedeemOk.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.BtnRedeemOk.Name = "BtnRedeemOk"
        Me.BtnRedeemOk.Size = New System.Drawing.Size(93, 44)
        Me.BtnRedeemOk.TabIndex = 169
        Me.BtnRedeemOk.Text = "&Redeem"
        '
        'BtnRedeemClose
        '
        Me.BtnRedeemClose.ImageOptions.Image = CType(resources.GetObject("BtnRedeemClose.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnRedeemClose.Location = New System.Drawing.Point(245, 201)
        Me.BtnRedeemClose.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.BtnRedeemClose.Name = "BtnRedeemClose"
        Me.BtnRedeemClose.Size = New System.Drawing.Size(102, 44)
        Me.BtnRedeemClose.TabIndex = 169
        Me.BtnRedeemClose.Text = "&Close"
        '
        'LblbalPoints
        '
        Me.LblbalPoints.BackColor = System.Drawing.Color.AliceBlue
        Me.LblbalPoints.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblbalPoints.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblbalPoints.Location = New System.Drawing.Point(147, 102)
        Me.LblbalPoints.Name = "LblbalPoints"
        Me.LblbalPoints.Size = New System.Drawing.Size(201, 27)
        Me.LblbalPoints.TabIndex = 166
        Me.LblbalPoints.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Billing
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(1344, 629)
        Me.Controls.Add(Me.AltCash)
        Me.Controls.Add(Me.PnlRedeem)
        Me.Controls.Add(Me.PanelAddLess)
        Me.Controls.Add(Me.ListHold)
        Me.Controls.Add(Me.TxtPc)
        Me.Controls.Add(Me.LblError)
        Me.Controls.Add(Me.PnlHeader)
        Me.Controls.Add(Me.LblCaption)
        Me.Controls.Add(Me.CmbBtyp)
        Me.Controls.Add(Me.PanelMain)
        Me.Controls.Add(Me.FraSub)
        Me.Controls.Add(Me.PnlTrn)
        Me.Controls.Add(Me.PnlBrstock)
        Me.Controls.Add(Me.GrpCusrate)
        Me.Controls.Add(Me.GrpCopy)
        Me.Controls.Add(Me.GrpCancel)
        Me.Controls.Add(Me.FraStock)
        Me.Controls.Add(Me.FraOrdPending)
        Me.Controls.Add(Me.FraPending)
        Me.Controls.Add(Me.PanelNotes)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "Billing"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sales"
        CType(Me.LedView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CardView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridBrstock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CardView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DtlPanel.ResumeLayout(False)
        Me.DtlPanel.PerformLayout()
        Me.PnlCurrency.ResumeLayout(False)
        Me.PnlCurrency.PerformLayout()
        Me.PanelMain.ResumeLayout(False)
        Me.PanelMain.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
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
        Me.FraPending.ResumeLayout(False)
        CType(Me.DgvPend, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AltCash.ResumeLayout(False)
        Me.AltCash.PerformLayout()
        CType(Me.DgvPay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraRedeem.ResumeLayout(False)
        Me.FraRedeem.PerformLayout()
        Me.FraSr.ResumeLayout(False)
        Me.FraSr.PerformLayout()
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
        Me.FraOrdPending.ResumeLayout(False)
        CType(Me.DgvPordDet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvPord, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlTrn.ResumeLayout(False)
        Me.PnlTrn.PerformLayout()
        Me.PnlBrstock.ResumeLayout(False)
        Me.PanelNotes.ResumeLayout(False)
        Me.PanelNotes.PerformLayout()
        CType(Me.PnlRedeem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlRedeem.ResumeLayout(False)
        Me.PnlRedeem.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
