Namespace allaNia
Partial Class Purchase
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Purchase))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Lbligst0.Location = New System.Drawing.Point(351, 26)
        Me.Lbligst0.Name = "Lbligst0"
        Me.Lbligst0.Size = New System.Drawing.Size(99, 20)
        Me.Lbligst0.TabIndex = 159
        Me.Lbligst0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCess0
        '
        Me.LblCess0.AutoEllipsis = True
        Me.LblCess0.BackColor = System.Drawing.Color.White
        Me.LblCess0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCess0.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCess0.ForeColor = System.Drawing.Color.Black
        Me.LblCess0.Location = New System.Drawing.Point(453, 26)
        Me.LblCess0.Name = "LblCess0"
        Me.LblCess0.Size = New System.Drawing.Size(99, 20)
        Me.LblCess0.TabIndex = 158
        Me.LblCess0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCess21
        '
        Me.LblCess21.AutoEllipsis = True
        Me.LblCess21.BackColor = System.Drawing.Color.White
        Me.LblCess21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCess21.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCess21.ForeColor = System.Drawing.Color.Black
        Me.LblCess21.Location = New System.Drawing.Point(555, 49)
        Me.LblCess21.Name = "LblCess21"
        Me.LblCess21.Size = New System.Drawing.Size(99, 20)
        Me.LblCess21.TabIndex = 163
        Me.LblCess21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCess20
        '
        Me.LblCess20.AutoEllipsis = True
        Me.LblCess20.BackColor = System.Drawing.Color.White
        Me.LblCess20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCess20.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCess20.ForeColor = System.Drawing.Color.Black
        Me.LblCess20.Location = New System.Drawing.Point(555, 26)
        Me.LblCess20.Name = "LblCess20"
        Me.LblCess20.Size = New System.Drawing.Size(99, 20)
        Me.LblCess20.TabIndex = 160
        Me.LblCess20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label59
        '
        Me.Label59.AutoEllipsis = True
        Me.Label59.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label59.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.White
        Me.Label59.Location = New System.Drawing.Point(250, 2)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(96, 20)
        Me.Label59.TabIndex = 157
        Me.Label59.Text = "CGST"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblTotCgst
        '
        Me.LblTotCgst.AutoEllipsis = True
        Me.LblTotCgst.BackColor = System.Drawing.Color.White
        Me.LblTotCgst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTotCgst.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotCgst.ForeColor = System.Drawing.Color.Black
        Me.LblTotCgst.Location = New System.Drawing.Point(249, 146)
        Me.LblTotCgst.Name = "LblTotCgst"
        Me.LblTotCgst.Size = New System.Drawing.Size(99, 20)
        Me.LblTotCgst.TabIndex = 156
        Me.LblTotCgst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCgst4
        '
        Me.LblCgst4.AutoEllipsis = True
        Me.LblCgst4.BackColor = System.Drawing.Color.White
        Me.LblCgst4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCgst4.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCgst4.ForeColor = System.Drawing.Color.Black
        Me.LblCgst4.Location = New System.Drawing.Point(249, 121)
        Me.LblCgst4.Name = "LblCgst4"
        Me.LblCgst4.Size = New System.Drawing.Size(99, 20)
        Me.LblCgst4.TabIndex = 155
        Me.LblCgst4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCgst3
        '
        Me.LblCgst3.AutoEllipsis = True
        Me.LblCgst3.BackColor = System.Drawing.Color.White
        Me.LblCgst3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCgst3.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCgst3.ForeColor = System.Drawing.Color.Black
        Me.LblCgst3.Location = New System.Drawing.Point(249, 98)
        Me.LblCgst3.Name = "LblCgst3"
        Me.LblCgst3.Size = New System.Drawing.Size(99, 20)
        Me.LblCgst3.TabIndex = 154
        Me.LblCgst3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCgst2
        '
        Me.LblCgst2.AutoEllipsis = True
        Me.LblCgst2.BackColor = System.Drawing.Color.White
        Me.LblCgst2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCgst2.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCgst2.ForeColor = System.Drawing.Color.Black
        Me.LblCgst2.Location = New System.Drawing.Point(249, 73)
        Me.LblCgst2.Name = "LblCgst2"
        Me.LblCgst2.Size = New System.Drawing.Size(99, 20)
        Me.LblCgst2.TabIndex = 153
        Me.LblCgst2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCgst1
        '
        Me.LblCgst1.AutoEllipsis = True
        Me.LblCgst1.BackColor = System.Drawing.Color.White
        Me.LblCgst1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCgst1.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCgst1.ForeColor = System.Drawing.Color.Black
        Me.LblCgst1.Location = New System.Drawing.Point(249, 49)
        Me.LblCgst1.Name = "LblCgst1"
        Me.LblCgst1.Size = New System.Drawing.Size(99, 20)
        Me.LblCgst1.TabIndex = 152
        Me.LblCgst1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCgst0
        '
        Me.LblCgst0.AutoEllipsis = True
        Me.LblCgst0.BackColor = System.Drawing.Color.White
        Me.LblCgst0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCgst0.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCgst0.ForeColor = System.Drawing.Color.Black
        Me.LblCgst0.Location = New System.Drawing.Point(249, 26)
        Me.LblCgst0.Name = "LblCgst0"
        Me.LblCgst0.Size = New System.Drawing.Size(99, 20)
        Me.LblCgst0.TabIndex = 151
        Me.LblCgst0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label45
        '
        Me.Label45.AutoEllipsis = True
        Me.Label45.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label45.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.White
        Me.Label45.Location = New System.Drawing.Point(148, 2)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(96, 20)
        Me.Label45.TabIndex = 150
        Me.Label45.Text = "SGST"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblTotSgst
        '
        Me.LblTotSgst.AutoEllipsis = True
        Me.LblTotSgst.BackColor = System.Drawing.Color.White
        Me.LblTotSgst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTotSgst.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotSgst.ForeColor = System.Drawing.Color.Black
        Me.LblTotSgst.Location = New System.Drawing.Point(147, 146)
        Me.LblTotSgst.Name = "LblTotSgst"
        Me.LblTotSgst.Size = New System.Drawing.Size(99, 20)
        Me.LblTotSgst.TabIndex = 149
        Me.LblTotSgst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblSgst4
        '
        Me.LblSgst4.AutoEllipsis = True
        Me.LblSgst4.BackColor = System.Drawing.Color.White
        Me.LblSgst4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSgst4.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSgst4.ForeColor = System.Drawing.Color.Black
        Me.LblSgst4.Location = New System.Drawing.Point(147, 121)
        Me.LblSgst4.Name = "LblSgst4"
        Me.LblSgst4.Size = New System.Drawing.Size(99, 20)
        Me.LblSgst4.TabIndex = 148
        Me.LblSgst4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblSgst3
        '
        Me.LblSgst3.AutoEllipsis = True
        Me.LblSgst3.BackColor = System.Drawing.Color.White
        Me.LblSgst3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSgst3.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSgst3.ForeColor = System.Drawing.Color.Black
        Me.LblSgst3.Location = New System.Drawing.Point(147, 98)
        Me.LblSgst3.Name = "LblSgst3"
        Me.LblSgst3.Size = New System.Drawing.Size(99, 20)
        Me.LblSgst3.TabIndex = 147
        Me.LblSgst3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblSgst2
        '
        Me.LblSgst2.AutoEllipsis = True
        Me.LblSgst2.BackColor = System.Drawing.Color.White
        Me.LblSgst2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSgst2.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSgst2.ForeColor = System.Drawing.Color.Black
        Me.LblSgst2.Location = New System.Drawing.Point(147, 73)
        Me.LblSgst2.Name = "LblSgst2"
        Me.LblSgst2.Size = New System.Drawing.Size(99, 20)
        Me.LblSgst2.TabIndex = 146
        Me.LblSgst2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblSgst1
        '
        Me.LblSgst1.AutoEllipsis = True
        Me.LblSgst1.BackColor = System.Drawing.Color.White
        Me.LblSgst1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSgst1.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSgst1.ForeColor = System.Drawing.Color.Black
        Me.LblSgst1.Location = New System.Drawing.Point(147, 49)
        Me.LblSgst1.Name = "LblSgst1"
        Me.LblSgst1.Size = New System.Drawing.Size(99, 20)
        Me.LblSgst1.TabIndex = 145
        Me.LblSgst1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblSgst0
        '
        Me.LblSgst0.AutoEllipsis = True
        Me.LblSgst0.BackColor = System.Drawing.Color.White
        Me.LblSgst0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSgst0.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSgst0.ForeColor = System.Drawing.Color.Black
        Me.LblSgst0.Location = New System.Drawing.Point(147, 26)
        Me.LblSgst0.Name = "LblSgst0"
        Me.LblSgst0.Size = New System.Drawing.Size(99, 20)
        Me.LblSgst0.TabIndex = 144
        Me.LblSgst0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label44
        '
        Me.Label44.AutoEllipsis = True
        Me.Label44.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label44.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.White
        Me.Label44.Location = New System.Drawing.Point(46, 2)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(96, 20)
        Me.Label44.TabIndex = 143
        Me.Label44.Text = "Taxable"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Me.Label43.AutoEllipsis = True
        Me.Label43.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label43.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.White
        Me.Label43.Location = New System.Drawing.Point(4, 146)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(35, 20)
        Me.Label43.TabIndex = 142
        Me.Label43.Text = "Tot"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblTotTxble
        '
        Me.LblTotTxble.AutoEllipsis = True
        Me.LblTotTxble.BackColor = System.Drawing.Color.White
        Me.LblTotTxble.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTotTxble.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotTxble.ForeColor = System.Drawing.Color.Black
        Me.LblTotTxble.Location = New System.Drawing.Point(45, 146)
        Me.LblTotTxble.Name = "LblTotTxble"
        Me.LblTotTxble.Size = New System.Drawing.Size(99, 20)
        Me.LblTotTxble.TabIndex = 141
        Me.LblTotTxble.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblTxble4
        '
        Me.LblTxble4.AutoEllipsis = True
        Me.LblTxble4.BackColor = System.Drawing.Color.White
        Me.LblTxble4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTxble4.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTxble4.ForeColor = System.Drawing.Color.Black
        Me.LblTxble4.Location = New System.Drawing.Point(45, 121)
        Me.LblTxble4.Name = "LblTxble4"
        Me.LblTxble4.Size = New System.Drawing.Size(99, 20)
        Me.LblTxble4.TabIndex = 140
        Me.LblTxble4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblTxble3
        '
        Me.LblTxble3.AutoEllipsis = True
        Me.LblTxble3.BackColor = System.Drawing.Color.White
        Me.LblTxble3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTxble3.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTxble3.ForeColor = System.Drawing.Color.Black
        Me.LblTxble3.Location = New System.Drawing.Point(45, 98)
        Me.LblTxble3.Name = "LblTxble3"
        Me.LblTxble3.Size = New System.Drawing.Size(99, 20)
        Me.LblTxble3.TabIndex = 139
        Me.LblTxble3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblTxble2
        '
        Me.LblTxble2.AutoEllipsis = True
        Me.LblTxble2.BackColor = System.Drawing.Color.White
        Me.LblTxble2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTxble2.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTxble2.ForeColor = System.Drawing.Color.Black
        Me.LblTxble2.Location = New System.Drawing.Point(45, 73)
        Me.LblTxble2.Name = "LblTxble2"
        Me.LblTxble2.Size = New System.Drawing.Size(99, 20)
        Me.LblTxble2.TabIndex = 138
        Me.LblTxble2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblTxble1
        '
        Me.LblTxble1.AutoEllipsis = True
        Me.LblTxble1.BackColor = System.Drawing.Color.White
        Me.LblTxble1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTxble1.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTxble1.ForeColor = System.Drawing.Color.Black
        Me.LblTxble1.Location = New System.Drawing.Point(45, 49)
        Me.LblTxble1.Name = "LblTxble1"
        Me.LblTxble1.Size = New System.Drawing.Size(99, 20)
        Me.LblTxble1.TabIndex = 137
        Me.LblTxble1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblTxble0
        '
        Me.LblTxble0.AutoEllipsis = True
        Me.LblTxble0.BackColor = System.Drawing.Color.White
        Me.LblTxble0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTxble0.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTxble0.ForeColor = System.Drawing.Color.Black
        Me.LblTxble0.Location = New System.Drawing.Point(45, 26)
        Me.LblTxble0.Name = "LblTxble0"
        Me.LblTxble0.Size = New System.Drawing.Size(99, 20)
        Me.LblTxble0.TabIndex = 136
        Me.LblTxble0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label42
        '
        Me.Label42.AutoEllipsis = True
        Me.Label42.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label42.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.White
        Me.Label42.Location = New System.Drawing.Point(4, 121)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(35, 20)
        Me.Label42.TabIndex = 135
        Me.Label42.Text = "28%"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.AutoEllipsis = True
        Me.Label41.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label41.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.White
        Me.Label41.Location = New System.Drawing.Point(4, 98)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(35, 20)
        Me.Label41.TabIndex = 134
        Me.Label41.Text = "18%"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label40
        '
        Me.Label40.AutoEllipsis = True
        Me.Label40.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label40.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.White
        Me.Label40.Location = New System.Drawing.Point(4, 73)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(35, 20)
        Me.Label40.TabIndex = 133
        Me.Label40.Text = "12%"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.AutoEllipsis = True
        Me.Label39.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label39.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.White
        Me.Label39.Location = New System.Drawing.Point(4, 49)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(35, 20)
        Me.Label39.TabIndex = 132
        Me.Label39.Text = "5%"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.AutoEllipsis = True
        Me.Label37.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label37.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.White
        Me.Label37.Location = New System.Drawing.Point(4, 2)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(35, 20)
        Me.Label37.TabIndex = 131
        Me.Label37.Text = "Gst%"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Me.Label38.AutoEllipsis = True
        Me.Label38.BackColor = System.Drawing.Color.MidnightBlue
        Me.Label38.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.White
        Me.Label38.Location = New System.Drawing.Point(4, 26)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(35, 20)
        Me.Label38.TabIndex = 130
        Me.Label38.Text = "0%"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ErrMsg
        '
        Me.ErrMsg.ContainerControl = Me
        '
        'LblError
        '
        Me.LblError.AutoSize = True
        Me.LblError.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblError.ForeColor = System.Drawing.Color.Red
        Me.ErrMsg.SetIconAlignment(Me.LblError, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.LblError.Location = New System.Drawing.Point(959, 37)
        Me.LblError.Name = "LblError"
        Me.LblError.Size = New System.Drawing.Size(0, 19)
        Me.LblError.TabIndex = 98
        '
        'TxtPc
        '
        Me.TxtPc.BackColor = System.Drawing.Color.White
        Me.TxtPc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPc.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPc.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TxtPc.Location = New System.Drawing.Point(797, 31)
        Me.TxtPc.MaxLength = 15
        Me.TxtPc.Name = "TxtPc"
        Me.TxtPc.Size = New System.Drawing.Size(115, 23)
        Me.TxtPc.TabIndex = 97
        Me.TxtPc.TabStop = False
        Me.TxtPc.Visible = False
        '
        'LblGrn
        '
        Me.LblGrn.BackColor = System.Drawing.Color.AliceBlue
        Me.LblGrn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblGrn.Location = New System.Drawing.Point(949, 31)
        Me.LblGrn.Name = "LblGrn"
        Me.LblGrn.Size = New System.Drawing.Size(95, 22)
        Me.LblGrn.TabIndex = 100
        Me.LblGrn.Visible = False
        '
        'FraImport
        '
        Me.FraImport.BackColor = System.Drawing.Color.White
        Me.FraImport.Controls.Add(Me.CmbCtyp)
        Me.FraImport.Controls.Add(Me.CmdImpclose)
        Me.FraImport.Controls.Add(Me.CmdIok)
        Me.FraImport.Controls.Add(Me.TxtIbno)
        Me.FraImport.Controls.Add(Me.Label48)
        Me.FraImport.Controls.Add(Me.LblBrfrom)
        Me.FraImport.Controls.Add(Me.TxtBrFrom)
        Me.FraImport.Controls.Add(Me.Label49)
        Me.FraImport.Controls.Add(Me.FraPending)
        Me.FraImport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.FraImport.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FraImport.ForeColor = System.Drawing.Color.White
        Me.FraImport.Location = New System.Drawing.Point(222, 50)
        Me.FraImport.Name = "FraImport"
        Me.FraImport.Size = New System.Drawing.Size(822, 468)
        Me.FraImport.TabIndex = 101
        Me.FraImport.TabStop = False
        Me.FraImport.Text = "A/c Posting"
        Me.FraImport.Visible = False
        '
        'CmbCtyp
        '
        Me.CmbCtyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCtyp.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbCtyp.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CmbCtyp.FormattingEnabled = True
        Me.CmbCtyp.Items.AddRange(New Object() {"Transfer", "Purchase"})
        Me.CmbCtyp.Location = New System.Drawing.Point(244, 63)
        Me.CmbCtyp.Name = "CmbCtyp"
        Me.CmbCtyp.Size = New System.Drawing.Size(133, 27)
        Me.CmbCtyp.TabIndex = 49
        Me.CmbCtyp.Visible = False
        '
        'CmdImpclose
        '
        Me.CmdImpclose.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.CmdImpclose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdImpclose.CausesValidation = False
        Me.CmdImpclose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdImpclose.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdImpclose.ForeColor = System.Drawing.Color.White
        Me.CmdImpclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdImpclose.Location = New System.Drawing.Point(332, 393)
        Me.CmdImpclose.Name = "CmdImpclose"
        Me.CmdImpclose.Size = New System.Drawing.Size(83, 42)
        Me.CmdImpclose.TabIndex = 52
        Me.CmdImpclose.TabStop = False
        Me.CmdImpclose.Text = "   &Close"
        Me.CmdImpclose.UseVisualStyleBackColor = False
        '
        'CmdIok
        '
        Me.CmdIok.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.CmdIok.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdIok.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.CmdIok.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdIok.ForeColor = System.Drawing.Color.White
        Me.CmdIok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdIok.Location = New System.Drawing.Point(203, 391)
        Me.CmdIok.Name = "CmdIok"
        Me.CmdIok.Size = New System.Drawing.Size(83, 42)
        Me.CmdIok.TabIndex = 51
        Me.CmdIok.Text = "&Ok"
        Me.CmdIok.UseVisualStyleBackColor = False
        Me.CmdIok.Visible = False
        '
        'TxtIbno
        '
        Me.TxtIbno.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtIbno.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtIbno.Location = New System.Drawing.Point(244, 96)
        Me.TxtIbno.MaxLength = 0
        Me.TxtIbno.Name = "TxtIbno"
        Me.TxtIbno.Size = New System.Drawing.Size(133, 22)
        Me.TxtIbno.TabIndex = 50
        Me.TxtIbno.Visible = False
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label48.Location = New System.Drawing.Point(181, 102)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(58, 19)
        Me.Label48.TabIndex = 54
        Me.Label48.Text = "Bill No."
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label48.Visible = False
        '
        'LblBrfrom
        '
        Me.LblBrfrom.BackColor = System.Drawing.Color.AliceBlue
        Me.LblBrfrom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblBrfrom.ForeColor = System.Drawing.Color.DarkBlue
        Me.LblBrfrom.Location = New System.Drawing.Point(332, 36)
        Me.LblBrfrom.Name = "LblBrfrom"
        Me.LblBrfrom.Size = New System.Drawing.Size(193, 22)
        Me.LblBrfrom.TabIndex = 53
        Me.LblBrfrom.Visible = False
        '
        'TxtBrFrom
        '
        Me.TxtBrFrom.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBrFrom.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtBrFrom.Location = New System.Drawing.Point(244, 36)
        Me.TxtBrFrom.MaxLength = 3
        Me.TxtBrFrom.Name = "TxtBrFrom"
        Me.TxtBrFrom.Size = New System.Drawing.Size(82, 22)
        Me.TxtBrFrom.TabIndex = 48
        Me.TxtBrFrom.Visible = False
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label49.Location = New System.Drawing.Point(138, 39)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(100, 19)
        Me.Label49.TabIndex = 52
        Me.Label49.Text = "Branch From:"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label49.Visible = False
        '
        'FraPending
        '
        Me.FraPending.BackColor = System.Drawing.Color.Transparent
        Me.FraPending.Controls.Add(Me.DgvPend)
        Me.FraPending.Location = New System.Drawing.Point(9, 15)
        Me.FraPending.Name = "FraPending"
        Me.FraPending.Size = New System.Drawing.Size(789, 362)
        Me.FraPending.TabIndex = 55
        Me.FraPending.TabStop = False
        Me.FraPending.Text = "Pending Bills To Update"
        '
        'DgvPend
        '
        Me.DgvPend.AllowUserToAddRows = False
        Me.DgvPend.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.DgvPend.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvPend.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvPend.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DgvPend.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvPend.DefaultCellStyle = DataGridViewCellStyle3
        Me.DgvPend.Location = New System.Drawing.Point(7, 28)
        Me.DgvPend.Name = "DgvPend"
        Me.DgvPend.ReadOnly = True
        Me.DgvPend.RowHeadersVisible = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        Me.DgvPend.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DgvPend.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.White
        Me.DgvPend.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.DgvPend.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgvPend.Size = New System.Drawing.Size(764, 330)
        Me.DgvPend.TabIndex = 0
        '
        'DbService1
        '
        Me.DbService1.Url = "http://localhost:64461/WebService.asmx"
        Me.DbService1.UseDefaultCredentials = True
        '
        'PnlTrn
        '
        Me.PnlTrn.BackColor = System.Drawing.Color.White
        Me.PnlTrn.Controls.Add(Me.BtnGet)
        Me.PnlTrn.Controls.Add(Me.Dtpdtt)
        Me.PnlTrn.Controls.Add(Me.Label55)
        Me.PnlTrn.Controls.Add(Me.DtpFrom)
        Me.PnlTrn.Controls.Add(Me.Label54)
        Me.PnlTrn.Controls.Add(Me.BtnPnlTrnexit)
        Me.PnlTrn.Controls.Add(Me.GridControl1)
        Me.PnlTrn.Location = New System.Drawing.Point(7, 191)
        Me.PnlTrn.Name = "PnlTrn"
        Me.PnlTrn.Size = New System.Drawing.Size(1317, 426)
        Me.PnlTrn.TabIndex = 296
        Me.PnlTrn.Visible = False
        '
        'BtnGet
        '
        Me.BtnGet.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnGet.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnGet.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnGet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnGet.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnGet.ForeColor = System.Drawing.Color.White
        Me.BtnGet.Location = New System.Drawing.Point(460, 6)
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
        Me.Dtpdtt.Location = New System.Drawing.Point(294, 11)
        Me.Dtpdtt.Name = "Dtpdtt"
        Me.Dtpdtt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Dtpdtt.Size = New System.Drawing.Size(104, 23)
        Me.Dtpdtt.TabIndex = 105
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.Black
        Me.Label55.Location = New System.Drawing.Point(221, 13)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(54, 17)
        Me.Label55.TabIndex = 106
        Me.Label55.Text = "Date To"
        '
        'DtpFrom
        '
        Me.DtpFrom.CalendarFont = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpFrom.CalendarForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DtpFrom.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.DtpFrom.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpFrom.Location = New System.Drawing.Point(104, 11)
        Me.DtpFrom.Name = "DtpFrom"
        Me.DtpFrom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DtpFrom.Size = New System.Drawing.Size(93, 23)
        Me.DtpFrom.TabIndex = 103
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Black
        Me.Label54.Location = New System.Drawing.Point(19, 13)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(72, 17)
        Me.Label54.TabIndex = 104
        Me.Label54.Text = "Date From"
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
        Me.PnlBrstock.Location = New System.Drawing.Point(7, 190)
        Me.PnlBrstock.Name = "PnlBrstock"
        Me.PnlBrstock.Size = New System.Drawing.Size(1317, 426)
        Me.PnlBrstock.TabIndex = 297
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
        'GrpOrd
        '
        Me.GrpOrd.BackColor = System.Drawing.Color.White
        Me.GrpOrd.Controls.Add(Me.DgvOrd)
        Me.GrpOrd.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpOrd.Location = New System.Drawing.Point(244, 93)
        Me.GrpOrd.Name = "GrpOrd"
        Me.GrpOrd.Size = New System.Drawing.Size(543, 405)
        Me.GrpOrd.TabIndex = 298
        Me.GrpOrd.TabStop = False
        Me.GrpOrd.Text = "Pending Purchase Order"
        Me.GrpOrd.Visible = False
        '
        'DgvOrd
        '
        Me.DgvOrd.AllowUserToAddRows = False
        Me.DgvOrd.AllowUserToDeleteRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.AliceBlue
        Me.DgvOrd.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DgvOrd.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvOrd.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DgvOrd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DgvOrd.Location = New System.Drawing.Point(7, 28)
        Me.DgvOrd.Name = "DgvOrd"
        Me.DgvOrd.ReadOnly = True
        Me.DgvOrd.RowHeadersVisible = False
        Me.DgvOrd.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgvOrd.Size = New System.Drawing.Size(519, 303)
        Me.DgvOrd.TabIndex = 0
        '
        'FraLpo
        '
        Me.FraLpo.BackColor = System.Drawing.Color.White
        Me.FraLpo.Controls.Add(Me.BtnToFlex1)
        Me.FraLpo.Controls.Add(Me.BtnToFlex2)
        Me.FraLpo.Controls.Add(Me.BtnRight)
        Me.FraLpo.Controls.Add(Me.BtnLeft)
        Me.FraLpo.Controls.Add(Me.BtnLpoCon)
        Me.FraLpo.Controls.Add(Me.BtnLpoexit)
        Me.FraLpo.Controls.Add(Me.DgvLpo2)
        Me.FraLpo.Controls.Add(Me.DgvLpo1)
        Me.FraLpo.Location = New System.Drawing.Point(21, 101)
        Me.FraLpo.Name = "FraLpo"
        Me.FraLpo.Size = New System.Drawing.Size(1302, 432)
        Me.FraLpo.TabIndex = 299
        Me.FraLpo.TabStop = False
        Me.FraLpo.Text = "Import LPO"
        Me.FraLpo.Visible = False
        '
        'BtnToFlex1
        '
        Me.BtnToFlex1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnToFlex1.Appearance.Options.UseFont = True
        Me.BtnToFlex1.ImageOptions.Image = CType(resources.GetObject("BtnToFlex1.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnToFlex1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.BtnToFlex1.Location = New System.Drawing.Point(631, 191)
        Me.BtnToFlex1.LookAndFeel.SkinMaskColor = System.Drawing.Color.SteelBlue
        Me.BtnToFlex1.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.BtnToFlex1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnToFlex1.Name = "BtnToFlex1"
        Me.BtnToFlex1.Size = New System.Drawing.Size(46, 44)
        Me.BtnToFlex1.TabIndex = 111
        Me.BtnToFlex1.TabStop = False
        Me.BtnToFlex1.Text = "All"
        '
        'BtnToFlex2
        '
        Me.BtnToFlex2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnToFlex2.Appearance.Options.UseFont = True
        Me.BtnToFlex2.ImageOptions.Image = CType(resources.GetObject("BtnToFlex2.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnToFlex2.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.BtnToFlex2.Location = New System.Drawing.Point(631, 123)
        Me.BtnToFlex2.LookAndFeel.SkinMaskColor = System.Drawing.Color.SteelBlue
        Me.BtnToFlex2.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.BtnToFlex2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnToFlex2.Name = "BtnToFlex2"
        Me.BtnToFlex2.Size = New System.Drawing.Size(46, 44)
        Me.BtnToFlex2.TabIndex = 110
        Me.BtnToFlex2.TabStop = False
        Me.BtnToFlex2.Text = "All"
        '
        'BtnRight
        '
        Me.BtnRight.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRight.Appearance.Options.UseFont = True
        Me.BtnRight.ImageOptions.Image = CType(resources.GetObject("BtnRight.ImageOptions.Image"), System.Drawing.Image)
        '
        'Purchase
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ClientSize = New System.Drawing.Size(1331, 621)

    End Sub

End Class
End Namespace
