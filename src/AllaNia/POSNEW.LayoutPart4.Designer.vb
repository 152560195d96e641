Imports System.ComponentModel

Namespace allaNia
Partial Class POSNEW
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.


    <DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As New ComponentResourceManager(GetType(POSNEW))
        BtnCancelClose.Font = New System.Drawing.Font("Calibri", 12.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        BtnCancelClose.ForeColor = System.Drawing.Color.White
        BtnCancelClose.Image = CType(resources.GetObject("BtnCancelClose.Image"), System.Drawing.Image)
        BtnCancelClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        BtnCancelClose.Location = New System.Drawing.Point(193, 239)
        BtnCancelClose.Name = "BtnCancelClose"
        BtnCancelClose.Size = New System.Drawing.Size(97, 58)
        BtnCancelClose.TabIndex = 106
        BtnCancelClose.TabStop = False
        BtnCancelClose.Text = "&Close       "
        BtnCancelClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        BtnCancelClose.UseVisualStyleBackColor = False
        '
        'GrpCopy
        '
        Me.GrpCopy.BackColor = System.Drawing.Color.Transparent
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
        Me.GrpCopy.Location = New System.Drawing.Point(93, 68)
        Me.GrpCopy.Name = "GrpCopy"
        Me.GrpCopy.Size = New System.Drawing.Size(391, 287)
        Me.GrpCopy.TabIndex = 178
        Me.GrpCopy.TabStop = False
        Me.GrpCopy.Text = "Bill Copy"
        Me.GrpCopy.Visible = False
        '
        'OptPrint
        '
        Me.OptPrint.AutoSize = True
        Me.OptPrint.ForeColor = System.Drawing.Color.Black
        Me.OptPrint.Location = New System.Drawing.Point(142, 178)
        Me.OptPrint.Name = "OptPrint"
        Me.OptPrint.Size = New System.Drawing.Size(57, 20)
        Me.OptPrint.TabIndex = 126
        Me.OptPrint.TabStop = True
        Me.OptPrint.Text = "Print"
        Me.OptPrint.UseVisualStyleBackColor = True
        '
        'OptScreen
        '
        Me.OptScreen.AutoSize = True
        Me.OptScreen.Checked = True
        Me.OptScreen.ForeColor = System.Drawing.Color.Black
        Me.OptScreen.Location = New System.Drawing.Point(30, 177)
        Me.OptScreen.Name = "OptScreen"
        Me.OptScreen.Size = New System.Drawing.Size(75, 20)
        Me.OptScreen.TabIndex = 125
        Me.OptScreen.TabStop = True
        Me.OptScreen.Text = "Screen"
        Me.OptScreen.UseVisualStyleBackColor = True
        '
        'BtnCopyOk
        '
        Me.BtnCopyOk.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCopyOk.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCopyOk.ForeColor = System.Drawing.Color.White
        Me.BtnCopyOk.Image = CType(resources.GetObject("BtnCopyOk.Image"), System.Drawing.Image)
        Me.BtnCopyOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCopyOk.Location = New System.Drawing.Point(93, 204)
        Me.BtnCopyOk.Name = "BtnCopyOk"
        Me.BtnCopyOk.Size = New System.Drawing.Size(97, 58)
        Me.BtnCopyOk.TabIndex = 127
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
        Me.BtnCopyExit.Location = New System.Drawing.Point(193, 203)
        Me.BtnCopyExit.Name = "BtnCopyExit"
        Me.BtnCopyExit.Size = New System.Drawing.Size(97, 58)
        Me.BtnCopyExit.TabIndex = 128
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
        Me.Label58.ForeColor = System.Drawing.Color.Black
        Me.Label58.Location = New System.Drawing.Point(39, 108)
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
        Me.LblCopydate.Location = New System.Drawing.Point(111, 107)
        Me.LblCopydate.Name = "LblCopydate"
        Me.LblCopydate.Size = New System.Drawing.Size(139, 27)
        Me.LblCopydate.TabIndex = 152
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.Black
        Me.Label60.Location = New System.Drawing.Point(15, 145)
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
        Me.LblCopyAmt.Location = New System.Drawing.Point(111, 143)
        Me.LblCopyAmt.Name = "LblCopyAmt"
        Me.LblCopyAmt.Size = New System.Drawing.Size(138, 27)
        Me.LblCopyAmt.TabIndex = 145
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.Black
        Me.Label62.Location = New System.Drawing.Point(47, 81)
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
        Me.TxtCno.Location = New System.Drawing.Point(111, 75)
        Me.TxtCno.MaxLength = 0
        Me.TxtCno.Name = "TxtCno"
        Me.TxtCno.Size = New System.Drawing.Size(138, 27)
        Me.TxtCno.TabIndex = 124
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Black
        Me.Label63.Location = New System.Drawing.Point(63, 42)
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
        Me.CmbCtyp.Items.AddRange(New Object() {"B2C", "B2B"})
        Me.CmbCtyp.Location = New System.Drawing.Point(111, 42)
        Me.CmbCtyp.Name = "CmbCtyp"
        Me.CmbCtyp.Size = New System.Drawing.Size(133, 27)
        Me.CmbCtyp.TabIndex = 123
        '
        'AltPayment
        '
        Me.AltPayment.BackColor = System.Drawing.Color.Transparent
        Me.AltPayment.Controls.Add(Me.TxtCuname)
        Me.AltPayment.Controls.Add(Me.BtnPaymentOk)
        Me.AltPayment.Controls.Add(Me.BtnPayexit)
        Me.AltPayment.Controls.Add(Me.LblPoint)
        Me.AltPayment.Controls.Add(Me.Label9)
        Me.AltPayment.Controls.Add(Me.TxtMob)
        Me.AltPayment.Controls.Add(Me.Label8)
        Me.AltPayment.Controls.Add(Me.LblCrcode)
        Me.AltPayment.Controls.Add(Me.BtnSearch)
        Me.AltPayment.Controls.Add(Me.Label31)
        Me.AltPayment.Controls.Add(Me.TxtCrCode)
        Me.AltPayment.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AltPayment.Location = New System.Drawing.Point(34, 120)
        Me.AltPayment.Name = "AltPayment"
        Me.AltPayment.Size = New System.Drawing.Size(419, 268)
        Me.AltPayment.TabIndex = 177
        Me.AltPayment.TabStop = False
        Me.AltPayment.Text = "Customer Detail"
        Me.AltPayment.Visible = False
        '
        'TxtCuname
        '
        Me.TxtCuname.BackColor = System.Drawing.Color.White
        Me.TxtCuname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCuname.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCuname.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtCuname.HideSelection = False
        Me.TxtCuname.Location = New System.Drawing.Point(14, 153)
        Me.TxtCuname.MaxLength = 25
        Me.TxtCuname.Name = "TxtCuname"
        Me.TxtCuname.Size = New System.Drawing.Size(391, 27)
        Me.TxtCuname.TabIndex = 169
        Me.TxtCuname.Visible = False
        '
        'BtnPaymentOk
        '
        Me.BtnPaymentOk.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnPaymentOk.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPaymentOk.ForeColor = System.Drawing.Color.White
        Me.BtnPaymentOk.Image = CType(resources.GetObject("BtnPaymentOk.Image"), System.Drawing.Image)
        Me.BtnPaymentOk.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnPaymentOk.Location = New System.Drawing.Point(138, 189)
        Me.BtnPaymentOk.Name = "BtnPaymentOk"
        Me.BtnPaymentOk.Size = New System.Drawing.Size(97, 58)
        Me.BtnPaymentOk.TabIndex = 146
        Me.BtnPaymentOk.Text = "&Ok"
        Me.BtnPaymentOk.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnPaymentOk.UseVisualStyleBackColor = False
        '
        'BtnPayexit
        '
        Me.BtnPayexit.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnPayexit.CausesValidation = False
        Me.BtnPayexit.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPayexit.ForeColor = System.Drawing.Color.White
        Me.BtnPayexit.Image = CType(resources.GetObject("BtnPayexit.Image"), System.Drawing.Image)
        Me.BtnPayexit.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnPayexit.Location = New System.Drawing.Point(240, 189)
        Me.BtnPayexit.Name = "BtnPayexit"
        Me.BtnPayexit.Size = New System.Drawing.Size(97, 58)
        Me.BtnPayexit.TabIndex = 147
        Me.BtnPayexit.TabStop = False
        Me.BtnPayexit.Text = "&Close"
        Me.BtnPayexit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnPayexit.UseVisualStyleBackColor = False
        '
        'LblPoint
        '
        Me.LblPoint.BackColor = System.Drawing.Color.AliceBlue
        Me.LblPoint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPoint.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPoint.Location = New System.Drawing.Point(92, 126)
        Me.LblPoint.Name = "LblPoint"
        Me.LblPoint.Size = New System.Drawing.Size(64, 25)
        Me.LblPoint.TabIndex = 129
        Me.LblPoint.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DimGray
        Me.Label9.Location = New System.Drawing.Point(32, 128)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 19)
        Me.Label9.TabIndex = 128
        Me.Label9.Text = "Points"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtMob
        '
        Me.TxtMob.BackColor = System.Drawing.Color.White
        Me.TxtMob.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMob.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMob.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtMob.HideSelection = False
        Me.TxtMob.Location = New System.Drawing.Point(92, 90)
        Me.TxtMob.MaxLength = 20
        Me.TxtMob.Name = "TxtMob"
        Me.TxtMob.Size = New System.Drawing.Size(164, 27)
        Me.TxtMob.TabIndex = 57
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DimGray
        Me.Label8.Location = New System.Drawing.Point(26, 92)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(57, 19)
        Me.Label8.TabIndex = 145
        Me.Label8.Text = "Mobile"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCrcode
        '
        Me.LblCrcode.BackColor = System.Drawing.Color.AliceBlue
        Me.LblCrcode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCrcode.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCrcode.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LblCrcode.Location = New System.Drawing.Point(92, 61)
        Me.LblCrcode.Name = "LblCrcode"
        Me.LblCrcode.Size = New System.Drawing.Size(318, 26)
        Me.LblCrcode.TabIndex = 144
        '
        'BtnSearch
        '
        Me.BtnSearch.BackColor = System.Drawing.Color.Transparent
        Me.BtnSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnSearch.CausesValidation = False
        Me.BtnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnSearch.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSearch.ForeColor = System.Drawing.Color.White
        Me.BtnSearch.Image = CType(resources.GetObject("BtnSearch.Image"), System.Drawing.Image)
        Me.BtnSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSearch.Location = New System.Drawing.Point(54, 33)
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.Size = New System.Drawing.Size(32, 24)
        Me.BtnSearch.TabIndex = 143
        Me.BtnSearch.TabStop = False
        Me.BtnSearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSearch.UseVisualStyleBackColor = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.DimGray
        Me.Label31.Location = New System.Drawing.Point(6, 33)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(43, 19)
        Me.Label31.TabIndex = 51
        Me.Label31.Text = "Code"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtCrCode
        '
        Me.TxtCrCode.BackColor = System.Drawing.Color.White
        Me.TxtCrCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCrCode.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCrCode.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TxtCrCode.Location = New System.Drawing.Point(92, 31)
        Me.TxtCrCode.MaxLength = 15
        Me.TxtCrCode.Name = "TxtCrCode"
        Me.TxtCrCode.Size = New System.Drawing.Size(127, 27)
        Me.TxtCrCode.TabIndex = 56
        '
        'FrSrpay
        '
        Me.FrSrpay.BackColor = System.Drawing.Color.Transparent
        Me.FrSrpay.Controls.Add(Me.TxtSrpaycardno)
        Me.FrSrpay.Controls.Add(Me.CmdSrpayExit)
        Me.FrSrpay.Controls.Add(Me.CmdSrpayPrint)
        Me.FrSrpay.Location = New System.Drawing.Point(156, 319)
        Me.FrSrpay.Name = "FrSrpay"
        Me.FrSrpay.Size = New System.Drawing.Size(253, 147)
        Me.FrSrpay.TabIndex = 175
        Me.FrSrpay.TabStop = False
        Me.FrSrpay.Text = "Scan/Return No."
        Me.FrSrpay.Visible = False
        '
        'TxtSrpaycardno
        '
        Me.TxtSrpaycardno.BackColor = System.Drawing.Color.White
        Me.TxtSrpaycardno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSrpaycardno.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSrpaycardno.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtSrpaycardno.Location = New System.Drawing.Point(39, 41)
        Me.TxtSrpaycardno.MaxLength = 0
        Me.TxtSrpaycardno.Name = "TxtSrpaycardno"
        Me.TxtSrpaycardno.Size = New System.Drawing.Size(148, 27)
        Me.TxtSrpaycardno.TabIndex = 96
        '
        'CmdSrpayExit
        '
        Me.CmdSrpayExit.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSrpayExit.CausesValidation = False
        Me.CmdSrpayExit.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSrpayExit.ForeColor = System.Drawing.Color.White
        Me.CmdSrpayExit.Image = CType(resources.GetObject("CmdSrpayExit.Image"), System.Drawing.Image)
        Me.CmdSrpayExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdSrpayExit.Location = New System.Drawing.Point(144, 85)
        Me.CmdSrpayExit.Name = "CmdSrpayExit"
        Me.CmdSrpayExit.Size = New System.Drawing.Size(97, 58)
        Me.CmdSrpayExit.TabIndex = 98
        Me.CmdSrpayExit.TabStop = False
        Me.CmdSrpayExit.Text = "&Close"
        Me.CmdSrpayExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdSrpayExit.UseVisualStyleBackColor = False
        '
        'CmdSrpayPrint
        '
        Me.CmdSrpayPrint.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSrpayPrint.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSrpayPrint.ForeColor = System.Drawing.Color.White
        Me.CmdSrpayPrint.Image = CType(resources.GetObject("CmdSrpayPrint.Image"), System.Drawing.Image)
        Me.CmdSrpayPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdSrpayPrint.Location = New System.Drawing.Point(26, 85)
        Me.CmdSrpayPrint.Name = "CmdSrpayPrint"
        Me.CmdSrpayPrint.Size = New System.Drawing.Size(97, 58)
        Me.CmdSrpayPrint.TabIndex = 97
        Me.CmdSrpayPrint.Text = "Print"
        Me.CmdSrpayPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdSrpayPrint.UseVisualStyleBackColor = False
        '
        'FraCardpayment
        '
        Me.FraCardpayment.BackColor = System.Drawing.Color.Transparent
        Me.FraCardpayment.Controls.Add(Me.LblBillamtCard)
        Me.FraCardpayment.Controls.Add(Me.BtnCardExit)
        Me.FraCardpayment.Controls.Add(Me.BtnCardOk)
        Me.FraCardpayment.Location = New System.Drawing.Point(10, 12)
        Me.FraCardpayment.Name = "FraCardpayment"
        Me.FraCardpayment.Size = New System.Drawing.Size(509, 436)
        Me.FraCardpayment.TabIndex = 172
        Me.FraCardpayment.TabStop = False
        Me.FraCardpayment.Text = "Card Payment"
        Me.FraCardpayment.Visible = False
        '
        'LblBillamtCard
        '
        Me.LblBillamtCard.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblBillamtCard.Enabled = False
        Me.LblBillamtCard.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LblBillamtCard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblBillamtCard.Font = New System.Drawing.Font("Segoe UI Semibold", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBillamtCard.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.LblBillamtCard.Location = New System.Drawing.Point(146, 122)
        Me.LblBillamtCard.Name = "LblBillamtCard"
        Me.LblBillamtCard.Size = New System.Drawing.Size(217, 68)
        Me.LblBillamtCard.TabIndex = 168
        Me.LblBillamtCard.TabStop = False
        Me.LblBillamtCard.Text = "Qr."
        Me.LblBillamtCard.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblBillamtCard.UseVisualStyleBackColor = False
        '
        'BtnCardExit
        '
        Me.BtnCardExit.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCardExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCardExit.Font = New System.Drawing.Font("Segoe UI Semibold", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCardExit.ForeColor = System.Drawing.Color.White
        Me.BtnCardExit.Image = CType(resources.GetObject("BtnCardExit.Image"), System.Drawing.Image)
        Me.BtnCardExit.Location = New System.Drawing.Point(231, 312)
        Me.BtnCardExit.Name = "BtnCardExit"
        Me.BtnCardExit.Size = New System.Drawing.Size(180, 82)
        Me.BtnCardExit.TabIndex = 167
        Me.BtnCardExit.Text = "Close"
        Me.BtnCardExit.UseVisualStyleBackColor = False
        '
        'BtnCardOk
        '
        Me.BtnCardOk.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCardOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCardOk.Font = New System.Drawing.Font("Segoe UI Semibold", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCardOk.ForeColor = System.Drawing.Color.White
        Me.BtnCardOk.Image = CType(resources.GetObject("BtnCardOk.Image"), System.Drawing.Image)
        Me.BtnCardOk.Location = New System.Drawing.Point(15, 312)
        Me.BtnCardOk.Name = "BtnCardOk"
        Me.BtnCardOk.Size = New System.Drawing.Size(180, 82)
        Me.BtnCardOk.TabIndex = 166
        Me.BtnCardOk.Text = "Print"
        Me.BtnCardOk.UseVisualStyleBackColor = False
        '
        'FraCashPayment
        '
        Me.FraCashPayment.BackColor = System.Drawing.Color.Transparent
        Me.FraCashPayment.Controls.Add(Me.LblBillamt2)
        Me.FraCashPayment.Controls.Add(Me.BtnCashExit2)
        Me.FraCashPayment.Controls.Add(Me.BtnCashOk2)
        Me.FraCashPayment.Controls.Add(Me.LblBalancetopay2)
        Me.FraCashPayment.Controls.Add(Me.Label16)
        Me.FraCashPayment.Controls.Add(Me.Label14)
        Me.FraCashPayment.Controls.Add(Me.TxtCashPaid2)
        Me.FraCashPayment.Location = New System.Drawing.Point(9, 8)
        Me.FraCashPayment.Name = "FraCashPayment"
        Me.FraCashPayment.Size = New System.Drawing.Size(509, 436)
        Me.FraCashPayment.TabIndex = 171
        Me.FraCashPayment.TabStop = False
        Me.FraCashPayment.Text = "Cash Payment"
        Me.FraCashPayment.Visible = False
        '
        'LblBillamt2
        '
        Me.LblBillamt2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblBillamt2.Enabled = False
        Me.LblBillamt2.FlatAppearance.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LblBillamt2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblBillamt2.Font = New System.Drawing.Font("Segoe UI Semibold", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBillamt2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.LblBillamt2.Location = New System.Drawing.Point(206, 18)
        Me.LblBillamt2.Name = "LblBillamt2"
        Me.LblBillamt2.Size = New System.Drawing.Size(273, 68)
        Me.LblBillamt2.TabIndex = 169
        Me.LblBillamt2.TabStop = False
        Me.LblBillamt2.Text = "Qr."
        Me.LblBillamt2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblBillamt2.UseVisualStyleBackColor = False
        '
        'BtnCashExit2
        '
        Me.BtnCashExit2.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCashExit2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCashExit2.Font = New System.Drawing.Font("Segoe UI Semibold", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCashExit2.ForeColor = System.Drawing.Color.White
        Me.BtnCashExit2.Image = CType(resources.GetObject("BtnCashExit2.Image"), System.Drawing.Image)
        Me.BtnCashExit2.Location = New System.Drawing.Point(231, 312)
        Me.BtnCashExit2.Name = "BtnCashExit2"
        Me.BtnCashExit2.Size = New System.Drawing.Size(180, 82)
        Me.BtnCashExit2.TabIndex = 167
        Me.BtnCashExit2.Text = "Close"
        Me.BtnCashExit2.UseVisualStyleBackColor = False
        '
        'BtnCashOk2
        '
        Me.BtnCashOk2.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCashOk2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCashOk2.Font = New System.Drawing.Font("Segoe UI Semibold", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCashOk2.ForeColor = System.Drawing.Color.White
        Me.BtnCashOk2.Image = CType(resources.GetObject("BtnCashOk2.Image"), System.Drawing.Image)
        Me.BtnCashOk2.Location = New System.Drawing.Point(15, 312)
        Me.BtnCashOk2.Name = "BtnCashOk2"
        Me.BtnCashOk2.Size = New System.Drawing.Size(180, 82)
        Me.BtnCashOk2.TabIndex = 166
        Me.BtnCashOk2.Text = "Print"
        Me.BtnCashOk2.UseVisualStyleBackColor = False
        '
        'LblBalancetopay2
        '
        Me.LblBalancetopay2.BackColor = System.Drawing.Color.White
        Me.LblBalancetopay2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblBalancetopay2.Font = New System.Drawing.Font("Segoe UI Semibold", 24.0!, System.Drawing.FontStyle.Bold)
        Me.LblBalancetopay2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.LblBalancetopay2.Location = New System.Drawing.Point(202, 186)
        Me.LblBalancetopay2.Name = "LblBalancetopay2"
        Me.LblBalancetopay2.Size = New System.Drawing.Size(283, 50)
        Me.LblBalancetopay2.TabIndex = 165
        Me.LblBalancetopay2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI Semibold", 24.0!, System.Drawing.FontStyle.Bold)
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(43, 188)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(141, 45)
        Me.Label16.TabIndex = 164
        Me.Label16.Text = "Balance "
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI Semibold", 24.0!, System.Drawing.FontStyle.Bold)
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(23, 106)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(161, 45)
        Me.Label14.TabIndex = 156
        Me.Label14.Text = "Cash Paid"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtCashPaid2
        '
        Me.TxtCashPaid2.BackColor = System.Drawing.Color.White
        Me.TxtCashPaid2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCashPaid2.Font = New System.Drawing.Font("Segoe UI Semibold", 24.0!, System.Drawing.FontStyle.Bold)
        Me.TxtCashPaid2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(178, Byte), Integer))
        Me.TxtCashPaid2.Location = New System.Drawing.Point(202, 104)
        Me.TxtCashPaid2.MaxLength = 0
        Me.TxtCashPaid2.Name = "TxtCashPaid2"
        Me.TxtCashPaid2.Size = New System.Drawing.Size(283, 50)
        Me.TxtCashPaid2.TabIndex = 96
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.White
        Me.Panel5.Controls.Add(Me.PanelEDIT)
        Me.Panel5.Controls.Add(Me.Lblfirm)
        Me.Panel5.Controls.Add(Me.PicLogo)
        Me.Panel5.Location = New System.Drawing.Point(537, 38)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(472, 102)
        Me.Panel5.TabIndex = 39
        '
        'PanelEDIT
        '
        Me.PanelEDIT.BackColor = System.Drawing.Color.White
        Me.PanelEDIT.Controls.Add(Me.Txtidisper)
        Me.PanelEDIT.Controls.Add(Me.Label30)
        Me.PanelEDIT.Controls.Add(Me.BtnMinus)
        Me.PanelEDIT.Controls.Add(Me.BtnPlus)
        Me.PanelEDIT.Controls.Add(Me.BtnEditOk)
        Me.PanelEDIT.Controls.Add(Me.TxtEdRate)
        Me.PanelEDIT.Controls.Add(Me.TxtEdQty)
        Me.PanelEDIT.Controls.Add(Me.Label29)
        Me.PanelEDIT.Controls.Add(Me.Label28)
        Me.PanelEDIT.Controls.Add(Me.LblEpmnm)
        Me.PanelEDIT.Location = New System.Drawing.Point(0, 0)
        Me.PanelEDIT.Name = "PanelEDIT"
        Me.PanelEDIT.Size = New System.Drawing.Size(472, 102)
        Me.PanelEDIT.TabIndex = 40
        Me.PanelEDIT.Visible = False
        '
        'Txtidisper
        '
        Me.Txtidisper.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Txtidisper.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtidisper.Location = New System.Drawing.Point(206, 71)
        Me.Txtidisper.Name = "Txtidisper"
        Me.Txtidisper.Size = New System.Drawing.Size(72, 25)
        Me.Txtidisper.TabIndex = 145
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.DimGray
        Me.Label30.Location = New System.Drawing.Point(149, 72)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(43, 20)
        Me.Label30.TabIndex = 149
        Me.Label30.Text = "Dis%"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnMinus
        '
        Me.BtnMinus.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnMinus.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMinus.ForeColor = System.Drawing.Color.White
        Me.BtnMinus.Location = New System.Drawing.Point(312, 31)
        Me.BtnMinus.Name = "BtnMinus"
        Me.BtnMinus.Size = New System.Drawing.Size(45, 39)
        Me.BtnMinus.TabIndex = 148
        Me.BtnMinus.TabStop = False
        Me.BtnMinus.Text = "-"
        Me.BtnMinus.UseVisualStyleBackColor = False
        '
        'BtnPlus
        '
        Me.BtnPlus.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnPlus.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPlus.ForeColor = System.Drawing.Color.White
        Me.BtnPlus.Location = New System.Drawing.Point(241, 31)
        Me.BtnPlus.Name = "BtnPlus"
        Me.BtnPlus.Size = New System.Drawing.Size(45, 39)
        Me.BtnPlus.TabIndex = 147
        Me.BtnPlus.TabStop = False
        Me.BtnPlus.Text = "+"
        Me.BtnPlus.UseVisualStyleBackColor = False
        '
        'BtnEditOk
        '
        Me.BtnEditOk.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnEditOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnEditOk.Font = New System.Drawing.Font("Segoe UI", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEditOk.ForeColor = System.Drawing.Color.White
        Me.BtnEditOk.Image = CType(resources.GetObject("BtnEditOk.Image"), System.Drawing.Image)
        Me.BtnEditOk.Location = New System.Drawing.Point(377, 20)
        Me.BtnEditOk.Name = "BtnEditOk"
        Me.BtnEditOk.Size = New System.Drawing.Size(85, 75)
        Me.BtnEditOk.TabIndex = 146
        Me.BtnEditOk.Text = "Ok"
        Me.BtnEditOk.UseVisualStyleBackColor = False
        '
        'TxtEdRate
        '
        Me.TxtEdRate.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtEdRate.Enabled = False
        Me.TxtEdRate.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtEdRate.Location = New System.Drawing.Point(70, 70)
        Me.TxtEdRate.Name = "TxtEdRate"
        Me.TxtEdRate.Size = New System.Drawing.Size(72, 25)
        Me.TxtEdRate.TabIndex = 145
        Me.TxtEdRate.TabStop = False
        '
        'TxtEdQty
        '
        Me.TxtEdQty.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtEdQty.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtEdQty.Location = New System.Drawing.Point(147, 36)
        Me.TxtEdQty.Name = "TxtEdQty"
        Me.TxtEdQty.Size = New System.Drawing.Size(72, 25)
        Me.TxtEdQty.TabIndex = 144
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.DimGray
        Me.Label29.Location = New System.Drawing.Point(13, 71)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(40, 20)
        Me.Label29.TabIndex = 143
        Me.Label29.Text = "Rate"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.DimGray
        Me.Label28.Location = New System.Drawing.Point(96, 41)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(37, 20)
        Me.Label28.TabIndex = 142
        Me.Label28.Text = "Qty:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblEpmnm
        '
        Me.LblEpmnm.AutoSize = True
        Me.LblEpmnm.BackColor = System.Drawing.Color.Transparent
        Me.LblEpmnm.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEpmnm.ForeColor = System.Drawing.Color.DimGray
        Me.LblEpmnm.Location = New System.Drawing.Point(26, 5)
        Me.LblEpmnm.Name = "LblEpmnm"
        Me.LblEpmnm.Size = New System.Drawing.Size(108, 20)
        Me.LblEpmnm.TabIndex = 141
        Me.LblEpmnm.Text = "Product Name"
        Me.LblEpmnm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lblfirm
        '
        Me.Lblfirm.AutoSize = True
        Me.Lblfirm.BackColor = System.Drawing.Color.Transparent
        Me.Lblfirm.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblfirm.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Lblfirm.Location = New System.Drawing.Point(26, 41)
        Me.Lblfirm.Name = "Lblfirm"
        Me.Lblfirm.Size = New System.Drawing.Size(64, 20)
        Me.Lblfirm.TabIndex = 141
        Me.Lblfirm.Text = "Billing..."
        Me.Lblfirm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PicLogo
        '
        Me.PicLogo.Location = New System.Drawing.Point(324, 5)
        Me.PicLogo.Name = "PicLogo"
        Me.PicLogo.Size = New System.Drawing.Size(144, 94)
        Me.PicLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicLogo.TabIndex = 140
        Me.PicLogo.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.LblHeading)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1012, 29)
        Me.Panel1.TabIndex = 38
        '
        'LblHeading
        '
        Me.LblHeading.AutoSize = True
        Me.LblHeading.BackColor = System.Drawing.Color.Transparent
        Me.LblHeading.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblHeading.ForeColor = System.Drawing.Color.DimGray
        Me.LblHeading.Location = New System.Drawing.Point(66, 9)
        Me.LblHeading.Name = "LblHeading"
        Me.LblHeading.Size = New System.Drawing.Size(64, 20)
        Me.LblHeading.TabIndex = 35
        Me.LblHeading.Text = "Billing..."
        '
        'Panelstatusbar
        '
        Me.Panelstatusbar.BackColor = System.Drawing.Color.White
        Me.Panelstatusbar.Controls.Add(Me.LblStat)
        Me.Panelstatusbar.Controls.Add(Me.Label22)
        Me.Panelstatusbar.Location = New System.Drawing.Point(0, 685)
        Me.Panelstatusbar.Name = "Panelstatusbar"
        Me.Panelstatusbar.Size = New System.Drawing.Size(1012, 19)
        Me.Panelstatusbar.TabIndex = 37
        '
        'LblStat
        '
        Me.LblStat.AutoSize = True
        Me.LblStat.BackColor = System.Drawing.Color.Transparent
        Me.LblStat.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStat.ForeColor = System.Drawing.Color.DimGray
        Me.LblStat.Location = New System.Drawing.Point(474, -1)
        Me.LblStat.Name = "LblStat"
        Me.LblStat.Size = New System.Drawing.Size(64, 20)
        Me.LblStat.TabIndex = 37
        Me.LblStat.Text = "Billing..."
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.DimGray
        Me.Label22.Location = New System.Drawing.Point(21, -1)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(418, 20)
        Me.Label22.TabIndex = 36
        Me.Label22.Text = "Smart_Pos  Ver 2.1N         Copyright Brarinex Techno Solutions"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Controls.Add(Me.BtnCashdraw)
        Me.Panel2.Controls.Add(Me.BtnFav5)
        Me.Panel2.Controls.Add(Me.Btnfav4)
        Me.Panel2.Controls.Add(Me.Btnfav3)
        Me.Panel2.Controls.Add(Me.BtnFav2)
        Me.Panel2.Controls.Add(Me.BtnFav1)
        Me.Panel2.Controls.Add(Me.CmdOk)
        Me.Panel2.Controls.Add(Me.Panelpaybuttons)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.CmdPoint)
        Me.Panel2.Controls.Add(Me.BtnHd)
        Me.Panel2.Controls.Add(Me.CmdSrpay)
        Me.Panel2.Controls.Add(Me.BtnSave)
        Me.Panel2.Controls.Add(Me.BtnUpdate)
        Me.Panel2.Controls.Add(Me.cmd9)
        Me.Panel2.Controls.Add(Me.BtnCopy)
        Me.Panel2.Controls.Add(Me.BtnCashDisc)
        Me.Panel2.Controls.Add(Me.Cmd7)
        Me.Panel2.Controls.Add(Me.cmd8)
        Me.Panel2.Controls.Add(Me.Cmd3)
        Me.Panel2.Controls.Add(Me.cmd4)
        Me.Panel2.Controls.Add(Me.CmdCust)
        Me.Panel2.Controls.Add(Me.cmd1)
        Me.Panel2.Controls.Add(Me.BtnClose)
        Me.Panel2.Controls.Add(Me.Cmd6)
        Me.Panel2.Controls.Add(Me.BtnCheckOffer)
        Me.Panel2.Controls.Add(Me.BtnCancel)
        Me.Panel2.Controls.Add(Me.CmdClear)
        Me.Panel2.Controls.Add(Me.Cmd0)
        Me.Panel2.Controls.Add(Me.BtnLeft)
        Me.Panel2.Controls.Add(Me.BtnRight)
        Me.Panel2.Controls.Add(Me.Cmd00)
        Me.Panel2.Controls.Add(Me.Cmd5)
        Me.Panel2.Controls.Add(Me.Cmd2)
        Me.Panel2.Location = New System.Drawing.Point(536, 144)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(476, 535)
        Me.Panel2.TabIndex = 36
        '
        'BtnCashdraw
        '
        Me.BtnCashdraw.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnCashdraw.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCashdraw.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCashdraw.ForeColor = System.Drawing.Color.White
        Me.BtnCashdraw.Image = CType(resources.GetObject("BtnCashdraw.Image"), System.Drawing.Image)
        Me.BtnCashdraw.Location = New System.Drawing.Point(290, 216)
        Me.BtnCashdraw.Name = "BtnCashdraw"
        Me.BtnCashdraw.Size = New System.Drawing.Size(180, 63)
        Me.BtnCashdraw.TabIndex = 0
        Me.BtnCashdraw.TabStop = False
        Me.BtnCashdraw.Text = "Open Cashdraw"
        Me.BtnCashdraw.UseVisualStyleBackColor = False
        '
        'BtnFav5
        '
        Me.BtnFav5.BackColor = System.Drawing.Color.LightCyan
        Me.BtnFav5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFav5.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnFav5.ForeColor = System.Drawing.Color.Gold
        Me.BtnFav5.Image = CType(resources.GetObject("BtnFav5.Image"), System.Drawing.Image)
        Me.BtnFav5.Location = New System.Drawing.Point(378, 484)
        Me.BtnFav5.Name = "BtnFav5"
        Me.BtnFav5.Size = New System.Drawing.Size(91, 45)
        Me.BtnFav5.TabIndex = 7
        Me.BtnFav5.TabStop = False
        Me.BtnFav5.Text = "Fav-5"
        Me.BtnFav5.UseVisualStyleBackColor = False
        '
        'Btnfav4
        '
        Me.Btnfav4.BackColor = System.Drawing.Color.LightCyan
        Me.Btnfav4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btnfav4.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btnfav4.ForeColor = System.Drawing.Color.Gold
        Me.Btnfav4.Image = CType(resources.GetObject("Btnfav4.Image"), System.Drawing.Image)
        Me.Btnfav4.Location = New System.Drawing.Point(286, 484)
        Me.Btnfav4.Name = "Btnfav4"
        Me.Btnfav4.Size = New System.Drawing.Size(91, 45)
        Me.Btnfav4.TabIndex = 6
        Me.Btnfav4.TabStop = False
        Me.Btnfav4.Text = "Fav-4"
        Me.Btnfav4.UseVisualStyleBackColor = False
        '
        'Btnfav3
        '
        Me.Btnfav3.BackColor = System.Drawing.Color.LightCyan
        Me.Btnfav3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btnfav3.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btnfav3.ForeColor = System.Drawing.Color.Gold
        Me.Btnfav3.Image = CType(resources.GetObject("Btnfav3.Image"), System.Drawing.Image)
        Me.Btnfav3.Location = New System.Drawing.Point(194, 484)
        Me.Btnfav3.Name = "Btnfav3"
        Me.Btnfav3.Size = New System.Drawing.Size(91, 45)
        Me.Btnfav3.TabIndex = 5
        Me.Btnfav3.TabStop = False
        Me.Btnfav3.Text = "Fav-3"
        Me.Btnfav3.UseVisualStyleBackColor = False
        '
        'BtnFav2
        '
        Me.BtnFav2.BackColor = System.Drawing.Color.LightCyan
        Me.BtnFav2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFav2.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnFav2.ForeColor = System.Drawing.Color.Gold
        Me.BtnFav2.Image = CType(resources.GetObject("BtnFav2.Image"), System.Drawing.Image)
        Me.BtnFav2.Location = New System.Drawing.Point(102, 485)
        Me.BtnFav2.Name = "BtnFav2"
        Me.BtnFav2.Size = New System.Drawing.Size(91, 45)
        Me.BtnFav2.TabIndex = 4
        Me.BtnFav2.TabStop = False
        Me.BtnFav2.Text = "Fav-2"
        Me.BtnFav2.UseVisualStyleBackColor = False
        '
        'BtnFav1
        '
        Me.BtnFav1.BackColor = System.Drawing.Color.LightCyan
        Me.BtnFav1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFav1.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnFav1.ForeColor = System.Drawing.Color.Gold
        Me.BtnFav1.Image = CType(resources.GetObject("BtnFav1.Image"), System.Drawing.Image)
        Me.BtnFav1.Location = New System.Drawing.Point(8, 486)
        Me.BtnFav1.Name = "BtnFav1"
        Me.BtnFav1.Size = New System.Drawing.Size(93, 45)
        Me.BtnFav1.TabIndex = 3
        Me.BtnFav1.TabStop = False
        Me.BtnFav1.Text = "Fav-1"
        Me.BtnFav1.UseVisualStyleBackColor = False
        '
        'CmdOk
        '
        Me.CmdOk.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdOk.Font = New System.Drawing.Font("Segoe UI Semibold", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdOk.ForeColor = System.Drawing.Color.White
        Me.CmdOk.Image = CType(resources.GetObject("CmdOk.Image"), System.Drawing.Image)
        Me.CmdOk.Location = New System.Drawing.Point(289, 282)
        Me.CmdOk.Name = "CmdOk"
        Me.CmdOk.Size = New System.Drawing.Size(180, 67)
        Me.CmdOk.TabIndex = 2
        Me.CmdOk.TabStop = False
        Me.CmdOk.Text = "Enter"
        Me.CmdOk.UseVisualStyleBackColor = False
        '
        'Panelpaybuttons
        '
        Me.Panelpaybuttons.Controls.Add(Me.BtnPayCash)
        Me.Panelpaybuttons.Controls.Add(Me.BtnPayOther)
        Me.Panelpaybuttons.Controls.Add(Me.BtnPayCard)
        Me.Panelpaybuttons.Location = New System.Drawing.Point(286, 7)
        Me.Panelpaybuttons.Name = "Panelpaybuttons"
        Me.Panelpaybuttons.Size = New System.Drawing.Size(187, 207)
        Me.Panelpaybuttons.TabIndex = 1
        '
        'BtnPayCash
        '
        Me.BtnPayCash.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnPayCash.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPayCash.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPayCash.ForeColor = System.Drawing.Color.White
        Me.BtnPayCash.Image = CType(resources.GetObject("BtnPayCash.Image"), System.Drawing.Image)
        Me.BtnPayCash.Location = New System.Drawing.Point(3, 1)
        Me.BtnPayCash.Name = "BtnPayCash"
        Me.BtnPayCash.Size = New System.Drawing.Size(180, 64)
        Me.BtnPayCash.TabIndex = 0
        Me.BtnPayCash.TabStop = False
        Me.BtnPayCash.Text = "F1-Cash"
        Me.BtnPayCash.UseVisualStyleBackColor = False
    End Sub

End Class
End Namespace
