Namespace allaNia
Partial Class Purchase
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Purchase))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'FraAc
        '
        Me.FraAc.Controls.Add(Me.ChkBarcode)
        Me.FraAc.Controls.Add(Me.ChkBatch)
        Me.FraAc.Controls.Add(Me.ChkIncl)
        Me.FraAc.Controls.Add(Me.ChkShort)
        Me.FraAc.Controls.Add(Me.CmbRtyp)
        Me.FraAc.Controls.Add(Me.CmbType)
        Me.FraAc.Controls.Add(Me.DtpBdt)
        Me.FraAc.Controls.Add(Me.TxtOrdno)
        Me.FraAc.Controls.Add(Me.txtSupCode)
        Me.FraAc.Controls.Add(Me.TxtCrp)
        Me.FraAc.Controls.Add(Me.Label23)
        Me.FraAc.Controls.Add(Me.Label24)
        Me.FraAc.Controls.Add(Me.Label25)
        Me.FraAc.Controls.Add(Me.Label26)
        Me.FraAc.Controls.Add(Me.Label28)
        Me.FraAc.Controls.Add(Me.Label29)
        Me.FraAc.Controls.Add(Me.Label30)
        Me.FraAc.Controls.Add(Me.Label31)
        Me.FraAc.Controls.Add(Me.Label32)
        Me.FraAc.Controls.Add(Me.Txtdisper)
        Me.FraAc.Controls.Add(Me.LblTin)
        Me.FraAc.Controls.Add(Me.lblSuplier)
        Me.FraAc.Controls.Add(Me.txtVouNo)
        Me.FraAc.Controls.Add(Me.txtBillNo)
        Me.FraAc.Location = New System.Drawing.Point(4, 0)
        Me.FraAc.Name = "FraAc"
        Me.FraAc.Size = New System.Drawing.Size(1316, 135)
        Me.FraAc.TabIndex = 0
        '
        'DtpDt
        '
        Me.DtpDt.CalendarFont = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpDt.CalendarForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DtpDt.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.DtpDt.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpDt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpDt.Location = New System.Drawing.Point(92, 70)
        Me.DtpDt.Name = "DtpDt"
        Me.DtpDt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DtpDt.Size = New System.Drawing.Size(93, 23)
        Me.DtpDt.TabIndex = 2
        Me.DtpDt.Visible = False
        '
        'LblDate
        '
        Me.LblDate.AutoSize = True
        Me.LblDate.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDate.ForeColor = System.Drawing.Color.Black
        Me.LblDate.Location = New System.Drawing.Point(18, 72)
        Me.LblDate.Name = "LblDate"
        Me.LblDate.Size = New System.Drawing.Size(36, 17)
        Me.LblDate.TabIndex = 102
        Me.LblDate.Text = "Date"
        Me.LblDate.Visible = False
        '
        'ChkSkipFields
        '
        Me.ChkSkipFields.AutoSize = True
        Me.ChkSkipFields.Checked = True
        Me.ChkSkipFields.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkSkipFields.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkSkipFields.Location = New System.Drawing.Point(1030, 87)
        Me.ChkSkipFields.Name = "ChkSkipFields"
        Me.ChkSkipFields.Size = New System.Drawing.Size(82, 19)
        Me.ChkSkipFields.TabIndex = 100
        Me.ChkSkipFields.TabStop = False
        Me.ChkSkipFields.Text = "Skip Fields"
        Me.ChkSkipFields.UseVisualStyleBackColor = True
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.Black
        Me.Label52.Location = New System.Drawing.Point(19, 111)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(54, 17)
        Me.Label52.TabIndex = 99
        Me.Label52.Text = "Remark"
        '
        'TxtRem
        '
        Me.TxtRem.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRem.ForeColor = System.Drawing.Color.Black
        Me.TxtRem.Location = New System.Drawing.Point(93, 105)
        Me.TxtRem.MaxLength = 50
        Me.TxtRem.Name = "TxtRem"
        Me.TxtRem.Size = New System.Drawing.Size(264, 23)
        Me.TxtRem.TabIndex = 4
        '
        'PnlCurrency
        '
        Me.PnlCurrency.Controls.Add(Me.TxtCurrate)
        Me.PnlCurrency.Controls.Add(Me.Label51)
        Me.PnlCurrency.Controls.Add(Me.TxtCurcod)
        Me.PnlCurrency.Controls.Add(Me.Label47)
        Me.PnlCurrency.Controls.Add(Me.LblCurrency)
        Me.PnlCurrency.Location = New System.Drawing.Point(373, 91)
        Me.PnlCurrency.Name = "PnlCurrency"
        Me.PnlCurrency.Size = New System.Drawing.Size(502, 38)
        Me.PnlCurrency.TabIndex = 9
        Me.PnlCurrency.Visible = False
        '
        'TxtCurrate
        '
        Me.TxtCurrate.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCurrate.ForeColor = System.Drawing.Color.Black
        Me.TxtCurrate.Location = New System.Drawing.Point(309, 8)
        Me.TxtCurrate.Name = "TxtCurrate"
        Me.TxtCurrate.Size = New System.Drawing.Size(126, 23)
        Me.TxtCurrate.TabIndex = 1
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(251, 11)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(35, 17)
        Me.Label51.TabIndex = 36
        Me.Label51.Text = "Rate"
        '
        'TxtCurcod
        '
        Me.TxtCurcod.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCurcod.ForeColor = System.Drawing.Color.Black
        Me.TxtCurcod.Location = New System.Drawing.Point(78, 8)
        Me.TxtCurcod.Name = "TxtCurcod"
        Me.TxtCurcod.Size = New System.Drawing.Size(48, 23)
        Me.TxtCurcod.TabIndex = 0
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(8, 11)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(62, 17)
        Me.Label47.TabIndex = 35
        Me.Label47.Text = "Currency"
        '
        'LblCurrency
        '
        Me.LblCurrency.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblCurrency.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCurrency.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblCurrency.Location = New System.Drawing.Point(132, 8)
        Me.LblCurrency.Name = "LblCurrency"
        Me.LblCurrency.ReadOnly = True
        Me.LblCurrency.Size = New System.Drawing.Size(119, 23)
        Me.LblCurrency.TabIndex = 34
        Me.LblCurrency.TabStop = False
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
        Me.DgvPack.Location = New System.Drawing.Point(375, 2)
        Me.DgvPack.Name = "DgvPack"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvPack.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DgvPack.Size = New System.Drawing.Size(428, 98)
        Me.DgvPack.TabIndex = 97
        Me.DgvPack.Visible = False
        '
        'LblBranch
        '
        Me.LblBranch.BackColor = System.Drawing.Color.AliceBlue
        Me.LblBranch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblBranch.Location = New System.Drawing.Point(188, 12)
        Me.LblBranch.Name = "LblBranch"
        Me.LblBranch.Size = New System.Drawing.Size(184, 23)
        Me.LblBranch.TabIndex = 86
        '
        'LblBranchCap
        '
        Me.LblBranchCap.AutoSize = True
        Me.LblBranchCap.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBranchCap.ForeColor = System.Drawing.Color.Black
        Me.LblBranchCap.Location = New System.Drawing.Point(15, 16)
        Me.LblBranchCap.Name = "LblBranchCap"
        Me.LblBranchCap.Size = New System.Drawing.Size(50, 17)
        Me.LblBranchCap.TabIndex = 41
        Me.LblBranchCap.Text = "Branch"
        '
        'txtBranch
        '
        Me.txtBranch.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBranch.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBranch.ForeColor = System.Drawing.Color.Black
        Me.txtBranch.Location = New System.Drawing.Point(92, 13)
        Me.txtBranch.Name = "txtBranch"
        Me.txtBranch.ReadOnly = True
        Me.txtBranch.Size = New System.Drawing.Size(92, 23)
        Me.txtBranch.TabIndex = 0
        '
        'ChkSearch
        '
        Me.ChkSearch.AutoSize = True
        Me.ChkSearch.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkSearch.Location = New System.Drawing.Point(1223, 61)
        Me.ChkSearch.Name = "ChkSearch"
        Me.ChkSearch.Size = New System.Drawing.Size(84, 19)
        Me.ChkSearch.TabIndex = 21
        Me.ChkSearch.TabStop = False
        Me.ChkSearch.Text = "Full Search"
        Me.ChkSearch.UseVisualStyleBackColor = True
        Me.ChkSearch.Visible = False
        '
        'ChkFree
        '
        Me.ChkFree.AutoSize = True
        Me.ChkFree.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkFree.Location = New System.Drawing.Point(1030, 14)
        Me.ChkFree.Name = "ChkFree"
        Me.ChkFree.Size = New System.Drawing.Size(48, 19)
        Me.ChkFree.TabIndex = 13
        Me.ChkFree.TabStop = False
        Me.ChkFree.Text = "Free"
        Me.ChkFree.UseVisualStyleBackColor = True
        '
        'Chkexp
        '
        Me.Chkexp.AutoSize = True
        Me.Chkexp.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chkexp.Location = New System.Drawing.Point(1138, 67)
        Me.Chkexp.Name = "Chkexp"
        Me.Chkexp.Size = New System.Drawing.Size(58, 19)
        Me.Chkexp.TabIndex = 18
        Me.Chkexp.TabStop = False
        Me.Chkexp.Text = "Expiry"
        Me.Chkexp.UseVisualStyleBackColor = True
        '
        'ChkRepl
        '
        Me.ChkRepl.AutoSize = True
        Me.ChkRepl.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkRepl.Location = New System.Drawing.Point(1030, 40)
        Me.ChkRepl.Name = "ChkRepl"
        Me.ChkRepl.Size = New System.Drawing.Size(67, 19)
        Me.ChkRepl.TabIndex = 14
        Me.ChkRepl.TabStop = False
        Me.ChkRepl.Text = "Replace"
        Me.ChkRepl.UseVisualStyleBackColor = True
        '
        'ChkAfterDis
        '
        Me.ChkAfterDis.AutoSize = True
        Me.ChkAfterDis.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkAfterDis.Location = New System.Drawing.Point(1030, 67)
        Me.ChkAfterDis.Name = "ChkAfterDis"
        Me.ChkAfterDis.Size = New System.Drawing.Size(52, 19)
        Me.ChkAfterDis.TabIndex = 15
        Me.ChkAfterDis.TabStop = False
        Me.ChkAfterDis.Text = "After"
        Me.ChkAfterDis.UseVisualStyleBackColor = True
        '
        'ChkBarcode
        '
        Me.ChkBarcode.AutoSize = True
        Me.ChkBarcode.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBarcode.Location = New System.Drawing.Point(1138, 40)
        Me.ChkBarcode.Name = "ChkBarcode"
        Me.ChkBarcode.Size = New System.Drawing.Size(69, 19)
        Me.ChkBarcode.TabIndex = 17
        Me.ChkBarcode.TabStop = False
        Me.ChkBarcode.Text = "Barcode"
        Me.ChkBarcode.UseVisualStyleBackColor = True
        '
        'ChkBatch
        '
        Me.ChkBatch.AutoSize = True
        Me.ChkBatch.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBatch.Location = New System.Drawing.Point(1222, 40)
        Me.ChkBatch.Name = "ChkBatch"
        Me.ChkBatch.Size = New System.Drawing.Size(56, 19)
        Me.ChkBatch.TabIndex = 20
        Me.ChkBatch.TabStop = False
        Me.ChkBatch.Text = "Batch"
        Me.ChkBatch.UseVisualStyleBackColor = True
        '
        'ChkIncl
        '
        Me.ChkIncl.AutoSize = True
        Me.ChkIncl.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkIncl.Location = New System.Drawing.Point(1138, 14)
        Me.ChkIncl.Name = "ChkIncl"
        Me.ChkIncl.Size = New System.Drawing.Size(73, 19)
        Me.ChkIncl.TabIndex = 16
        Me.ChkIncl.TabStop = False
        Me.ChkIncl.Text = "Inclusive"
        Me.ChkIncl.UseVisualStyleBackColor = True
        '
        'ChkShort
        '
        Me.ChkShort.AutoSize = True
        Me.ChkShort.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkShort.Location = New System.Drawing.Point(1223, 15)
        Me.ChkShort.Name = "ChkShort"
        Me.ChkShort.Size = New System.Drawing.Size(55, 19)
        Me.ChkShort.TabIndex = 19
        Me.ChkShort.TabStop = False
        Me.ChkShort.Text = "Short"
        Me.ChkShort.UseVisualStyleBackColor = True
        '
        'CmbRtyp
        '
        Me.CmbRtyp.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CmbRtyp.FormattingEnabled = True
        Me.CmbRtyp.Items.AddRange(New Object() {"By.Rate*Qty", "Value/Qty"})
        Me.CmbRtyp.Location = New System.Drawing.Point(681, 64)
        Me.CmbRtyp.Name = "CmbRtyp"
        Me.CmbRtyp.Size = New System.Drawing.Size(124, 23)
        Me.CmbRtyp.TabIndex = 9
        Me.CmbRtyp.TabStop = False
        '
        'CmbType
        '
        Me.CmbType.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CmbType.FormattingEnabled = True
        Me.CmbType.Items.AddRange(New Object() {"Purchase", "Transfer", "International Purchase"})
        Me.CmbType.Location = New System.Drawing.Point(449, 64)
        Me.CmbType.Name = "CmbType"
        Me.CmbType.Size = New System.Drawing.Size(124, 23)
        Me.CmbType.TabIndex = 8
        Me.CmbType.TabStop = False
        '
        'DtpBdt
        '
        Me.DtpBdt.CalendarFont = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpBdt.CalendarForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DtpBdt.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.DtpBdt.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpBdt.CustomFormat = "dd/MM/yyyy"
        Me.DtpBdt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpBdt.Location = New System.Drawing.Point(254, 66)
        Me.DtpBdt.Name = "DtpBdt"
        Me.DtpBdt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DtpBdt.Size = New System.Drawing.Size(118, 23)
        Me.DtpBdt.TabIndex = 3
        '
        'TxtOrdno
        '
        Me.TxtOrdno.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtOrdno.ForeColor = System.Drawing.Color.Black
        Me.TxtOrdno.Location = New System.Drawing.Point(900, 12)
        Me.TxtOrdno.Name = "TxtOrdno"
        Me.TxtOrdno.Size = New System.Drawing.Size(98, 23)
        Me.TxtOrdno.TabIndex = 10
        Me.TxtOrdno.TabStop = False
        '
        'txtSupCode
        '
        Me.txtSupCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSupCode.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupCode.ForeColor = System.Drawing.Color.Black
        Me.txtSupCode.Location = New System.Drawing.Point(449, 12)
        Me.txtSupCode.Name = "txtSupCode"
        Me.txtSupCode.Size = New System.Drawing.Size(91, 23)
        Me.txtSupCode.TabIndex = 5
        '
        'TxtCrp
        '
        Me.TxtCrp.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCrp.ForeColor = System.Drawing.Color.Black
        Me.TxtCrp.Location = New System.Drawing.Point(900, 38)
        Me.TxtCrp.Name = "TxtCrp"
        Me.TxtCrp.Size = New System.Drawing.Size(98, 23)
        Me.TxtCrp.TabIndex = 11
        Me.TxtCrp.TabStop = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(817, 15)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(68, 17)
        Me.Label23.TabIndex = 32
        Me.Label23.Text = "Order No."
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(191, 68)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(57, 17)
        Me.Label24.TabIndex = 31
        Me.Label24.Text = "Bill Date"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(623, 68)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(52, 17)
        Me.Label25.TabIndex = 32
        Me.Label25.Text = "Format"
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
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(820, 70)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(76, 17)
        Me.Label28.TabIndex = 32
        Me.Label28.Text = "Discount %"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(379, 68)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(57, 17)
        Me.Label29.TabIndex = 32
        Me.Label29.Text = "Bill Type"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(817, 42)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(77, 17)
        Me.Label30.TabIndex = 32
        Me.Label30.Text = "Credit Days"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(18, 44)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(56, 17)
        Me.Label31.TabIndex = 32
        Me.Label31.Text = "Vou No."
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(191, 42)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(50, 17)
        Me.Label32.TabIndex = 32
        Me.Label32.Text = "Bill No."
        '
        'Txtdisper
        '
        Me.Txtdisper.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtdisper.ForeColor = System.Drawing.Color.Black
        Me.Txtdisper.Location = New System.Drawing.Point(900, 68)
        Me.Txtdisper.Name = "Txtdisper"
        Me.Txtdisper.Size = New System.Drawing.Size(95, 23)
        Me.Txtdisper.TabIndex = 12
        Me.Txtdisper.TabStop = False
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
        Me.txtVouNo.Location = New System.Drawing.Point(92, 41)
        Me.txtVouNo.Name = "txtVouNo"
        Me.txtVouNo.Size = New System.Drawing.Size(93, 23)
        Me.txtVouNo.TabIndex = 1
        '
        'txtBillNo
        '
        Me.txtBillNo.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillNo.ForeColor = System.Drawing.Color.Black
        Me.txtBillNo.Location = New System.Drawing.Point(254, 37)
        Me.txtBillNo.MaxLength = 25
        Me.txtBillNo.Name = "txtBillNo"
        Me.txtBillNo.Size = New System.Drawing.Size(118, 23)
        Me.txtBillNo.TabIndex = 2
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(770, 436)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(63, 17)
        Me.Label19.TabIndex = 32
        Me.Label19.Text = "Add/Less"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(770, 410)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(63, 17)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "Total Qty"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(1062, 515)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(60, 17)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "Net Amt"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(1062, 411)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(37, 17)
        Me.Label12.TabIndex = 32
        Me.Label12.Text = "Total"
        '
        'TxtAdd
        '
        Me.TxtAdd.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAdd.ForeColor = System.Drawing.Color.Black
        Me.TxtAdd.Location = New System.Drawing.Point(853, 433)
        Me.TxtAdd.Name = "TxtAdd"
        Me.TxtAdd.ReadOnly = True
        Me.TxtAdd.Size = New System.Drawing.Size(183, 23)
        Me.TxtAdd.TabIndex = 126
        Me.TxtAdd.TabStop = False
        Me.TxtAdd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtExpPer
        '
        Me.TxtExpPer.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtExpPer.ForeColor = System.Drawing.Color.Black
        Me.TxtExpPer.Location = New System.Drawing.Point(853, 511)
        Me.TxtExpPer.Name = "TxtExpPer"
        Me.TxtExpPer.Size = New System.Drawing.Size(51, 23)
        Me.TxtExpPer.TabIndex = 129
        Me.TxtExpPer.TabStop = False
        Me.TxtExpPer.Visible = False
        '
        'TxtExp
        '
        Me.TxtExp.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtExp.ForeColor = System.Drawing.Color.Black
        Me.TxtExp.Location = New System.Drawing.Point(853, 511)
        Me.TxtExp.Name = "TxtExp"
        Me.TxtExp.Size = New System.Drawing.Size(183, 23)
        Me.TxtExp.TabIndex = 130
        Me.TxtExp.TabStop = False
        Me.TxtExp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblActot
        '
        Me.LblActot.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblActot.ForeColor = System.Drawing.Color.Black
        Me.LblActot.Location = New System.Drawing.Point(853, 485)
        Me.LblActot.Name = "LblActot"
        Me.LblActot.ReadOnly = True
        Me.LblActot.Size = New System.Drawing.Size(183, 23)
        Me.LblActot.TabIndex = 128
        Me.LblActot.TabStop = False
        Me.LblActot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LblActot.Visible = False
        '
        'LblNet
        '
        Me.LblNet.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNet.ForeColor = System.Drawing.Color.Black
        Me.LblNet.Location = New System.Drawing.Point(1138, 511)
        Me.LblNet.Name = "LblNet"
        Me.LblNet.ReadOnly = True
        Me.LblNet.Size = New System.Drawing.Size(165, 23)
        Me.LblNet.TabIndex = 115
        Me.LblNet.TabStop = False
        Me.LblNet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblQty
        '
        Me.LblQty.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblQty.ForeColor = System.Drawing.Color.Black
        Me.LblQty.Location = New System.Drawing.Point(853, 407)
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
        Me.LblTot.Location = New System.Drawing.Point(1138, 407)
        Me.LblTot.Name = "LblTot"
        Me.LblTot.ReadOnly = True
        Me.LblTot.Size = New System.Drawing.Size(165, 23)
        Me.LblTot.TabIndex = 107
        Me.LblTot.TabStop = False
        Me.LblTot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblDis
        '
        Me.LblDis.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDis.ForeColor = System.Drawing.Color.Black
        Me.LblDis.Location = New System.Drawing.Point(1138, 433)
        Me.LblDis.Name = "LblDis"
        Me.LblDis.ReadOnly = True
        Me.LblDis.Size = New System.Drawing.Size(165, 23)
        Me.LblDis.TabIndex = 108
        Me.LblDis.TabStop = False
        Me.LblDis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblTax
        '
        Me.LblTax.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTax.ForeColor = System.Drawing.Color.Black
        Me.LblTax.Location = New System.Drawing.Point(1138, 459)
        Me.LblTax.Name = "LblTax"
        Me.LblTax.ReadOnly = True
        Me.LblTax.Size = New System.Drawing.Size(165, 23)
        Me.LblTax.TabIndex = 110
        Me.LblTax.TabStop = False
        Me.LblTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtLess
        '
        Me.TxtLess.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtLess.ForeColor = System.Drawing.Color.Black
        Me.TxtLess.Location = New System.Drawing.Point(853, 459)
        Me.TxtLess.Name = "TxtLess"
        Me.TxtLess.Size = New System.Drawing.Size(183, 23)
        Me.TxtLess.TabIndex = 127
        Me.TxtLess.TabStop = False
        Me.TxtLess.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtLess.Visible = False
        '
        'LblCoin
        '
        Me.LblCoin.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCoin.ForeColor = System.Drawing.Color.Black
        Me.LblCoin.Location = New System.Drawing.Point(1138, 485)
        Me.LblCoin.Name = "LblCoin"
        Me.LblCoin.Size = New System.Drawing.Size(165, 23)
        Me.LblCoin.TabIndex = 111
        Me.LblCoin.TabStop = False
        Me.LblCoin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LblCoin.Visible = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(770, 514)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(67, 17)
        Me.Label22.TabIndex = 32
        Me.Label22.Text = "Exps Cost"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(770, 488)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(58, 17)
        Me.Label21.TabIndex = 32
        Me.Label21.Text = "Adj Amt"
        Me.Label21.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(770, 462)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(63, 17)
        Me.Label20.TabIndex = 32
        Me.Label20.Text = "Less Amt"
        Me.Label20.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(1062, 489)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(70, 17)
        Me.Label18.TabIndex = 32
        Me.Label18.Text = "Round Off"
        Me.Label18.Visible = False
        '
        'lbltaxCaption
        '
        Me.lbltaxCaption.AutoSize = True
        Me.lbltaxCaption.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltaxCaption.ForeColor = System.Drawing.Color.Black
        Me.lbltaxCaption.Location = New System.Drawing.Point(1062, 463)
        Me.lbltaxCaption.Name = "lbltaxCaption"
        Me.lbltaxCaption.Size = New System.Drawing.Size(28, 17)
        Me.lbltaxCaption.TabIndex = 32
        Me.lbltaxCaption.Text = "Tax"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(1062, 437)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(61, 17)
        Me.Label14.TabIndex = 32
        Me.Label14.Text = "Discount"
        '
        'PnlPending
        '
        Me.PnlPending.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlPending.Controls.Add(Me.DgvPendet)
        Me.PnlPending.Controls.Add(Me.DgvPending)
        Me.PnlPending.Controls.Add(Me.BtnPclose)
        Me.PnlPending.Location = New System.Drawing.Point(101, 161)
        Me.PnlPending.Name = "PnlPending"
        Me.PnlPending.Size = New System.Drawing.Size(797, 317)
        Me.PnlPending.TabIndex = 292
        Me.PnlPending.Visible = False
        '
        'DgvPendet
        '
        Me.DgvPendet.AllowUserToAddRows = False
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.AliceBlue
        Me.DgvPendet.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle26
        Me.DgvPendet.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvPendet.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle27
        Me.DgvPendet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvPendet.DefaultCellStyle = DataGridViewCellStyle28
        Me.DgvPendet.Location = New System.Drawing.Point(6, 17)
        Me.DgvPendet.Name = "DgvPendet"
        Me.DgvPendet.ReadOnly = True
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvPendet.RowHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.DgvPendet.RowHeadersVisible = False
        Me.DgvPendet.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DgvPendet.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.DgvPendet.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgvPendet.Size = New System.Drawing.Size(771, 244)
        Me.DgvPendet.TabIndex = 316
        Me.DgvPendet.Visible = False
        '
        'DgvPending
        '
        Me.DgvPending.AllowUserToAddRows = False
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.AliceBlue
        Me.DgvPending.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle30
        Me.DgvPending.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvPending.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle31
        Me.DgvPending.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvPending.DefaultCellStyle = DataGridViewCellStyle32
        Me.DgvPending.Location = New System.Drawing.Point(6, 15)
        Me.DgvPending.Name = "DgvPending"
        Me.DgvPending.ReadOnly = True
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvPending.RowHeadersDefaultCellStyle = DataGridViewCellStyle33
        Me.DgvPending.RowHeadersVisible = False
        Me.DgvPending.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DgvPending.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.DgvPending.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgvPending.Size = New System.Drawing.Size(771, 244)
        Me.DgvPending.TabIndex = 315
        '
        'BtnPclose
        '
        Me.BtnPclose.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnPclose.CausesValidation = False
        Me.BtnPclose.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPclose.ForeColor = System.Drawing.Color.White
        Me.BtnPclose.Image = CType(resources.GetObject("BtnPclose.Image"), System.Drawing.Image)
        Me.BtnPclose.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnPclose.Location = New System.Drawing.Point(673, 267)
        Me.BtnPclose.Name = "BtnPclose"
        Me.BtnPclose.Size = New System.Drawing.Size(104, 45)
        Me.BtnPclose.TabIndex = 314
        Me.BtnPclose.Text = "&Close"
        Me.BtnPclose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnPclose.UseVisualStyleBackColor = False
        '
        'FraBarcode
        '
        Me.FraBarcode.BackColor = System.Drawing.Color.AliceBlue
        Me.FraBarcode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FraBarcode.Controls.Add(Me.DgBarcode)
        Me.FraBarcode.Controls.Add(Me.ChkMrp)
        Me.FraBarcode.Controls.Add(Me.BtnBarclose)
        Me.FraBarcode.Controls.Add(Me.BtnPrint)
        Me.FraBarcode.Location = New System.Drawing.Point(109, 120)
        Me.FraBarcode.Name = "FraBarcode"
        Me.FraBarcode.Size = New System.Drawing.Size(919, 387)
        Me.FraBarcode.TabIndex = 96
        Me.FraBarcode.TabStop = False
        Me.FraBarcode.Visible = False
        '
        'DgBarcode
        '
        Me.DgBarcode.AllowUserToAddRows = False
        Me.DgBarcode.AllowUserToDeleteRows = False
        DataGridViewCellStyle34.BackColor = System.Drawing.Color.AliceBlue
        Me.DgBarcode.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle34
        Me.DgBarcode.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle35.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle35.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgBarcode.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle35
        Me.DgBarcode.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle36.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle36.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle36.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgBarcode.DefaultCellStyle = DataGridViewCellStyle36
        Me.DgBarcode.Location = New System.Drawing.Point(6, 19)
        Me.DgBarcode.Name = "DgBarcode"
    End Sub
End Class
End Namespace
