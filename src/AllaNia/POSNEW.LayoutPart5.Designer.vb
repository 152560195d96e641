Namespace allaNia
Partial Class POSNEW
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure contains part 5 of the design.

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(POSNEW))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.BtnPayOther.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnPayOther.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPayOther.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPayOther.ForeColor = System.Drawing.Color.White
        Me.BtnPayOther.Image = CType(resources.GetObject("BtnPayOther.Image"), System.Drawing.Image)
        Me.BtnPayOther.Location = New System.Drawing.Point(3, 138)
        Me.BtnPayOther.Name = "BtnPayOther"
        Me.BtnPayOther.Size = New System.Drawing.Size(180, 66)
        Me.BtnPayOther.TabIndex = 0
        Me.BtnPayOther.TabStop = False
        Me.BtnPayOther.Text = "F4-Others"
        Me.BtnPayOther.UseVisualStyleBackColor = False
        '
        'BtnPayCard
        '
        Me.BtnPayCard.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnPayCard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPayCard.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPayCard.ForeColor = System.Drawing.Color.White
        Me.BtnPayCard.Image = CType(resources.GetObject("BtnPayCard.Image"), System.Drawing.Image)
        Me.BtnPayCard.Location = New System.Drawing.Point(3, 69)
        Me.BtnPayCard.Name = "BtnPayCard"
        Me.BtnPayCard.Size = New System.Drawing.Size(180, 66)
        Me.BtnPayCard.TabIndex = 0
        Me.BtnPayCard.TabStop = False
        Me.BtnPayCard.Text = "F2-Card"
        Me.BtnPayCard.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.Panel3.Location = New System.Drawing.Point(270, 6)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(16, 343)
        Me.Panel3.TabIndex = 1
        '
        'CmdPoint
        '
        Me.CmdPoint.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdPoint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdPoint.Font = New System.Drawing.Font("Segoe UI", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdPoint.ForeColor = System.Drawing.Color.White
        Me.CmdPoint.Image = CType(resources.GetObject("CmdPoint.Image"), System.Drawing.Image)
        Me.CmdPoint.Location = New System.Drawing.Point(8, 213)
        Me.CmdPoint.Name = "CmdPoint"
        Me.CmdPoint.Size = New System.Drawing.Size(85, 66)
        Me.CmdPoint.TabIndex = 0
        Me.CmdPoint.TabStop = False
        Me.CmdPoint.Text = "."
        Me.CmdPoint.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.CmdPoint.UseVisualStyleBackColor = False
        '
        'BtnHd
        '
        Me.BtnHd.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnHd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHd.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnHd.ForeColor = System.Drawing.Color.White
        Me.BtnHd.Image = CType(resources.GetObject("BtnHd.Image"), System.Drawing.Image)
        Me.BtnHd.Location = New System.Drawing.Point(378, 354)
        Me.BtnHd.Name = "BtnHd"
        Me.BtnHd.Size = New System.Drawing.Size(91, 60)
        Me.BtnHd.TabIndex = 0
        Me.BtnHd.TabStop = False
        Me.BtnHd.Text = "Home Delivery"
        Me.BtnHd.UseVisualStyleBackColor = False
        '
        'CmdSrpay
        '
        Me.CmdSrpay.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSrpay.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSrpay.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSrpay.ForeColor = System.Drawing.Color.White
        Me.CmdSrpay.Image = CType(resources.GetObject("CmdSrpay.Image"), System.Drawing.Image)
        Me.CmdSrpay.Location = New System.Drawing.Point(286, 354)
        Me.CmdSrpay.Name = "CmdSrpay"
        Me.CmdSrpay.Size = New System.Drawing.Size(91, 60)
        Me.CmdSrpay.TabIndex = 0
        Me.CmdSrpay.TabStop = False
        Me.CmdSrpay.Text = "S Return Payment"
        Me.CmdSrpay.UseVisualStyleBackColor = False
        '
        'BtnSave
        '
        Me.BtnSave.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave.ForeColor = System.Drawing.Color.White
        Me.BtnSave.Image = CType(resources.GetObject("BtnSave.Image"), System.Drawing.Image)
        Me.BtnSave.Location = New System.Drawing.Point(8, 420)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(93, 60)
        Me.BtnSave.TabIndex = 0
        Me.BtnSave.TabStop = False
        Me.BtnSave.Text = "Hold"
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'BtnUpdate
        '
        Me.BtnUpdate.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnUpdate.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUpdate.ForeColor = System.Drawing.Color.White
        Me.BtnUpdate.Image = CType(resources.GetObject("BtnUpdate.Image"), System.Drawing.Image)
        Me.BtnUpdate.Location = New System.Drawing.Point(102, 420)
        Me.BtnUpdate.Name = "BtnUpdate"
        Me.BtnUpdate.Size = New System.Drawing.Size(91, 60)
        Me.BtnUpdate.TabIndex = 0
        Me.BtnUpdate.TabStop = False
        Me.BtnUpdate.Text = "Recall"
        Me.BtnUpdate.UseVisualStyleBackColor = False
        '
        'cmd9
        '
        Me.cmd9.BackColor = System.Drawing.Color.SteelBlue
        Me.cmd9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd9.Font = New System.Drawing.Font("Segoe UI", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd9.ForeColor = System.Drawing.Color.White
        Me.cmd9.Image = CType(resources.GetObject("cmd9.Image"), System.Drawing.Image)
        Me.cmd9.Location = New System.Drawing.Point(182, 4)
        Me.cmd9.Name = "cmd9"
        Me.cmd9.Size = New System.Drawing.Size(85, 66)
        Me.cmd9.TabIndex = 0
        Me.cmd9.TabStop = False
        Me.cmd9.Text = "9"
        Me.cmd9.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmd9.UseVisualStyleBackColor = False
        '
        'BtnCopy
        '
        Me.BtnCopy.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCopy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCopy.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCopy.ForeColor = System.Drawing.Color.White
        Me.BtnCopy.Image = CType(resources.GetObject("BtnCopy.Image"), System.Drawing.Image)
        Me.BtnCopy.Location = New System.Drawing.Point(8, 354)
        Me.BtnCopy.Name = "BtnCopy"
        Me.BtnCopy.Size = New System.Drawing.Size(93, 60)
        Me.BtnCopy.TabIndex = 0
        Me.BtnCopy.TabStop = False
        Me.BtnCopy.Text = "Copy"
        Me.BtnCopy.UseVisualStyleBackColor = False
        '
        'BtnCashDisc
        '
        Me.BtnCashDisc.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCashDisc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCashDisc.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCashDisc.ForeColor = System.Drawing.Color.White
        Me.BtnCashDisc.Image = CType(resources.GetObject("BtnCashDisc.Image"), System.Drawing.Image)
        Me.BtnCashDisc.Location = New System.Drawing.Point(194, 420)
        Me.BtnCashDisc.Name = "BtnCashDisc"
        Me.BtnCashDisc.Size = New System.Drawing.Size(91, 60)
        Me.BtnCashDisc.TabIndex = 0
        Me.BtnCashDisc.TabStop = False
        Me.BtnCashDisc.Text = "Discount"
        Me.BtnCashDisc.UseVisualStyleBackColor = False
        '
        'Cmd7
        '
        Me.Cmd7.BackColor = System.Drawing.Color.SteelBlue
        Me.Cmd7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd7.Font = New System.Drawing.Font("Segoe UI", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd7.ForeColor = System.Drawing.Color.White
        Me.Cmd7.Image = CType(resources.GetObject("Cmd7.Image"), System.Drawing.Image)
        Me.Cmd7.Location = New System.Drawing.Point(8, 4)
        Me.Cmd7.Name = "Cmd7"
        Me.Cmd7.Size = New System.Drawing.Size(85, 66)
        Me.Cmd7.TabIndex = 0
        Me.Cmd7.TabStop = False
        Me.Cmd7.Text = "7"
        Me.Cmd7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Cmd7.UseVisualStyleBackColor = False
        '
        'cmd8
        '
        Me.cmd8.BackColor = System.Drawing.Color.SteelBlue
        Me.cmd8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd8.Font = New System.Drawing.Font("Segoe UI", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd8.ForeColor = System.Drawing.Color.White
        Me.cmd8.Image = CType(resources.GetObject("cmd8.Image"), System.Drawing.Image)
        Me.cmd8.Location = New System.Drawing.Point(95, 4)
        Me.cmd8.Name = "cmd8"
        Me.cmd8.Size = New System.Drawing.Size(85, 66)
        Me.cmd8.TabIndex = 0
        Me.cmd8.TabStop = False
        Me.cmd8.Text = "8"
        Me.cmd8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmd8.UseVisualStyleBackColor = False
        '
        'Cmd3
        '
        Me.Cmd3.BackColor = System.Drawing.Color.SteelBlue
        Me.Cmd3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd3.Font = New System.Drawing.Font("Segoe UI", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd3.ForeColor = System.Drawing.Color.White
        Me.Cmd3.Image = CType(resources.GetObject("Cmd3.Image"), System.Drawing.Image)
        Me.Cmd3.Location = New System.Drawing.Point(182, 144)
        Me.Cmd3.Name = "Cmd3"
        Me.Cmd3.Size = New System.Drawing.Size(85, 66)
        Me.Cmd3.TabIndex = 0
        Me.Cmd3.TabStop = False
        Me.Cmd3.Text = "3"
        Me.Cmd3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Cmd3.UseVisualStyleBackColor = False
        '
        'cmd4
        '
        Me.cmd4.BackColor = System.Drawing.Color.SteelBlue
        Me.cmd4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd4.Font = New System.Drawing.Font("Segoe UI", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd4.ForeColor = System.Drawing.Color.White
        Me.cmd4.Image = CType(resources.GetObject("cmd4.Image"), System.Drawing.Image)
        Me.cmd4.Location = New System.Drawing.Point(8, 74)
        Me.cmd4.Name = "cmd4"
        Me.cmd4.Size = New System.Drawing.Size(85, 66)
        Me.cmd4.TabIndex = 0
        Me.cmd4.TabStop = False
        Me.cmd4.Text = "4"
        Me.cmd4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmd4.UseVisualStyleBackColor = False
        '
        'CmdCust
        '
        Me.CmdCust.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdCust.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdCust.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCust.ForeColor = System.Drawing.Color.White
        Me.CmdCust.Image = CType(resources.GetObject("CmdCust.Image"), System.Drawing.Image)
        Me.CmdCust.Location = New System.Drawing.Point(102, 354)
        Me.CmdCust.Name = "CmdCust"
        Me.CmdCust.Size = New System.Drawing.Size(91, 60)
        Me.CmdCust.TabIndex = 0
        Me.CmdCust.TabStop = False
        Me.CmdCust.Text = "Customer"
        Me.CmdCust.UseVisualStyleBackColor = False
        '
        'cmd1
        '
        Me.cmd1.BackColor = System.Drawing.Color.SteelBlue
        Me.cmd1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd1.Font = New System.Drawing.Font("Segoe UI", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd1.ForeColor = System.Drawing.Color.White
        Me.cmd1.Image = CType(resources.GetObject("cmd1.Image"), System.Drawing.Image)
        Me.cmd1.Location = New System.Drawing.Point(8, 143)
        Me.cmd1.Name = "cmd1"
        Me.cmd1.Size = New System.Drawing.Size(85, 66)
        Me.cmd1.TabIndex = 0
        Me.cmd1.TabStop = False
        Me.cmd1.Text = "1"
        Me.cmd1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.cmd1.UseVisualStyleBackColor = False
        '
        'BtnClose
        '
        Me.BtnClose.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClose.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.ForeColor = System.Drawing.Color.White
        Me.BtnClose.Image = CType(resources.GetObject("BtnClose.Image"), System.Drawing.Image)
        Me.BtnClose.Location = New System.Drawing.Point(378, 420)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(91, 60)
        Me.BtnClose.TabIndex = 0
        Me.BtnClose.TabStop = False
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = False
        '
        'Cmd6
        '
        Me.Cmd6.BackColor = System.Drawing.Color.SteelBlue
        Me.Cmd6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd6.Font = New System.Drawing.Font("Segoe UI", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd6.ForeColor = System.Drawing.Color.White
        Me.Cmd6.Image = CType(resources.GetObject("Cmd6.Image"), System.Drawing.Image)
        Me.Cmd6.Location = New System.Drawing.Point(182, 74)
        Me.Cmd6.Name = "Cmd6"
        Me.Cmd6.Size = New System.Drawing.Size(85, 66)
        Me.Cmd6.TabIndex = 0
        Me.Cmd6.TabStop = False
        Me.Cmd6.Text = "6"
        Me.Cmd6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Cmd6.UseVisualStyleBackColor = False
        '
        'BtnCheckOffer
        '
        Me.BtnCheckOffer.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCheckOffer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCheckOffer.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCheckOffer.ForeColor = System.Drawing.Color.White
        Me.BtnCheckOffer.Image = CType(resources.GetObject("BtnCheckOffer.Image"), System.Drawing.Image)
        Me.BtnCheckOffer.Location = New System.Drawing.Point(286, 420)
        Me.BtnCheckOffer.Name = "BtnCheckOffer"
        Me.BtnCheckOffer.Size = New System.Drawing.Size(91, 60)
        Me.BtnCheckOffer.TabIndex = 0
        Me.BtnCheckOffer.TabStop = False
        Me.BtnCheckOffer.Text = "Offer"
        Me.BtnCheckOffer.UseVisualStyleBackColor = False
        '
        'BtnCancel
        '
        Me.BtnCancel.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCancel.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCancel.ForeColor = System.Drawing.Color.White
        Me.BtnCancel.Image = CType(resources.GetObject("BtnCancel.Image"), System.Drawing.Image)
        Me.BtnCancel.Location = New System.Drawing.Point(194, 354)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(91, 60)
        Me.BtnCancel.TabIndex = 0
        Me.BtnCancel.TabStop = False
        Me.BtnCancel.Text = "Cancel"
        Me.BtnCancel.UseVisualStyleBackColor = False
        '
        'CmdClear
        '
        Me.CmdClear.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdClear.Font = New System.Drawing.Font("Segoe UI", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClear.ForeColor = System.Drawing.Color.White
        Me.CmdClear.Image = CType(resources.GetObject("CmdClear.Image"), System.Drawing.Image)
        Me.CmdClear.Location = New System.Drawing.Point(8, 282)
        Me.CmdClear.Name = "CmdClear"
        Me.CmdClear.Size = New System.Drawing.Size(85, 66)
        Me.CmdClear.TabIndex = 0
        Me.CmdClear.TabStop = False
        Me.CmdClear.Text = "BS"
        Me.CmdClear.UseVisualStyleBackColor = False
        '
        'Cmd0
        '
        Me.Cmd0.BackColor = System.Drawing.Color.SteelBlue
        Me.Cmd0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd0.Font = New System.Drawing.Font("Segoe UI", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd0.ForeColor = System.Drawing.Color.White
        Me.Cmd0.Image = CType(resources.GetObject("Cmd0.Image"), System.Drawing.Image)
        Me.Cmd0.Location = New System.Drawing.Point(95, 213)
        Me.Cmd0.Name = "Cmd0"
        Me.Cmd0.Size = New System.Drawing.Size(85, 66)
        Me.Cmd0.TabIndex = 0
        Me.Cmd0.TabStop = False
        Me.Cmd0.Text = "0"
        Me.Cmd0.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Cmd0.UseVisualStyleBackColor = False
        '
        'BtnLeft
        '
        Me.BtnLeft.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnLeft.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnLeft.Font = New System.Drawing.Font("Segoe UI", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnLeft.ForeColor = System.Drawing.Color.White
        Me.BtnLeft.Image = CType(resources.GetObject("BtnLeft.Image"), System.Drawing.Image)
        Me.BtnLeft.Location = New System.Drawing.Point(95, 282)
        Me.BtnLeft.Name = "BtnLeft"
        Me.BtnLeft.Size = New System.Drawing.Size(85, 66)
        Me.BtnLeft.TabIndex = 0
        Me.BtnLeft.TabStop = False
        Me.BtnLeft.Text = "Delete"
        Me.BtnLeft.UseVisualStyleBackColor = False
        '
        'BtnRight
        '
        Me.BtnRight.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnRight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnRight.Font = New System.Drawing.Font("Segoe UI", 21.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRight.ForeColor = System.Drawing.Color.White
        Me.BtnRight.Image = CType(resources.GetObject("BtnRight.Image"), System.Drawing.Image)
        Me.BtnRight.Location = New System.Drawing.Point(182, 282)
        Me.BtnRight.Name = "BtnRight"
        Me.BtnRight.Size = New System.Drawing.Size(85, 66)
        Me.BtnRight.TabIndex = 0
        Me.BtnRight.TabStop = False
        Me.BtnRight.Text = "Edit"
        Me.BtnRight.UseVisualStyleBackColor = False
        '
        'Cmd00
        '
        Me.Cmd00.BackColor = System.Drawing.Color.SteelBlue
        Me.Cmd00.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd00.Font = New System.Drawing.Font("Segoe UI", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Cmd00.ForeColor = System.Drawing.Color.White
        Me.Cmd00.Image = CType(resources.GetObject("Cmd00.Image"), System.Drawing.Image)
        Me.Cmd00.Location = New System.Drawing.Point(182, 213)
        Me.Cmd00.Name = "Cmd00"
        Me.Cmd00.Size = New System.Drawing.Size(85, 66)
        Me.Cmd00.TabIndex = 0
        Me.Cmd00.TabStop = False
        Me.Cmd00.Text = "00"
        Me.Cmd00.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Cmd00.UseVisualStyleBackColor = False
        '
        'Cmd5
        '
        Me.Cmd5.BackColor = System.Drawing.Color.SteelBlue
        Me.Cmd5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd5.Font = New System.Drawing.Font("Segoe UI", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd5.ForeColor = System.Drawing.Color.White
        Me.Cmd5.Image = CType(resources.GetObject("Cmd5.Image"), System.Drawing.Image)
        Me.Cmd5.Location = New System.Drawing.Point(95, 74)
        Me.Cmd5.Name = "Cmd5"
        Me.Cmd5.Size = New System.Drawing.Size(85, 66)
        Me.Cmd5.TabIndex = 0
        Me.Cmd5.TabStop = False
        Me.Cmd5.Text = "5"
        Me.Cmd5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Cmd5.UseVisualStyleBackColor = False
        '
        'Cmd2
        '
        Me.Cmd2.BackColor = System.Drawing.Color.SteelBlue
        Me.Cmd2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd2.Font = New System.Drawing.Font("Segoe UI", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd2.ForeColor = System.Drawing.Color.White
        Me.Cmd2.Image = CType(resources.GetObject("Cmd2.Image"), System.Drawing.Image)
        Me.Cmd2.Location = New System.Drawing.Point(95, 144)
        Me.Cmd2.Name = "Cmd2"
        Me.Cmd2.Size = New System.Drawing.Size(85, 66)
        Me.Cmd2.TabIndex = 0
        Me.Cmd2.TabStop = False
        Me.Cmd2.Text = "2"
        Me.Cmd2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Cmd2.UseVisualStyleBackColor = False
        '
        'PanelFav
        '
        Me.PanelFav.Controls.Add(Me.BtnFavOk)
        Me.PanelFav.Controls.Add(Me.DgvFav)
        Me.PanelFav.Location = New System.Drawing.Point(529, 151)
        Me.PanelFav.Name = "PanelFav"
        Me.PanelFav.Size = New System.Drawing.Size(480, 532)
        Me.PanelFav.TabIndex = 40
        Me.PanelFav.Visible = False
        '
        'BtnFavOk
        '
        Me.BtnFavOk.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnFavOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFavOk.Font = New System.Drawing.Font("Segoe UI", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnFavOk.ForeColor = System.Drawing.Color.White
        Me.BtnFavOk.Image = CType(resources.GetObject("BtnFavOk.Image"), System.Drawing.Image)
        Me.BtnFavOk.Location = New System.Drawing.Point(10, 465)
        Me.BtnFavOk.Name = "BtnFavOk"
        Me.BtnFavOk.Size = New System.Drawing.Size(460, 52)
        Me.BtnFavOk.TabIndex = 147
        Me.BtnFavOk.TabStop = False
        Me.BtnFavOk.Text = "Ok"
        Me.BtnFavOk.UseVisualStyleBackColor = False
        '
        'DgvFav
        '
        Me.DgvFav.AllowUserToAddRows = False
        Me.DgvFav.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvFav.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvFav.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvFav.DefaultCellStyle = DataGridViewCellStyle2
        Me.DgvFav.Location = New System.Drawing.Point(8, 5)
        Me.DgvFav.Name = "DgvFav"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvFav.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DgvFav.RowHeadersVisible = False
        Me.DgvFav.Size = New System.Drawing.Size(463, 451)
        Me.DgvFav.TabIndex = 3
        '
        'ErrMsg
        '
        Me.ErrMsg.ContainerControl = Me
        '
        'ListHold
        '
        Me.ListHold.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListHold.ForeColor = System.Drawing.Color.SeaGreen
        Me.ListHold.FormattingEnabled = True
        Me.ListHold.ItemHeight = 20
        Me.ListHold.Location = New System.Drawing.Point(444, 241)
        Me.ListHold.Name = "ListHold"
        Me.ListHold.Size = New System.Drawing.Size(136, 224)
        Me.ListHold.TabIndex = 1
        Me.ListHold.TabStop = False
        Me.ListHold.Visible = False
        '
        'POSNEW
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(1025, 707)
        Me.Controls.Add(Me.ListHold)
        Me.Controls.Add(Me.PnlSub)
        Me.Controls.Add(Me.PnlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "POSNEW"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Billing"
        CType(Me.DgvItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlSub.ResumeLayout(False)
        Me.PnlSub.PerformLayout()
        CType(Me.DgvPack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvOffer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraAlpha.ResumeLayout(False)
        Me.FraStock.ResumeLayout(False)
        Me.FraStock.PerformLayout()
        CType(Me.DgStock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlMain.ResumeLayout(False)
        Me.PnlSub2.ResumeLayout(False)
        Me.AltCash.ResumeLayout(False)
        Me.AltCash.PerformLayout()
        Me.FraSr.ResumeLayout(False)
        Me.FraSr.PerformLayout()
        Me.GrpCredit.ResumeLayout(False)
        Me.GrpCredit.PerformLayout()
        Me.FraRedeem.ResumeLayout(False)
        Me.FraRedeem.PerformLayout()
        Me.FraDisc.ResumeLayout(False)
        Me.FraDisc.PerformLayout()
        CType(Me.DgvPay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraHd.ResumeLayout(False)
        Me.FraHd.PerformLayout()
        Me.GrpCreditH.ResumeLayout(False)
        Me.GrpCreditH.PerformLayout()
        CType(Me.DgvHd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpCancel.ResumeLayout(False)
        Me.GrpCancel.PerformLayout()
        Me.GrpC1.ResumeLayout(False)
        Me.GrpC1.PerformLayout()
        CType(Me.DgvNostock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraFinger.ResumeLayout(False)
        Me.FraFinger.PerformLayout()
        CType(Me.pbFingerprint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpCopy.ResumeLayout(False)
        Me.GrpCopy.PerformLayout()
        Me.AltPayment.ResumeLayout(False)
        Me.AltPayment.PerformLayout()
        Me.FrSrpay.ResumeLayout(False)
        Me.FrSrpay.PerformLayout()
        Me.FraCardpayment.ResumeLayout(False)
        Me.FraCashPayment.ResumeLayout(False)
        Me.FraCashPayment.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.PanelEDIT.ResumeLayout(False)
        Me.PanelEDIT.PerformLayout()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panelstatusbar.ResumeLayout(False)
        Me.Panelstatusbar.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panelpaybuttons.ResumeLayout(False)
        Me.PanelFav.ResumeLayout(False)
        CType(Me.DgvFav, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrMsg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
