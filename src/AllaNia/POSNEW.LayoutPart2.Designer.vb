Namespace allaNia
Partial Class POSNEW
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(POSNEW))
        Me.CmdU.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdU.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdU.CausesValidation = False
        Me.CmdU.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdU.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdU.ForeColor = System.Drawing.Color.White
        Me.CmdU.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdU.Location = New System.Drawing.Point(420, -2)
        Me.CmdU.Name = "CmdU"
        Me.CmdU.Size = New System.Drawing.Size(64, 52)
        Me.CmdU.TabIndex = 80
        Me.CmdU.TabStop = False
        Me.CmdU.Text = "U"
        Me.CmdU.UseVisualStyleBackColor = False
        '
        'CmdT
        '
        Me.CmdT.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdT.CausesValidation = False
        Me.CmdT.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdT.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdT.ForeColor = System.Drawing.Color.White
        Me.CmdT.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdT.Location = New System.Drawing.Point(285, -2)
        Me.CmdT.Name = "CmdT"
        Me.CmdT.Size = New System.Drawing.Size(64, 52)
        Me.CmdT.TabIndex = 79
        Me.CmdT.TabStop = False
        Me.CmdT.Text = "T"
        Me.CmdT.UseVisualStyleBackColor = False
        '
        'CmdS
        '
        Me.CmdS.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdS.CausesValidation = False
        Me.CmdS.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdS.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdS.ForeColor = System.Drawing.Color.White
        Me.CmdS.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdS.Location = New System.Drawing.Point(88, 54)
        Me.CmdS.Name = "CmdS"
        Me.CmdS.Size = New System.Drawing.Size(64, 52)
        Me.CmdS.TabIndex = 78
        Me.CmdS.TabStop = False
        Me.CmdS.Text = "S"
        Me.CmdS.UseVisualStyleBackColor = False
        '
        'CmdR
        '
        Me.CmdR.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdR.CausesValidation = False
        Me.CmdR.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdR.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdR.ForeColor = System.Drawing.Color.White
        Me.CmdR.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdR.Location = New System.Drawing.Point(216, -2)
        Me.CmdR.Name = "CmdR"
        Me.CmdR.Size = New System.Drawing.Size(64, 52)
        Me.CmdR.TabIndex = 77
        Me.CmdR.TabStop = False
        Me.CmdR.Text = "R"
        Me.CmdR.UseVisualStyleBackColor = False
        '
        'CmdQ
        '
        Me.CmdQ.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdQ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdQ.CausesValidation = False
        Me.CmdQ.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdQ.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdQ.ForeColor = System.Drawing.Color.White
        Me.CmdQ.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdQ.Location = New System.Drawing.Point(19, -2)
        Me.CmdQ.Name = "CmdQ"
        Me.CmdQ.Size = New System.Drawing.Size(64, 52)
        Me.CmdQ.TabIndex = 76
        Me.CmdQ.TabStop = False
        Me.CmdQ.Text = "Q"
        Me.CmdQ.UseVisualStyleBackColor = False
        '
        'CmdP
        '
        Me.CmdP.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdP.CausesValidation = False
        Me.CmdP.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdP.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdP.ForeColor = System.Drawing.Color.White
        Me.CmdP.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdP.Location = New System.Drawing.Point(626, -2)
        Me.CmdP.Name = "CmdP"
        Me.CmdP.Size = New System.Drawing.Size(64, 52)
        Me.CmdP.TabIndex = 75
        Me.CmdP.TabStop = False
        Me.CmdP.Text = "P"
        Me.CmdP.UseVisualStyleBackColor = False
        '
        'CmdO
        '
        Me.CmdO.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdO.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdO.CausesValidation = False
        Me.CmdO.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdO.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdO.ForeColor = System.Drawing.Color.White
        Me.CmdO.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdO.Location = New System.Drawing.Point(559, -2)
        Me.CmdO.Name = "CmdO"
        Me.CmdO.Size = New System.Drawing.Size(64, 52)
        Me.CmdO.TabIndex = 74
        Me.CmdO.TabStop = False
        Me.CmdO.Text = "O"
        Me.CmdO.UseVisualStyleBackColor = False
        '
        'CmdN
        '
        Me.CmdN.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdN.CausesValidation = False
        Me.CmdN.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdN.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdN.ForeColor = System.Drawing.Color.White
        Me.CmdN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdN.Location = New System.Drawing.Point(420, 112)
        Me.CmdN.Name = "CmdN"
        Me.CmdN.Size = New System.Drawing.Size(64, 52)
        Me.CmdN.TabIndex = 73
        Me.CmdN.TabStop = False
        Me.CmdN.Text = "N"
        Me.CmdN.UseVisualStyleBackColor = False
        '
        'cmdM
        '
        Me.cmdM.BackColor = System.Drawing.Color.DarkSlateGray
        Me.cmdM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdM.CausesValidation = False
        Me.cmdM.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdM.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdM.ForeColor = System.Drawing.Color.White
        Me.cmdM.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdM.Location = New System.Drawing.Point(487, 112)
        Me.cmdM.Name = "cmdM"
        Me.cmdM.Size = New System.Drawing.Size(64, 52)
        Me.cmdM.TabIndex = 72
        Me.cmdM.TabStop = False
        Me.cmdM.Text = "M"
        Me.cmdM.UseVisualStyleBackColor = False
        '
        'CmdG
        '
        Me.CmdG.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdG.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdG.CausesValidation = False
        Me.CmdG.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdG.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdG.ForeColor = System.Drawing.Color.White
        Me.CmdG.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdG.Location = New System.Drawing.Point(285, 54)
        Me.CmdG.Name = "CmdG"
        Me.CmdG.Size = New System.Drawing.Size(64, 52)
        Me.CmdG.TabIndex = 71
        Me.CmdG.TabStop = False
        Me.CmdG.Text = "G"
        Me.CmdG.UseVisualStyleBackColor = False
        '
        'CmdF
        '
        Me.CmdF.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdF.CausesValidation = False
        Me.CmdF.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdF.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdF.ForeColor = System.Drawing.Color.White
        Me.CmdF.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdF.Location = New System.Drawing.Point(216, 54)
        Me.CmdF.Name = "CmdF"
        Me.CmdF.Size = New System.Drawing.Size(64, 52)
        Me.CmdF.TabIndex = 70
        Me.CmdF.TabStop = False
        Me.CmdF.Text = "F"
        Me.CmdF.UseVisualStyleBackColor = False
        '
        'CmdL
        '
        Me.CmdL.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdL.CausesValidation = False
        Me.CmdL.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdL.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdL.ForeColor = System.Drawing.Color.White
        Me.CmdL.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdL.Location = New System.Drawing.Point(559, 54)
        Me.CmdL.Name = "CmdL"
        Me.CmdL.Size = New System.Drawing.Size(64, 52)
        Me.CmdL.TabIndex = 69
        Me.CmdL.TabStop = False
        Me.CmdL.Text = "L"
        Me.CmdL.UseVisualStyleBackColor = False
        '
        'CmdK
        '
        Me.CmdK.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdK.CausesValidation = False
        Me.CmdK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdK.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdK.ForeColor = System.Drawing.Color.White
        Me.CmdK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdK.Location = New System.Drawing.Point(487, 54)
        Me.CmdK.Name = "CmdK"
        Me.CmdK.Size = New System.Drawing.Size(64, 52)
        Me.CmdK.TabIndex = 68
        Me.CmdK.TabStop = False
        Me.CmdK.Text = "K"
        Me.CmdK.UseVisualStyleBackColor = False
        '
        'CmdJ
        '
        Me.CmdJ.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdJ.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdJ.CausesValidation = False
        Me.CmdJ.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdJ.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdJ.ForeColor = System.Drawing.Color.White
        Me.CmdJ.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdJ.Location = New System.Drawing.Point(420, 54)
        Me.CmdJ.Name = "CmdJ"
        Me.CmdJ.Size = New System.Drawing.Size(64, 52)
        Me.CmdJ.TabIndex = 67
        Me.CmdJ.TabStop = False
        Me.CmdJ.Text = "J"
        Me.CmdJ.UseVisualStyleBackColor = False
        '
        'CmdI
        '
        Me.CmdI.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdI.CausesValidation = False
        Me.CmdI.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdI.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdI.ForeColor = System.Drawing.Color.White
        Me.CmdI.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdI.Location = New System.Drawing.Point(487, -2)
        Me.CmdI.Name = "CmdI"
        Me.CmdI.Size = New System.Drawing.Size(64, 52)
        Me.CmdI.TabIndex = 66
        Me.CmdI.TabStop = False
        Me.CmdI.Text = "I"
        Me.CmdI.UseVisualStyleBackColor = False
        '
        'CmdH
        '
        Me.CmdH.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdH.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdH.CausesValidation = False
        Me.CmdH.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdH.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdH.ForeColor = System.Drawing.Color.White
        Me.CmdH.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdH.Location = New System.Drawing.Point(353, 54)
        Me.CmdH.Name = "CmdH"
        Me.CmdH.Size = New System.Drawing.Size(64, 52)
        Me.CmdH.TabIndex = 65
        Me.CmdH.TabStop = False
        Me.CmdH.Text = "H"
        Me.CmdH.UseVisualStyleBackColor = False
        '
        'CmdE
        '
        Me.CmdE.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdE.CausesValidation = False
        Me.CmdE.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdE.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdE.ForeColor = System.Drawing.Color.White
        Me.CmdE.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdE.Location = New System.Drawing.Point(146, -2)
        Me.CmdE.Name = "CmdE"
        Me.CmdE.Size = New System.Drawing.Size(64, 52)
        Me.CmdE.TabIndex = 64
        Me.CmdE.TabStop = False
        Me.CmdE.Text = "E"
        Me.CmdE.UseVisualStyleBackColor = False
        '
        'CmdD
        '
        Me.CmdD.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdD.CausesValidation = False
        Me.CmdD.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdD.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdD.ForeColor = System.Drawing.Color.White
        Me.CmdD.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdD.Location = New System.Drawing.Point(146, 54)
        Me.CmdD.Name = "CmdD"
        Me.CmdD.Size = New System.Drawing.Size(64, 52)
        Me.CmdD.TabIndex = 63
        Me.CmdD.TabStop = False
        Me.CmdD.Text = "D"
        Me.CmdD.UseVisualStyleBackColor = False
        '
        'CmdC
        '
        Me.CmdC.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdC.CausesValidation = False
        Me.CmdC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdC.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdC.ForeColor = System.Drawing.Color.White
        Me.CmdC.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdC.Location = New System.Drawing.Point(216, 112)
        Me.CmdC.Name = "CmdC"
        Me.CmdC.Size = New System.Drawing.Size(64, 52)
        Me.CmdC.TabIndex = 62
        Me.CmdC.TabStop = False
        Me.CmdC.Text = "C"
        Me.CmdC.UseVisualStyleBackColor = False
        '
        'CmdA
        '
        Me.CmdA.BackColor = System.Drawing.Color.DarkSlateGray
        Me.CmdA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdA.CausesValidation = False
        Me.CmdA.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdA.Font = New System.Drawing.Font("Calibri", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdA.ForeColor = System.Drawing.Color.White
        Me.CmdA.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdA.Location = New System.Drawing.Point(18, 54)
        Me.CmdA.Name = "CmdA"
        Me.CmdA.Size = New System.Drawing.Size(64, 52)
        Me.CmdA.TabIndex = 60
        Me.CmdA.TabStop = False
        Me.CmdA.Text = "A"
        Me.CmdA.UseVisualStyleBackColor = False
        '
        'FraStock
        '
        Me.FraStock.BackColor = System.Drawing.Color.White
        Me.FraStock.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FraStock.Controls.Add(Me.DgStock)
        Me.FraStock.Controls.Add(Me.Label17)
        Me.FraStock.Controls.Add(Me.LblStock)
        Me.FraStock.Location = New System.Drawing.Point(9, 118)
        Me.FraStock.Name = "FraStock"
        Me.FraStock.Size = New System.Drawing.Size(509, 296)
        Me.FraStock.TabIndex = 161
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
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgStock.DefaultCellStyle = DataGridViewCellStyle3
        Me.DgStock.Location = New System.Drawing.Point(15, 5)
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
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DgStock.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DgStock.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgStock.Size = New System.Drawing.Size(488, 239)
        Me.DgStock.TabIndex = 52
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.DimGray
        Me.Label17.Location = New System.Drawing.Point(72, 257)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(47, 19)
        Me.Label17.TabIndex = 101
        Me.Label17.Text = "Stock"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label17.Visible = False
        '
        'LblStock
        '
        Me.LblStock.AutoSize = True
        Me.LblStock.BackColor = System.Drawing.Color.AliceBlue
        Me.LblStock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblStock.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStock.ForeColor = System.Drawing.Color.DimGray
        Me.LblStock.Location = New System.Drawing.Point(125, 259)
        Me.LblStock.Name = "LblStock"
        Me.LblStock.Size = New System.Drawing.Size(2, 21)
        Me.LblStock.TabIndex = 100
        Me.LblStock.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblStock.Visible = False
        '
        'PnlMain
        '
        Me.PnlMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.PnlMain.Controls.Add(Me.PnlSub2)
        Me.PnlMain.Controls.Add(Me.Panel5)
        Me.PnlMain.Controls.Add(Me.Panel1)
        Me.PnlMain.Controls.Add(Me.Panelstatusbar)
        Me.PnlMain.Controls.Add(Me.Panel2)
        Me.PnlMain.Controls.Add(Me.PanelFav)
        Me.PnlMain.Location = New System.Drawing.Point(12, 0)
        Me.PnlMain.Name = "PnlMain"
        Me.PnlMain.Size = New System.Drawing.Size(1023, 704)
        Me.PnlMain.TabIndex = 36
        '
        'PnlSub2
        '
        Me.PnlSub2.BackColor = System.Drawing.Color.White
        Me.PnlSub2.Controls.Add(Me.AltCash)
        Me.PnlSub2.Controls.Add(Me.FraHd)
        Me.PnlSub2.Controls.Add(Me.GrpCancel)
        Me.PnlSub2.Controls.Add(Me.GrpCopy)
        Me.PnlSub2.Controls.Add(Me.AltPayment)
        Me.PnlSub2.Controls.Add(Me.FrSrpay)
        Me.PnlSub2.Controls.Add(Me.FraCardpayment)
        Me.PnlSub2.Controls.Add(Me.FraCashPayment)
        Me.PnlSub2.Location = New System.Drawing.Point(4, 35)
        Me.PnlSub2.Name = "PnlSub2"
        Me.PnlSub2.Size = New System.Drawing.Size(527, 641)
        Me.PnlSub2.TabIndex = 35
        Me.PnlSub2.Visible = False
        '
        'AltCash
        '
        Me.AltCash.Controls.Add(Me.FraSr)
        Me.AltCash.Controls.Add(Me.GrpCredit)
        Me.AltCash.Controls.Add(Me.BtnCredit)
        Me.AltCash.Controls.Add(Me.BtnCashExit)
        Me.AltCash.Controls.Add(Me.BtnCashOk)
        Me.AltCash.Controls.Add(Me.Label13)
        Me.AltCash.Controls.Add(Me.Label12)
        Me.AltCash.Controls.Add(Me.LblBalancetopay)
        Me.AltCash.Controls.Add(Me.LblColtot)
        Me.AltCash.Controls.Add(Me.LblHome)
        Me.AltCash.Controls.Add(Me.BtnHome)
        Me.AltCash.Controls.Add(Me.BtnRedeem)
        Me.AltCash.Controls.Add(Me.Lblredeemed)
        Me.AltCash.Controls.Add(Me.FraRedeem)
        Me.AltCash.Controls.Add(Me.BtnDis)
        Me.AltCash.Controls.Add(Me.LblDisvouamt)
        Me.AltCash.Controls.Add(Me.FraDisc)
        Me.AltCash.Controls.Add(Me.BtnCard)
        Me.AltCash.Controls.Add(Me.TxtCardpay)
        Me.AltCash.Controls.Add(Me.BtnCash)
        Me.AltCash.Controls.Add(Me.TxtCashPaid)
        Me.AltCash.Controls.Add(Me.CmbCurrency)
        Me.AltCash.Controls.Add(Me.LblBillamt)
        Me.AltCash.Controls.Add(Me.Label20)
        Me.AltCash.Controls.Add(Me.CmdSr)
        Me.AltCash.Controls.Add(Me.BtnPinelab)
        Me.AltCash.Controls.Add(Me.LblSodamt)
        Me.AltCash.Controls.Add(Me.TxtSodqty)
        Me.AltCash.Controls.Add(Me.TxtSodrate)
        Me.AltCash.Controls.Add(Me.LblSod)
        Me.AltCash.Controls.Add(Me.TxtSod)
        Me.AltCash.Controls.Add(Me.DgvPay)
        Me.AltCash.Controls.Add(Me.LblRtn)
        Me.AltCash.Controls.Add(Me.Label45)
        Me.AltCash.Location = New System.Drawing.Point(3, 14)
        Me.AltCash.Name = "AltCash"
        Me.AltCash.Size = New System.Drawing.Size(515, 513)
        Me.AltCash.TabIndex = 174
        Me.AltCash.Visible = False
        '
        'FraSr
        '
        Me.FraSr.BackColor = System.Drawing.Color.Transparent
        Me.FraSr.Controls.Add(Me.TxtCrno)
        Me.FraSr.Location = New System.Drawing.Point(98, 268)
        Me.FraSr.Name = "FraSr"
        Me.FraSr.Size = New System.Drawing.Size(156, 49)
        Me.FraSr.TabIndex = 210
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
        Me.TxtCrno.Location = New System.Drawing.Point(3, 15)
        Me.TxtCrno.MaxLength = 0
        Me.TxtCrno.Name = "TxtCrno"
        Me.TxtCrno.Size = New System.Drawing.Size(148, 27)
        Me.TxtCrno.TabIndex = 127
        Me.TxtCrno.TabStop = False
        '
        'GrpCredit
        '
        Me.GrpCredit.BackColor = System.Drawing.Color.Transparent
        Me.GrpCredit.Controls.Add(Me.BtnCreditExit)
        Me.GrpCredit.Controls.Add(Me.BtnCreditOk)
        Me.GrpCredit.Controls.Add(Me.TxtCreditAmt)
        Me.GrpCredit.Controls.Add(Me.Label18)
        Me.GrpCredit.Controls.Add(Me.LblCreditcode)
        Me.GrpCredit.Controls.Add(Me.BtnCussrch)
        Me.GrpCredit.Controls.Add(Me.Label15)
        Me.GrpCredit.Controls.Add(Me.TxtCreditCode)
        Me.GrpCredit.Location = New System.Drawing.Point(4, 59)
        Me.GrpCredit.Name = "GrpCredit"
        Me.GrpCredit.Size = New System.Drawing.Size(500, 289)
        Me.GrpCredit.TabIndex = 209
        Me.GrpCredit.TabStop = False
        Me.GrpCredit.Text = "Credit Bill"
        Me.GrpCredit.Visible = False
        '
        'BtnCreditExit
        '
        Me.BtnCreditExit.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCreditExit.CausesValidation = False
        Me.BtnCreditExit.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCreditExit.ForeColor = System.Drawing.Color.White
        Me.BtnCreditExit.Image = CType(resources.GetObject("BtnCreditExit.Image"), System.Drawing.Image)
        Me.BtnCreditExit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnCreditExit.Location = New System.Drawing.Point(200, 190)
        Me.BtnCreditExit.Name = "BtnCreditExit"
        Me.BtnCreditExit.Size = New System.Drawing.Size(146, 53)
        Me.BtnCreditExit.TabIndex = 187
        Me.BtnCreditExit.TabStop = False
        Me.BtnCreditExit.Text = "&Close"
        Me.BtnCreditExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnCreditExit.UseVisualStyleBackColor = False
        '
        'BtnCreditOk
        '
        Me.BtnCreditOk.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCreditOk.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCreditOk.ForeColor = System.Drawing.Color.White
        Me.BtnCreditOk.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnCreditOk.Location = New System.Drawing.Point(36, 190)
        Me.BtnCreditOk.Name = "BtnCreditOk"
        Me.BtnCreditOk.Size = New System.Drawing.Size(146, 53)
        Me.BtnCreditOk.TabIndex = 186
        Me.BtnCreditOk.Text = "Ok"
        Me.BtnCreditOk.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnCreditOk.UseVisualStyleBackColor = False
        '
        'TxtCreditAmt
        '
        Me.TxtCreditAmt.BackColor = System.Drawing.Color.White
        Me.TxtCreditAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCreditAmt.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCreditAmt.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtCreditAmt.Location = New System.Drawing.Point(195, 114)
        Me.TxtCreditAmt.MaxLength = 0
        Me.TxtCreditAmt.Name = "TxtCreditAmt"
        Me.TxtCreditAmt.Size = New System.Drawing.Size(225, 37)
        Me.TxtCreditAmt.TabIndex = 185
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.SteelBlue
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Font = New System.Drawing.Font("Book Antiqua", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(12, 114)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(180, 39)
        Me.Label18.TabIndex = 184
        Me.Label18.Text = "Amount"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCreditcode
        '
        Me.LblCreditcode.BackColor = System.Drawing.Color.White
        Me.LblCreditcode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCreditcode.Font = New System.Drawing.Font("Book Antiqua", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCreditcode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.LblCreditcode.Location = New System.Drawing.Point(14, 70)
        Me.LblCreditcode.Name = "LblCreditcode"
        Me.LblCreditcode.Size = New System.Drawing.Size(458, 34)
        Me.LblCreditcode.TabIndex = 183
        Me.LblCreditcode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnCussrch
        '
        Me.BtnCussrch.BackColor = System.Drawing.Color.Transparent
        Me.BtnCussrch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnCussrch.CausesValidation = False
        Me.BtnCussrch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnCussrch.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BtnCussrch.ForeColor = System.Drawing.Color.White
        Me.BtnCussrch.Location = New System.Drawing.Point(195, 21)
        Me.BtnCussrch.Name = "BtnCussrch"
        Me.BtnCussrch.Size = New System.Drawing.Size(50, 38)
        Me.BtnCussrch.TabIndex = 182
        Me.BtnCussrch.TabStop = False
        Me.BtnCussrch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCussrch.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.SteelBlue
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Font = New System.Drawing.Font("Book Antiqua", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(12, 21)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(180, 39)
        Me.Label15.TabIndex = 181
        Me.Label15.Text = "Cust.Code"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtCreditCode
        '
        Me.TxtCreditCode.BackColor = System.Drawing.Color.White
        Me.TxtCreditCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCreditCode.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCreditCode.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtCreditCode.Location = New System.Drawing.Point(251, 21)
        Me.TxtCreditCode.MaxLength = 0
        Me.TxtCreditCode.Name = "TxtCreditCode"
        Me.TxtCreditCode.Size = New System.Drawing.Size(225, 37)
        Me.TxtCreditCode.TabIndex = 126
        '
        'BtnCredit
        '
        Me.BtnCredit.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCredit.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCredit.ForeColor = System.Drawing.Color.White
        Me.BtnCredit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCredit.Location = New System.Drawing.Point(14, 452)
        Me.BtnCredit.Name = "BtnCredit"
        Me.BtnCredit.Size = New System.Drawing.Size(146, 53)
        Me.BtnCredit.TabIndex = 208
        Me.BtnCredit.Text = "Credit"
        Me.BtnCredit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnCredit.UseVisualStyleBackColor = False
        '
        'BtnCashExit
        '
        Me.BtnCashExit.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCashExit.CausesValidation = False
        Me.BtnCashExit.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCashExit.ForeColor = System.Drawing.Color.White
        Me.BtnCashExit.Image = CType(resources.GetObject("BtnCashExit.Image"), System.Drawing.Image)
        Me.BtnCashExit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnCashExit.Location = New System.Drawing.Point(336, 453)
        Me.BtnCashExit.Name = "BtnCashExit"
        Me.BtnCashExit.Size = New System.Drawing.Size(146, 53)
        Me.BtnCashExit.TabIndex = 207
        Me.BtnCashExit.TabStop = False
        Me.BtnCashExit.Text = "&Close"
        Me.BtnCashExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnCashExit.UseVisualStyleBackColor = False
        '
        'BtnCashOk
        '
        Me.BtnCashOk.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCashOk.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCashOk.ForeColor = System.Drawing.Color.White
        Me.BtnCashOk.Image = CType(resources.GetObject("BtnCashOk.Image"), System.Drawing.Image)
        Me.BtnCashOk.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnCashOk.Location = New System.Drawing.Point(174, 453)
        Me.BtnCashOk.Name = "BtnCashOk"
        Me.BtnCashOk.Size = New System.Drawing.Size(146, 53)
        Me.BtnCashOk.TabIndex = 206
        Me.BtnCashOk.Text = "F2 Print"
        Me.BtnCashOk.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnCashOk.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.SteelBlue
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("Book Antiqua", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(8, 376)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(180, 30)
        Me.Label13.TabIndex = 205
        Me.Label13.Text = "Total"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.SteelBlue
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("Book Antiqua", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(8, 412)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(180, 34)
        Me.Label12.TabIndex = 204
        Me.Label12.Text = "Balance"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblBalancetopay
        '
        Me.LblBalancetopay.BackColor = System.Drawing.Color.White
        Me.LblBalancetopay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblBalancetopay.Font = New System.Drawing.Font("Book Antiqua", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBalancetopay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.LblBalancetopay.Location = New System.Drawing.Point(210, 412)
        Me.LblBalancetopay.Name = "LblBalancetopay"
        Me.LblBalancetopay.Size = New System.Drawing.Size(273, 30)
        Me.LblBalancetopay.TabIndex = 203
        Me.LblBalancetopay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblColtot
        '
        Me.LblColtot.BackColor = System.Drawing.Color.White
        Me.LblColtot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblColtot.Font = New System.Drawing.Font("Book Antiqua", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblColtot.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.LblColtot.Location = New System.Drawing.Point(210, 376)
        Me.LblColtot.Name = "LblColtot"
        Me.LblColtot.Size = New System.Drawing.Size(273, 30)
        Me.LblColtot.TabIndex = 202
        Me.LblColtot.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblHome
        '
        Me.LblHome.BackColor = System.Drawing.Color.White
        Me.LblHome.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblHome.Font = New System.Drawing.Font("Segoe UI Semibold", 24.0!, System.Drawing.FontStyle.Bold)
        Me.LblHome.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.LblHome.Location = New System.Drawing.Point(210, 321)
        Me.LblHome.Name = "LblHome"
        Me.LblHome.Size = New System.Drawing.Size(273, 50)
        Me.LblHome.TabIndex = 201
        Me.LblHome.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnHome
        '
        Me.BtnHome.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnHome.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHome.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnHome.ForeColor = System.Drawing.Color.White
        Me.BtnHome.Image = CType(resources.GetObject("BtnHome.Image"), System.Drawing.Image)
        Me.BtnHome.Location = New System.Drawing.Point(8, 319)
        Me.BtnHome.Name = "BtnHome"
        Me.BtnHome.Size = New System.Drawing.Size(180, 53)
        Me.BtnHome.TabIndex = 200
        Me.BtnHome.TabStop = False
        Me.BtnHome.Text = "Home Delivery"
        Me.BtnHome.UseVisualStyleBackColor = False
        '
        'BtnRedeem
        '
        Me.BtnRedeem.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnRedeem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnRedeem.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRedeem.ForeColor = System.Drawing.Color.White
        Me.BtnRedeem.Image = CType(resources.GetObject("BtnRedeem.Image"), System.Drawing.Image)
        Me.BtnRedeem.Location = New System.Drawing.Point(6, 223)
        Me.BtnRedeem.Name = "BtnRedeem"
        Me.BtnRedeem.Size = New System.Drawing.Size(73, 42)
        Me.BtnRedeem.TabIndex = 199
        Me.BtnRedeem.TabStop = False
        Me.BtnRedeem.Text = "Point"
        Me.BtnRedeem.UseVisualStyleBackColor = False
        '
        'Lblredeemed
        '
        Me.Lblredeemed.BackColor = System.Drawing.Color.White
        Me.Lblredeemed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lblredeemed.Font = New System.Drawing.Font("Segoe UI Semibold", 24.0!, System.Drawing.FontStyle.Bold)
        Me.Lblredeemed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.Lblredeemed.Location = New System.Drawing.Point(262, 224)
        Me.Lblredeemed.Name = "Lblredeemed"
        Me.Lblredeemed.Size = New System.Drawing.Size(221, 50)
        Me.Lblredeemed.TabIndex = 198
        Me.Lblredeemed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FraRedeem
        '
        Me.FraRedeem.BackColor = System.Drawing.Color.Transparent
        Me.FraRedeem.Controls.Add(Me.TxtRedeem)
        Me.FraRedeem.Location = New System.Drawing.Point(95, 224)
        Me.FraRedeem.Name = "FraRedeem"
        Me.FraRedeem.Size = New System.Drawing.Size(161, 52)
        Me.FraRedeem.TabIndex = 197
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
        Me.TxtRedeem.Location = New System.Drawing.Point(6, 14)
        Me.TxtRedeem.MaxLength = 0
        Me.TxtRedeem.Name = "TxtRedeem"
        Me.TxtRedeem.Size = New System.Drawing.Size(148, 27)
        Me.TxtRedeem.TabIndex = 126
        '
        'BtnDis
        '
        Me.BtnDis.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnDis.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDis.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDis.ForeColor = System.Drawing.Color.White
        Me.BtnDis.Image = CType(resources.GetObject("BtnDis.Image"), System.Drawing.Image)
        Me.BtnDis.Location = New System.Drawing.Point(5, 166)
        Me.BtnDis.Name = "BtnDis"
        Me.BtnDis.Size = New System.Drawing.Size(73, 42)
        Me.BtnDis.TabIndex = 196
        Me.BtnDis.TabStop = False
        Me.BtnDis.Text = "Discount"
        Me.BtnDis.UseVisualStyleBackColor = False
        '
        'LblDisvouamt
        '
        Me.LblDisvouamt.BackColor = System.Drawing.Color.White
        Me.LblDisvouamt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDisvouamt.Font = New System.Drawing.Font("Segoe UI Semibold", 24.0!, System.Drawing.FontStyle.Bold)
        Me.LblDisvouamt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.LblDisvouamt.Location = New System.Drawing.Point(262, 166)
        Me.LblDisvouamt.Name = "LblDisvouamt"
        Me.LblDisvouamt.Size = New System.Drawing.Size(221, 50)
        Me.LblDisvouamt.TabIndex = 195
        Me.LblDisvouamt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FraDisc
        '
        Me.FraDisc.BackColor = System.Drawing.Color.Transparent
        Me.FraDisc.Controls.Add(Me.TxtDisvouno)
        Me.FraDisc.Location = New System.Drawing.Point(95, 166)
        Me.FraDisc.Name = "FraDisc"
        Me.FraDisc.Size = New System.Drawing.Size(162, 50)
        Me.FraDisc.TabIndex = 194
        Me.FraDisc.TabStop = False
        Me.FraDisc.Text = "Scan/Discount Vou. NO"
        Me.FraDisc.Visible = False
        '
        'TxtDisvouno
        '
        Me.TxtDisvouno.BackColor = System.Drawing.Color.White
        Me.TxtDisvouno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDisvouno.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDisvouno.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtDisvouno.Location = New System.Drawing.Point(8, 21)
        Me.TxtDisvouno.MaxLength = 0
        Me.TxtDisvouno.Name = "TxtDisvouno"
        Me.TxtDisvouno.Size = New System.Drawing.Size(148, 27)
        Me.TxtDisvouno.TabIndex = 126
        '
        'BtnCard
        '
        Me.BtnCard.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCard.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCard.ForeColor = System.Drawing.Color.White
        Me.BtnCard.Image = CType(resources.GetObject("BtnCard.Image"), System.Drawing.Image)
        Me.BtnCard.Location = New System.Drawing.Point(8, 102)
        Me.BtnCard.Name = "BtnCard"
        Me.BtnCard.Size = New System.Drawing.Size(180, 53)
        Me.BtnCard.TabIndex = 193
        Me.BtnCard.TabStop = False
        Me.BtnCard.Text = "Card"
        Me.BtnCard.UseVisualStyleBackColor = False
        '
        'TxtCardpay
        '
        Me.TxtCardpay.BackColor = System.Drawing.Color.White
        Me.TxtCardpay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCardpay.Font = New System.Drawing.Font("Segoe UI Semibold", 24.0!, System.Drawing.FontStyle.Bold)
        Me.TxtCardpay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.TxtCardpay.Location = New System.Drawing.Point(208, 102)
        Me.TxtCardpay.MaxLength = 0
        Me.TxtCardpay.Name = "TxtCardpay"
        Me.TxtCardpay.Size = New System.Drawing.Size(273, 50)
        Me.TxtCardpay.TabIndex = 192
        Me.TxtCardpay.TabStop = False
        Me.TxtCardpay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BtnCash
        '
        Me.BtnCash.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCash.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCash.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCash.ForeColor = System.Drawing.Color.White
        Me.BtnCash.Image = CType(resources.GetObject("BtnCash.Image"), System.Drawing.Image)
        Me.BtnCash.Location = New System.Drawing.Point(8, 43)
        Me.BtnCash.Name = "BtnCash"
        Me.BtnCash.Size = New System.Drawing.Size(180, 53)
        Me.BtnCash.TabIndex = 191
        Me.BtnCash.TabStop = False
        Me.BtnCash.Text = "Cash"
        Me.BtnCash.UseVisualStyleBackColor = False
        '
        'TxtCashPaid
        '
        Me.TxtCashPaid.BackColor = System.Drawing.Color.White
        Me.TxtCashPaid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCashPaid.Font = New System.Drawing.Font("Segoe UI Semibold", 24.0!, System.Drawing.FontStyle.Bold)
        Me.TxtCashPaid.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.TxtCashPaid.Location = New System.Drawing.Point(209, 43)
        Me.TxtCashPaid.Name = "TxtCashPaid"
        Me.TxtCashPaid.Size = New System.Drawing.Size(272, 50)
        Me.TxtCashPaid.TabIndex = 190
        Me.TxtCashPaid.TabStop = False
        '
        'CmbCurrency
        '
        Me.CmbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCurrency.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbCurrency.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CmbCurrency.FormattingEnabled = True
        Me.CmbCurrency.Items.AddRange(New Object() {"Credit Card", "Cash", "Insurance", "Branch", "Credit Customer", "Performa"})
        Me.CmbCurrency.Location = New System.Drawing.Point(257, 4)
        Me.CmbCurrency.Name = "CmbCurrency"
        Me.CmbCurrency.Size = New System.Drawing.Size(177, 27)
        Me.CmbCurrency.TabIndex = 189
        Me.CmbCurrency.TabStop = False
        Me.CmbCurrency.Visible = False
        '
        'LblBillamt
        '
        Me.LblBillamt.BackColor = System.Drawing.Color.White
        Me.LblBillamt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblBillamt.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBillamt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.LblBillamt.Location = New System.Drawing.Point(213, 4)
        Me.LblBillamt.Name = "LblBillamt"
        Me.LblBillamt.Size = New System.Drawing.Size(267, 29)
        Me.LblBillamt.TabIndex = 187
        Me.LblBillamt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.SteelBlue
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Font = New System.Drawing.Font("Book Antiqua", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(10, 4)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(177, 39)
        Me.Label20.TabIndex = 188
        Me.Label20.Text = "Bill Amount"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmdSr
        '
        Me.CmdSr.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSr.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSr.ForeColor = System.Drawing.Color.White
        Me.CmdSr.Image = CType(resources.GetObject("CmdSr.Image"), System.Drawing.Image)
        Me.CmdSr.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdSr.Location = New System.Drawing.Point(5, 271)
        Me.CmdSr.Name = "CmdSr"
        Me.CmdSr.Size = New System.Drawing.Size(73, 42)
    End Sub

End Class
End Namespace
