Namespace allaNia
Partial Class ProctMaster
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PnlHeader = New System.Windows.Forms.Panel()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.BtnMx = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.FraSave = New System.Windows.Forms.Panel()
        Me.BtnRack = New System.Windows.Forms.Button()
        Me.BtnNewcode = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.btnstock = New System.Windows.Forms.Button()
        Me.BtnSub = New System.Windows.Forms.Button()
        Me.PnlPriceDtls = New System.Windows.Forms.Panel()
        Me.ChkInactive = New System.Windows.Forms.CheckBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.LblStockDtls = New System.Windows.Forms.Label()
        Me.LblRate = New System.Windows.Forms.Label()
        Me.LblQty = New System.Windows.Forms.Label()
        Me.LblPacking = New System.Windows.Forms.Label()
        Me.LblPriceDetls = New System.Windows.Forms.Label()
        Me.CmbPack3 = New System.Windows.Forms.ComboBox()
        Me.OptJob = New System.Windows.Forms.RadioButton()
        Me.CmbPacak2 = New System.Windows.Forms.ComboBox()
        Me.CmbSpac1 = New System.Windows.Forms.ComboBox()
        Me.Txtwrt = New System.Windows.Forms.TextBox()
        Me.Txtcrt = New System.Windows.Forms.TextBox()
        Me.OptCombo = New System.Windows.Forms.RadioButton()
        Me.OptNonInv = New System.Windows.Forms.RadioButton()
        Me.ChkQty = New System.Windows.Forms.CheckBox()
        Me.OptStock = New System.Windows.Forms.RadioButton()
        Me.TxtPtax = New System.Windows.Forms.TextBox()
        Me.TxtOrderlevel = New System.Windows.Forms.TextBox()
        Me.TxtStper = New System.Windows.Forms.TextBox()
        Me.TxtMarg = New System.Windows.Forms.TextBox()
        Me.TxtOqty = New System.Windows.Forms.TextBox()
        Me.TxtMrp = New System.Windows.Forms.TextBox()
        Me.TxtWeight = New System.Windows.Forms.TextBox()
        Me.TxtByRate = New System.Windows.Forms.TextBox()
        Me.Txtsrt = New System.Windows.Forms.TextBox()
        Me.LblPack1 = New System.Windows.Forms.Label()
        Me.LblPack2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LblPack3 = New System.Windows.Forms.Label()
        Me.LblSalesVat = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Txtnetrate = New System.Windows.Forms.TextBox()
        Me.LblPurVat = New System.Windows.Forms.Label()
        Me.LblMaxLevel = New System.Windows.Forms.Label()
        Me.LblMinLevel = New System.Windows.Forms.Label()
        Me.LblOrderLevel = New System.Windows.Forms.Label()
        Me.LblProfit = New System.Windows.Forms.Label()
        Me.LblSchedule = New System.Windows.Forms.Label()
        Me.LblInvRate = New System.Windows.Forms.Label()
        Me.LblM = New System.Windows.Forms.Label()
        Me.LblStock3 = New System.Windows.Forms.TextBox()
        Me.TxtRate3 = New System.Windows.Forms.TextBox()
        Me.TxtQty2 = New System.Windows.Forms.TextBox()
        Me.LblStock2 = New System.Windows.Forms.TextBox()
        Me.LblBuyRate = New System.Windows.Forms.Label()
        Me.TxtRate2 = New System.Windows.Forms.TextBox()
        Me.LblStock1 = New System.Windows.Forms.TextBox()
        Me.txtqty1 = New System.Windows.Forms.TextBox()
        Me.LblMrp = New System.Windows.Forms.TextBox()
        Me.txtsalespack = New System.Windows.Forms.TextBox()
        Me.PnlAddDtls = New System.Windows.Forms.Panel()
        Me.TxtPpraccod = New System.Windows.Forms.TextBox()
        Me.TxtSraccod = New System.Windows.Forms.TextBox()
        Me.TxtPuaccod = New System.Windows.Forms.TextBox()
        Me.txtSalesCode = New System.Windows.Forms.TextBox()
        Me.LblPraccod = New System.Windows.Forms.TextBox()
        Me.LblSraccod = New System.Windows.Forms.TextBox()
        Me.LblPuaacod = New System.Windows.Forms.TextBox()
        Me.lblSales = New System.Windows.Forms.TextBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.LblAddDtls = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblDDC = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.CmbCountry = New System.Windows.Forms.ComboBox()
        Me.Lblsup = New System.Windows.Forms.TextBox()
        Me.TxtSup = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LblSubcat = New System.Windows.Forms.TextBox()
        Me.TxtSubcat = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.CmbDept = New System.Windows.Forms.ComboBox()
        Me.BtnArabicName = New System.Windows.Forms.Button()
        Me.TxtPac = New System.Windows.Forms.TextBox()
        Me.LblGeneric = New System.Windows.Forms.TextBox()
        Me.TxtCode = New System.Windows.Forms.TextBox()
        Me.TxtCompany = New System.Windows.Forms.TextBox()
        Me.txtrackno = New System.Windows.Forms.TextBox()
        Me.TxtHsn = New System.Windows.Forms.TextBox()
        Me.Txtbarcode = New System.Windows.Forms.TextBox()
        Me.Txtgeneric = New System.Windows.Forms.TextBox()
        Me.Txtcategory = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LblGe = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LblHSNcd = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LblPackg = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblCatg = New System.Windows.Forms.Label()
        Me.LblItemName = New System.Windows.Forms.Label()
        Me.TxtLLnm = New System.Windows.Forms.TextBox()
        Me.TxtName = New System.Windows.Forms.TextBox()
        Me.Lblcategory = New System.Windows.Forms.TextBox()
        Me.LblCompany = New System.Windows.Forms.TextBox()
        Me.PnlMain = New System.Windows.Forms.Panel()
        Me.PnlIgst = New System.Windows.Forms.Panel()
        Me.TxtIgstprac = New System.Windows.Forms.TextBox()
        Me.TxtIgstsrac = New System.Windows.Forms.TextBox()
        Me.TxtIgstPuac = New System.Windows.Forms.TextBox()
        Me.TxtIgstsac = New System.Windows.Forms.TextBox()
        Me.Lbligstprac = New System.Windows.Forms.TextBox()
        Me.Lbligstsrac = New System.Windows.Forms.TextBox()
        Me.Lbligstpuac = New System.Windows.Forms.TextBox()
        Me.lbligstsac = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.PnlSub = New System.Windows.Forms.Panel()
        Me.BtnAddclose = New System.Windows.Forms.Button()
        Me.DgvPack = New System.Windows.Forms.DataGridView()
        Me.AlpnlStock = New System.Windows.Forms.Panel()
        Me.FraRate = New System.Windows.Forms.Panel()
        Me.TxtRwrt = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TxtRcrt = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.CmdCclose = New System.Windows.Forms.Button()
        Me.CmdCok = New System.Windows.Forms.Button()
        Me.TxtCsrt = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtCMrp = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.CmdRate = New System.Windows.Forms.Button()
        Me.BtnSclose = New System.Windows.Forms.Button()
        Me.BtnSsave = New System.Windows.Forms.Button()
        Me.dgvstock = New System.Windows.Forms.DataGridView()
        Me.PnlRack = New System.Windows.Forms.Panel()
        Me.BtnRackExit = New System.Windows.Forms.Button()
        Me.BtnRackClose = New System.Windows.Forms.Button()
        Me.DgvRack = New System.Windows.Forms.DataGridView()
        Me.DbService1 = New allaNia.DBService.DBService()
        Me.PnlHeader.SuspendLayout()
        Me.FraSave.SuspendLayout()
        Me.PnlPriceDtls.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.PnlAddDtls.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.PnlMain.SuspendLayout()
        Me.PnlIgst.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.PnlSub.SuspendLayout()
        CType(Me.DgvPack, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AlpnlStock.SuspendLayout()
        Me.FraRate.SuspendLayout()
        CType(Me.dgvstock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlRack.SuspendLayout()
        CType(Me.DgvRack, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(36, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 16)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Product Master..."
        '
        'PnlHeader
        '
        Me.PnlHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PnlHeader.Controls.Add(Me.Button6)
        Me.PnlHeader.Controls.Add(Me.BtnMx)
        Me.PnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.PnlHeader.Name = "PnlHeader"
        Me.PnlHeader.Size = New System.Drawing.Size(998, 19)
        Me.PnlHeader.TabIndex = 39
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Olive
        Me.Button6.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.White
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Button6.Location = New System.Drawing.Point(939, 3)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(23, 14)
        Me.Button6.TabIndex = 32
        Me.Button6.UseVisualStyleBackColor = False
        '
        'BtnMx
        '
        Me.BtnMx.BackColor = System.Drawing.Color.Teal
        Me.BtnMx.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnMx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnMx.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMx.ForeColor = System.Drawing.Color.White
        Me.BtnMx.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnMx.Location = New System.Drawing.Point(913, 3)
        Me.BtnMx.Name = "BtnMx"
        Me.BtnMx.Size = New System.Drawing.Size(23, 14)
        Me.BtnMx.TabIndex = 32
        Me.BtnMx.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Maroon
        Me.Button5.CausesValidation = False
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.Black
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Button5.Location = New System.Drawing.Point(965, 3)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(23, 14)
        Me.Button5.TabIndex = 32
        Me.Button5.UseVisualStyleBackColor = False
        '
        'FraSave
        '
        Me.FraSave.Controls.Add(Me.BtnRack)
        Me.FraSave.Controls.Add(Me.BtnNewcode)
        Me.FraSave.Controls.Add(Me.BtnExit)
        Me.FraSave.Controls.Add(Me.BtnDelete)
        Me.FraSave.Controls.Add(Me.BtnSave)
        Me.FraSave.Controls.Add(Me.btnstock)
        Me.FraSave.Controls.Add(Me.BtnSub)
        Me.FraSave.Location = New System.Drawing.Point(15, 498)
        Me.FraSave.Name = "FraSave"
        Me.FraSave.Size = New System.Drawing.Size(956, 63)
        Me.FraSave.TabIndex = 5
        '
        'BtnRack
        '
        Me.BtnRack.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnRack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnRack.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRack.ForeColor = System.Drawing.Color.White
        Me.BtnRack.Location = New System.Drawing.Point(611, 10)
        Me.BtnRack.Name = "BtnRack"
        Me.BtnRack.Size = New System.Drawing.Size(116, 49)
        Me.BtnRack.TabIndex = 90
        Me.BtnRack.Text = "&Rack"
        Me.BtnRack.UseVisualStyleBackColor = False
        '
        'BtnNewcode
        '
        Me.BtnNewcode.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnNewcode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnNewcode.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNewcode.ForeColor = System.Drawing.Color.White
        Me.BtnNewcode.Location = New System.Drawing.Point(495, 10)
        Me.BtnNewcode.Name = "BtnNewcode"
        Me.BtnNewcode.Size = New System.Drawing.Size(116, 49)
        Me.BtnNewcode.TabIndex = 84
        Me.BtnNewcode.TabStop = False
        Me.BtnNewcode.Text = "Add &New"
        Me.BtnNewcode.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExit.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExit.ForeColor = System.Drawing.Color.White
        Me.BtnExit.Location = New System.Drawing.Point(727, 10)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(116, 49)
        Me.BtnExit.TabIndex = 86
        Me.BtnExit.Text = "&Close"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'BtnDelete
        '
        Me.BtnDelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnDelete.Enabled = False
        Me.BtnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDelete.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDelete.ForeColor = System.Drawing.Color.White
        Me.BtnDelete.Location = New System.Drawing.Point(379, 10)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(116, 49)
        Me.BtnDelete.TabIndex = 88
        Me.BtnDelete.TabStop = False
        Me.BtnDelete.Text = "Delete"
        Me.BtnDelete.UseVisualStyleBackColor = False
        '
        'BtnSave
        '
        Me.BtnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave.ForeColor = System.Drawing.Color.White
        Me.BtnSave.Location = New System.Drawing.Point(263, 10)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(116, 49)
        Me.BtnSave.TabIndex = 85
        Me.BtnSave.Text = "&Save"
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'btnstock
        '
        Me.btnstock.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.btnstock.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnstock.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnstock.ForeColor = System.Drawing.Color.White
        Me.btnstock.Location = New System.Drawing.Point(147, 10)
        Me.btnstock.Name = "btnstock"
        Me.btnstock.Size = New System.Drawing.Size(116, 49)
        Me.btnstock.TabIndex = 87
        Me.btnstock.Text = "S&tock"
        Me.btnstock.UseVisualStyleBackColor = False
        '
        'BtnSub
        '
        Me.BtnSub.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnSub.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSub.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSub.ForeColor = System.Drawing.Color.White
        Me.BtnSub.Location = New System.Drawing.Point(146, 10)
        Me.BtnSub.Name = "BtnSub"
        Me.BtnSub.Size = New System.Drawing.Size(116, 49)
        Me.BtnSub.TabIndex = 89
        Me.BtnSub.Text = "Substitute"
        Me.BtnSub.UseVisualStyleBackColor = False
        Me.BtnSub.Visible = False
        '
        'PnlPriceDtls
        '
        Me.PnlPriceDtls.BackColor = System.Drawing.Color.White
        Me.PnlPriceDtls.Controls.Add(Me.ChkInactive)
        Me.PnlPriceDtls.Controls.Add(Me.Panel6)
        Me.PnlPriceDtls.Controls.Add(Me.CmbPack3)
        Me.PnlPriceDtls.Controls.Add(Me.OptJob)
        Me.PnlPriceDtls.Controls.Add(Me.CmbPacak2)
        Me.PnlPriceDtls.Controls.Add(Me.CmbSpac1)
        Me.PnlPriceDtls.Controls.Add(Me.Txtwrt)
        Me.PnlPriceDtls.Controls.Add(Me.Txtcrt)
        Me.PnlPriceDtls.Controls.Add(Me.OptCombo)
        Me.PnlPriceDtls.Controls.Add(Me.OptNonInv)
        Me.PnlPriceDtls.Controls.Add(Me.ChkQty)
        Me.PnlPriceDtls.Controls.Add(Me.OptStock)
        Me.PnlPriceDtls.Controls.Add(Me.TxtPtax)
        Me.PnlPriceDtls.Controls.Add(Me.TxtOrderlevel)
        Me.PnlPriceDtls.Controls.Add(Me.TxtStper)
        Me.PnlPriceDtls.Controls.Add(Me.TxtMarg)
        Me.PnlPriceDtls.Controls.Add(Me.TxtOqty)
        Me.PnlPriceDtls.Controls.Add(Me.TxtMrp)
        Me.PnlPriceDtls.Controls.Add(Me.TxtWeight)
        Me.PnlPriceDtls.Controls.Add(Me.TxtByRate)
        Me.PnlPriceDtls.Controls.Add(Me.Txtsrt)
        Me.PnlPriceDtls.Controls.Add(Me.LblPack1)
        Me.PnlPriceDtls.Controls.Add(Me.LblPack2)
        Me.PnlPriceDtls.Controls.Add(Me.Label7)
        Me.PnlPriceDtls.Controls.Add(Me.LblPack3)
        Me.PnlPriceDtls.Controls.Add(Me.LblSalesVat)
        Me.PnlPriceDtls.Controls.Add(Me.Label6)
        Me.PnlPriceDtls.Controls.Add(Me.Txtnetrate)
        Me.PnlPriceDtls.Controls.Add(Me.LblPurVat)
        Me.PnlPriceDtls.Controls.Add(Me.LblMaxLevel)
        Me.PnlPriceDtls.Controls.Add(Me.LblMinLevel)
        Me.PnlPriceDtls.Controls.Add(Me.LblOrderLevel)
        Me.PnlPriceDtls.Controls.Add(Me.LblProfit)
        Me.PnlPriceDtls.Controls.Add(Me.LblSchedule)
        Me.PnlPriceDtls.Controls.Add(Me.LblInvRate)
        Me.PnlPriceDtls.Controls.Add(Me.LblM)
        Me.PnlPriceDtls.Controls.Add(Me.LblStock3)
        Me.PnlPriceDtls.Controls.Add(Me.TxtRate3)
        Me.PnlPriceDtls.Controls.Add(Me.TxtQty2)
        Me.PnlPriceDtls.Controls.Add(Me.LblStock2)
        Me.PnlPriceDtls.Controls.Add(Me.LblBuyRate)
        Me.PnlPriceDtls.Controls.Add(Me.TxtRate2)
        Me.PnlPriceDtls.Controls.Add(Me.LblStock1)
        Me.PnlPriceDtls.Controls.Add(Me.txtqty1)
        Me.PnlPriceDtls.Controls.Add(Me.LblMrp)
        Me.PnlPriceDtls.Controls.Add(Me.txtsalespack)
        Me.PnlPriceDtls.Location = New System.Drawing.Point(11, 146)
        Me.PnlPriceDtls.Name = "PnlPriceDtls"
        Me.PnlPriceDtls.Size = New System.Drawing.Size(961, 166)
        Me.PnlPriceDtls.TabIndex = 1
        '
        'ChkInactive
        '
        Me.ChkInactive.AutoSize = True
        Me.ChkInactive.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkInactive.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkInactive.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ChkInactive.Location = New System.Drawing.Point(773, 113)
        Me.ChkInactive.Name = "ChkInactive"
        Me.ChkInactive.Size = New System.Drawing.Size(75, 18)
        Me.ChkInactive.TabIndex = 67
        Me.ChkInactive.Text = "Inactive"
        Me.ChkInactive.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.Panel6.Controls.Add(Me.LblStockDtls)
        Me.Panel6.Controls.Add(Me.LblRate)
        Me.Panel6.Controls.Add(Me.LblQty)
        Me.Panel6.Controls.Add(Me.LblPacking)
        Me.Panel6.Controls.Add(Me.LblPriceDetls)
        Me.Panel6.Location = New System.Drawing.Point(2, 6)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(951, 21)
        Me.Panel6.TabIndex = 3
        '
        'LblStockDtls
        '
        Me.LblStockDtls.AutoSize = True
        Me.LblStockDtls.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStockDtls.ForeColor = System.Drawing.Color.White
        Me.LblStockDtls.Location = New System.Drawing.Point(858, 2)
        Me.LblStockDtls.Name = "LblStockDtls"
        Me.LblStockDtls.Size = New System.Drawing.Size(92, 16)
        Me.LblStockDtls.TabIndex = 1
        Me.LblStockDtls.Text = "Stock Details"
        '
        'LblRate
        '
        Me.LblRate.AutoSize = True
        Me.LblRate.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRate.ForeColor = System.Drawing.Color.White
        Me.LblRate.Location = New System.Drawing.Point(780, 2)
        Me.LblRate.Name = "LblRate"
        Me.LblRate.Size = New System.Drawing.Size(39, 16)
        Me.LblRate.TabIndex = 1
        Me.LblRate.Text = "Rate"
        '
        'LblQty
        '
        Me.LblQty.AutoSize = True
        Me.LblQty.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblQty.ForeColor = System.Drawing.Color.White
        Me.LblQty.Location = New System.Drawing.Point(692, 2)
        Me.LblQty.Name = "LblQty"
        Me.LblQty.Size = New System.Drawing.Size(67, 16)
        Me.LblQty.TabIndex = 1
        Me.LblQty.Text = "Quanitity"
        '
        'LblPacking
        '
        Me.LblPacking.AutoSize = True
        Me.LblPacking.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPacking.ForeColor = System.Drawing.Color.White
        Me.LblPacking.Location = New System.Drawing.Point(598, 2)
        Me.LblPacking.Name = "LblPacking"
        Me.LblPacking.Size = New System.Drawing.Size(57, 16)
        Me.LblPacking.TabIndex = 1
        Me.LblPacking.Text = "Packing"
        '
        'LblPriceDetls
        '
        Me.LblPriceDetls.AutoSize = True
        Me.LblPriceDetls.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPriceDetls.ForeColor = System.Drawing.Color.White
        Me.LblPriceDetls.Location = New System.Drawing.Point(14, 2)
        Me.LblPriceDetls.Name = "LblPriceDetls"
        Me.LblPriceDetls.Size = New System.Drawing.Size(88, 16)
        Me.LblPriceDetls.TabIndex = 1
        Me.LblPriceDetls.Text = "Price Details"
        '
        'CmbPack3
        '
        Me.CmbPack3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbPack3.FormattingEnabled = True
        Me.CmbPack3.Items.AddRange(New Object() {"BOX", "BTL", "INJ", "MTR", "PCS", "SACH", "STP", "TAB", "TUBE", "VIAL"})
        Me.CmbPack3.Location = New System.Drawing.Point(601, 83)
        Me.CmbPack3.Name = "CmbPack3"
        Me.CmbPack3.Size = New System.Drawing.Size(86, 22)
        Me.CmbPack3.TabIndex = 58
        '
        'OptJob
        '
        Me.OptJob.AutoSize = True
        Me.OptJob.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OptJob.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptJob.Location = New System.Drawing.Point(550, 138)
        Me.OptJob.Name = "OptJob"
        Me.OptJob.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.OptJob.Size = New System.Drawing.Size(79, 21)
        Me.OptJob.TabIndex = 69
        Me.OptJob.TabStop = True
        Me.OptJob.Text = "Job Item"
        Me.OptJob.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.OptJob.UseVisualStyleBackColor = True
        '
        'CmbPacak2
        '
        Me.CmbPacak2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbPacak2.FormattingEnabled = True
        Me.CmbPacak2.Items.AddRange(New Object() {"BOX", "BTL", "INJ", "MTR", "PCS", "SACH", "STP", "TAB", "TUBE", "VIAL", "CASE"})
        Me.CmbPacak2.Location = New System.Drawing.Point(601, 57)
        Me.CmbPacak2.Name = "CmbPacak2"
        Me.CmbPacak2.Size = New System.Drawing.Size(86, 22)
        Me.CmbPacak2.TabIndex = 23
        '
        'CmbSpac1
        '
        Me.CmbSpac1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbSpac1.FormattingEnabled = True
        Me.CmbSpac1.Items.AddRange(New Object() {"PCS", "KGS", "BTL", "MTR", "LTR"})
        Me.CmbSpac1.Location = New System.Drawing.Point(601, 31)
        Me.CmbSpac1.Name = "CmbSpac1"
        Me.CmbSpac1.Size = New System.Drawing.Size(86, 22)
        Me.CmbSpac1.TabIndex = 50
        '
        'Txtwrt
        '
        Me.Txtwrt.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtwrt.Location = New System.Drawing.Point(370, 57)
        Me.Txtwrt.Name = "Txtwrt"
        Me.Txtwrt.Size = New System.Drawing.Size(109, 22)
        Me.Txtwrt.TabIndex = 36
        Me.Txtwrt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txtcrt
        '
        Me.Txtcrt.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtcrt.Location = New System.Drawing.Point(113, 83)
        Me.Txtcrt.Name = "Txtcrt"
        Me.Txtcrt.Size = New System.Drawing.Size(98, 22)
        Me.Txtcrt.TabIndex = 32
        Me.Txtcrt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OptCombo
        '
        Me.OptCombo.AutoSize = True
        Me.OptCombo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OptCombo.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptCombo.Location = New System.Drawing.Point(853, 140)
        Me.OptCombo.Name = "OptCombo"
        Me.OptCombo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.OptCombo.Size = New System.Drawing.Size(102, 21)
        Me.OptCombo.TabIndex = 72
        Me.OptCombo.TabStop = True
        Me.OptCombo.Text = "Combo Item"
        Me.OptCombo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.OptCombo.UseVisualStyleBackColor = True
        '
        'OptNonInv
        '
        Me.OptNonInv.AutoSize = True
        Me.OptNonInv.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OptNonInv.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptNonInv.Location = New System.Drawing.Point(635, 140)
        Me.OptNonInv.Name = "OptNonInv"
        Me.OptNonInv.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.OptNonInv.Size = New System.Drawing.Size(113, 21)
        Me.OptNonInv.TabIndex = 70
        Me.OptNonInv.TabStop = True
        Me.OptNonInv.Text = "No Stock Item"
        Me.OptNonInv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.OptNonInv.UseVisualStyleBackColor = True
        '
        'ChkQty
        '
        Me.ChkQty.AutoSize = True
        Me.ChkQty.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkQty.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkQty.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ChkQty.Location = New System.Drawing.Point(854, 114)
        Me.ChkQty.Name = "ChkQty"
        Me.ChkQty.Size = New System.Drawing.Size(102, 18)
        Me.ChkQty.TabIndex = 68
        Me.ChkQty.Text = "Prompt Qty "
        Me.ChkQty.UseVisualStyleBackColor = True
        '
        'OptStock
        '
        Me.OptStock.AutoSize = True
        Me.OptStock.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OptStock.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptStock.Location = New System.Drawing.Point(754, 140)
        Me.OptStock.Name = "OptStock"
        Me.OptStock.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.OptStock.Size = New System.Drawing.Size(91, 21)
        Me.OptStock.TabIndex = 71
        Me.OptStock.TabStop = True
        Me.OptStock.Text = "Stock Item"
        Me.OptStock.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.OptStock.UseVisualStyleBackColor = True
        '
        'TxtPtax
        '
        Me.TxtPtax.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPtax.Location = New System.Drawing.Point(601, 112)
        Me.TxtPtax.Name = "TxtPtax"
        Me.TxtPtax.Size = New System.Drawing.Size(44, 22)
        Me.TxtPtax.TabIndex = 65
        Me.TxtPtax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtOrderlevel
        '
        Me.TxtOrderlevel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtOrderlevel.Location = New System.Drawing.Point(113, 135)
        Me.TxtOrderlevel.Name = "TxtOrderlevel"
        Me.TxtOrderlevel.Size = New System.Drawing.Size(98, 22)
        Me.TxtOrderlevel.TabIndex = 34
        Me.TxtOrderlevel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtStper
        '
        Me.TxtStper.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtStper.Location = New System.Drawing.Point(727, 112)
        Me.TxtStper.Name = "TxtStper"
        Me.TxtStper.Size = New System.Drawing.Size(41, 22)
        Me.TxtStper.TabIndex = 66
        Me.TxtStper.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtMarg
        '
        Me.TxtMarg.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMarg.Location = New System.Drawing.Point(113, 109)
        Me.TxtMarg.Name = "TxtMarg"
        Me.TxtMarg.Size = New System.Drawing.Size(98, 22)
        Me.TxtMarg.TabIndex = 33
        Me.TxtMarg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtOqty
        '
        Me.TxtOqty.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtOqty.Location = New System.Drawing.Point(370, 135)
        Me.TxtOqty.Name = "TxtOqty"
        Me.TxtOqty.Size = New System.Drawing.Size(109, 22)
        Me.TxtOqty.TabIndex = 39
        Me.TxtOqty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtMrp
        '
        Me.TxtMrp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMrp.Location = New System.Drawing.Point(370, 83)
        Me.TxtMrp.Name = "TxtMrp"
        Me.TxtMrp.Size = New System.Drawing.Size(109, 22)
        Me.TxtMrp.TabIndex = 37
        Me.TxtMrp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtWeight
        '
        Me.TxtWeight.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtWeight.Location = New System.Drawing.Point(370, 109)
        Me.TxtWeight.Name = "TxtWeight"
        Me.TxtWeight.Size = New System.Drawing.Size(109, 22)
        Me.TxtWeight.TabIndex = 38
        Me.TxtWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtByRate
        '
        Me.TxtByRate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtByRate.Location = New System.Drawing.Point(113, 31)
        Me.TxtByRate.Name = "TxtByRate"
        Me.TxtByRate.Size = New System.Drawing.Size(98, 22)
        Me.TxtByRate.TabIndex = 30
        Me.TxtByRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txtsrt
        '
        Me.Txtsrt.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtsrt.Location = New System.Drawing.Point(113, 57)
        Me.Txtsrt.Name = "Txtsrt"
        Me.Txtsrt.Size = New System.Drawing.Size(98, 22)
        Me.Txtsrt.TabIndex = 31
        Me.Txtsrt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblPack1
        '
        Me.LblPack1.AutoSize = True
        Me.LblPack1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPack1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblPack1.Location = New System.Drawing.Point(511, 31)
        Me.LblPack1.Name = "LblPack1"
        Me.LblPack1.Size = New System.Drawing.Size(44, 14)
        Me.LblPack1.TabIndex = 1
        Me.LblPack1.Text = "Pack I"
        '
        'LblPack2
        '
        Me.LblPack2.AutoSize = True
        Me.LblPack2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPack2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblPack2.Location = New System.Drawing.Point(511, 57)
        Me.LblPack2.Name = "LblPack2"
        Me.LblPack2.Size = New System.Drawing.Size(49, 14)
        Me.LblPack2.TabIndex = 1
        Me.LblPack2.Text = "Pack II"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(649, 116)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 14)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Sales Tax%"
        '
        'LblPack3
        '
        Me.LblPack3.AutoSize = True
        Me.LblPack3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPack3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblPack3.Location = New System.Drawing.Point(511, 83)
        Me.LblPack3.Name = "LblPack3"
        Me.LblPack3.Size = New System.Drawing.Size(54, 14)
        Me.LblPack3.TabIndex = 1
        Me.LblPack3.Text = "Pack III"
        '
        'LblSalesVat
        '
        Me.LblSalesVat.AutoSize = True
        Me.LblSalesVat.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSalesVat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblSalesVat.Location = New System.Drawing.Point(254, 109)
        Me.LblSalesVat.Name = "LblSalesVat"
        Me.LblSalesVat.Size = New System.Drawing.Size(83, 14)
        Me.LblSalesVat.TabIndex = 1
        Me.LblSalesVat.Text = "Weight/Unit"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(511, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 14)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Pur. Tax%"
        '
        'Txtnetrate
        '
        Me.Txtnetrate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtnetrate.Location = New System.Drawing.Point(370, 31)
        Me.Txtnetrate.Name = "Txtnetrate"
        Me.Txtnetrate.Size = New System.Drawing.Size(109, 22)
        Me.Txtnetrate.TabIndex = 35
        Me.Txtnetrate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblPurVat
        '
        Me.LblPurVat.AutoSize = True
        Me.LblPurVat.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPurVat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblPurVat.Location = New System.Drawing.Point(254, 135)
        Me.LblPurVat.Name = "LblPurVat"
        Me.LblPurVat.Size = New System.Drawing.Size(67, 14)
        Me.LblPurVat.TabIndex = 1
        Me.LblPurVat.Text = "Order Qty"
        '
        'LblMaxLevel
        '
        Me.LblMaxLevel.AutoSize = True
        Me.LblMaxLevel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMaxLevel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblMaxLevel.Location = New System.Drawing.Point(17, 135)
        Me.LblMaxLevel.Name = "LblMaxLevel"
        Me.LblMaxLevel.Size = New System.Drawing.Size(76, 14)
        Me.LblMaxLevel.TabIndex = 1
        Me.LblMaxLevel.Text = "Order Level"
        '
        'LblMinLevel
        '
        Me.LblMinLevel.AutoSize = True
        Me.LblMinLevel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMinLevel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblMinLevel.Location = New System.Drawing.Point(17, 109)
        Me.LblMinLevel.Name = "LblMinLevel"
        Me.LblMinLevel.Size = New System.Drawing.Size(70, 14)
        Me.LblMinLevel.TabIndex = 1
        Me.LblMinLevel.Text = "Ret Mar%"
        '
        'LblOrderLevel
        '
        Me.LblOrderLevel.AutoSize = True
        Me.LblOrderLevel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblOrderLevel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblOrderLevel.Location = New System.Drawing.Point(254, 83)
        Me.LblOrderLevel.Name = "LblOrderLevel"
        Me.LblOrderLevel.Size = New System.Drawing.Size(43, 14)
        Me.LblOrderLevel.TabIndex = 1
        Me.LblOrderLevel.Text = "M.R.P"
        '
        'LblProfit
        '
        Me.LblProfit.AutoSize = True
        Me.LblProfit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblProfit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblProfit.Location = New System.Drawing.Point(254, 57)
        Me.LblProfit.Name = "LblProfit"
        Me.LblProfit.Size = New System.Drawing.Size(92, 14)
        Me.LblProfit.TabIndex = 1
        Me.LblProfit.Text = "Whl Sale Rate"
        '
        'LblSchedule
        '
        Me.LblSchedule.AutoSize = True
        Me.LblSchedule.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSchedule.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblSchedule.Location = New System.Drawing.Point(17, 83)
        Me.LblSchedule.Name = "LblSchedule"
        Me.LblSchedule.Size = New System.Drawing.Size(70, 14)
        Me.LblSchedule.TabIndex = 1
        Me.LblSchedule.Text = "Cont Rate"
        '
        'LblInvRate
        '
        Me.LblInvRate.AutoSize = True
        Me.LblInvRate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInvRate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblInvRate.Location = New System.Drawing.Point(17, 57)
        Me.LblInvRate.Name = "LblInvRate"
        Me.LblInvRate.Size = New System.Drawing.Size(66, 14)
        Me.LblInvRate.TabIndex = 1
        Me.LblInvRate.Text = "Ret. Rate"
        '
        'LblM
        '
        Me.LblM.AutoSize = True
        Me.LblM.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblM.Location = New System.Drawing.Point(254, 31)
        Me.LblM.Name = "LblM"
        Me.LblM.Size = New System.Drawing.Size(61, 14)
        Me.LblM.TabIndex = 1
        Me.LblM.Text = "Net Rate"
        '
        'LblStock3
        '
        Me.LblStock3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStock3.Location = New System.Drawing.Point(871, 83)
        Me.LblStock3.Name = "LblStock3"
        Me.LblStock3.ReadOnly = True
        Me.LblStock3.Size = New System.Drawing.Size(84, 22)
        Me.LblStock3.TabIndex = 61
        Me.LblStock3.TabStop = False
        Me.LblStock3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtRate3
        '
        Me.TxtRate3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRate3.Location = New System.Drawing.Point(781, 83)
        Me.TxtRate3.Name = "TxtRate3"
        Me.TxtRate3.Size = New System.Drawing.Size(84, 22)
        Me.TxtRate3.TabIndex = 28
        Me.TxtRate3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtRate3.Visible = False
        '
        'TxtQty2
        '
        Me.TxtQty2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtQty2.Location = New System.Drawing.Point(692, 83)
        Me.TxtQty2.Name = "TxtQty2"
        Me.TxtQty2.Size = New System.Drawing.Size(77, 22)
        Me.TxtQty2.TabIndex = 59
        Me.TxtQty2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblStock2
        '
        Me.LblStock2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStock2.Location = New System.Drawing.Point(871, 57)
        Me.LblStock2.Name = "LblStock2"
        Me.LblStock2.ReadOnly = True
        Me.LblStock2.Size = New System.Drawing.Size(84, 22)
        Me.LblStock2.TabIndex = 57
        Me.LblStock2.TabStop = False
        Me.LblStock2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblBuyRate
        '
        Me.LblBuyRate.AutoSize = True
        Me.LblBuyRate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBuyRate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblBuyRate.Location = New System.Drawing.Point(17, 31)
        Me.LblBuyRate.Name = "LblBuyRate"
        Me.LblBuyRate.Size = New System.Drawing.Size(63, 14)
        Me.LblBuyRate.TabIndex = 1
        Me.LblBuyRate.Text = "Buy Rate"
        '
        'TxtRate2
        '
        Me.TxtRate2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRate2.Location = New System.Drawing.Point(781, 57)
        Me.TxtRate2.Name = "TxtRate2"
        Me.TxtRate2.Size = New System.Drawing.Size(84, 22)
        Me.TxtRate2.TabIndex = 25
        Me.TxtRate2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtRate2.Visible = False
        '
        'LblStock1
        '
        Me.LblStock1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStock1.Location = New System.Drawing.Point(871, 31)
        Me.LblStock1.Name = "LblStock1"
        Me.LblStock1.ReadOnly = True
        Me.LblStock1.Size = New System.Drawing.Size(84, 22)
        Me.LblStock1.TabIndex = 53
        Me.LblStock1.TabStop = False
        Me.LblStock1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtqty1
        '
        Me.txtqty1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtqty1.Location = New System.Drawing.Point(692, 57)
        Me.txtqty1.Name = "txtqty1"
        Me.txtqty1.Size = New System.Drawing.Size(77, 22)
        Me.txtqty1.TabIndex = 55
        Me.txtqty1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblMrp
        '
        Me.LblMrp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMrp.Location = New System.Drawing.Point(781, 31)
        Me.LblMrp.Name = "LblMrp"
        Me.LblMrp.ReadOnly = True
        Me.LblMrp.Size = New System.Drawing.Size(84, 22)
        Me.LblMrp.TabIndex = 52
        Me.LblMrp.TabStop = False
        Me.LblMrp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtsalespack
        '
        Me.txtsalespack.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtsalespack.Location = New System.Drawing.Point(692, 31)
        Me.txtsalespack.Name = "txtsalespack"
        Me.txtsalespack.Size = New System.Drawing.Size(79, 22)
        Me.txtsalespack.TabIndex = 51
        Me.txtsalespack.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PnlAddDtls
        '
        Me.PnlAddDtls.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.PnlAddDtls.Controls.Add(Me.TxtPpraccod)
        Me.PnlAddDtls.Controls.Add(Me.TxtSraccod)
        Me.PnlAddDtls.Controls.Add(Me.TxtPuaccod)
        Me.PnlAddDtls.Controls.Add(Me.txtSalesCode)
        Me.PnlAddDtls.Controls.Add(Me.LblPraccod)
        Me.PnlAddDtls.Controls.Add(Me.LblSraccod)
        Me.PnlAddDtls.Controls.Add(Me.LblPuaacod)
        Me.PnlAddDtls.Controls.Add(Me.lblSales)
        Me.PnlAddDtls.Controls.Add(Me.Panel7)
        Me.PnlAddDtls.Controls.Add(Me.Label5)
        Me.PnlAddDtls.Controls.Add(Me.Label4)
        Me.PnlAddDtls.Controls.Add(Me.Label3)
        Me.PnlAddDtls.Controls.Add(Me.LblDDC)
        Me.PnlAddDtls.Location = New System.Drawing.Point(13, 318)
        Me.PnlAddDtls.Name = "PnlAddDtls"
        Me.PnlAddDtls.Size = New System.Drawing.Size(958, 94)
        Me.PnlAddDtls.TabIndex = 2
        '
        'TxtPpraccod
        '
        Me.TxtPpraccod.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPpraccod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtPpraccod.Location = New System.Drawing.Point(594, 61)
        Me.TxtPpraccod.Name = "TxtPpraccod"
        Me.TxtPpraccod.Size = New System.Drawing.Size(98, 22)
        Me.TxtPpraccod.TabIndex = 76
        Me.TxtPpraccod.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtSraccod
        '
        Me.TxtSraccod.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSraccod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtSraccod.Location = New System.Drawing.Point(113, 62)
        Me.TxtSraccod.MaxLength = 15
        Me.TxtSraccod.Name = "TxtSraccod"
        Me.TxtSraccod.Size = New System.Drawing.Size(98, 22)
        Me.TxtSraccod.TabIndex = 72
        Me.TxtSraccod.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtPuaccod
        '
        Me.TxtPuaccod.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPuaccod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtPuaccod.Location = New System.Drawing.Point(594, 35)
        Me.TxtPuaccod.MaxLength = 15
        Me.TxtPuaccod.Name = "TxtPuaccod"
        Me.TxtPuaccod.Size = New System.Drawing.Size(98, 22)
        Me.TxtPuaccod.TabIndex = 74
        Me.TxtPuaccod.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSalesCode
        '
        Me.txtSalesCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalesCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtSalesCode.Location = New System.Drawing.Point(113, 36)
        Me.txtSalesCode.MaxLength = 15
        Me.txtSalesCode.Name = "txtSalesCode"
        Me.txtSalesCode.Size = New System.Drawing.Size(98, 22)
        Me.txtSalesCode.TabIndex = 70
        Me.txtSalesCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblPraccod
        '
        Me.LblPraccod.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblPraccod.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPraccod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblPraccod.Location = New System.Drawing.Point(695, 61)
        Me.LblPraccod.Name = "LblPraccod"
        Me.LblPraccod.ReadOnly = True
        Me.LblPraccod.Size = New System.Drawing.Size(260, 22)
        Me.LblPraccod.TabIndex = 77
        Me.LblPraccod.TabStop = False
        '
        'LblSraccod
        '
        Me.LblSraccod.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblSraccod.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSraccod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblSraccod.Location = New System.Drawing.Point(214, 62)
        Me.LblSraccod.Name = "LblSraccod"
        Me.LblSraccod.ReadOnly = True
        Me.LblSraccod.Size = New System.Drawing.Size(259, 22)
        Me.LblSraccod.TabIndex = 73
        Me.LblSraccod.TabStop = False
        '
        'LblPuaacod
        '
        Me.LblPuaacod.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblPuaacod.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPuaacod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblPuaacod.Location = New System.Drawing.Point(695, 35)
        Me.LblPuaacod.Name = "LblPuaacod"
        Me.LblPuaacod.ReadOnly = True
        Me.LblPuaacod.Size = New System.Drawing.Size(260, 22)
        Me.LblPuaacod.TabIndex = 75
        Me.LblPuaacod.TabStop = False
        '
        'lblSales
        '
        Me.lblSales.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblSales.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSales.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblSales.Location = New System.Drawing.Point(214, 36)
        Me.lblSales.Name = "lblSales"
        Me.lblSales.ReadOnly = True
        Me.lblSales.Size = New System.Drawing.Size(259, 22)
        Me.lblSales.TabIndex = 71
        Me.lblSales.TabStop = False
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.Panel7.Controls.Add(Me.LblAddDtls)
        Me.Panel7.Location = New System.Drawing.Point(3, 6)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(951, 21)
        Me.Panel7.TabIndex = 3
        '
        'LblAddDtls
        '
        Me.LblAddDtls.AutoSize = True
        Me.LblAddDtls.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAddDtls.ForeColor = System.Drawing.Color.White
        Me.LblAddDtls.Location = New System.Drawing.Point(14, 3)
        Me.LblAddDtls.Name = "LblAddDtls"
        Me.LblAddDtls.Size = New System.Drawing.Size(121, 16)
        Me.LblAddDtls.TabIndex = 1
        Me.LblAddDtls.Text = "Additional Details"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(511, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 14)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "PurRet Ac"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(511, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 14)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Pur AC"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(14, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 14)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "SalRet AC"
        '
        'LblDDC
        '
        Me.LblDDC.AutoSize = True
        Me.LblDDC.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDDC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblDDC.Location = New System.Drawing.Point(14, 42)
        Me.LblDDC.Name = "LblDDC"
        Me.LblDDC.Size = New System.Drawing.Size(59, 14)
        Me.LblDDC.TabIndex = 1
        Me.LblDDC.Text = "Sales AC"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.CmbCountry)
        Me.Panel2.Controls.Add(Me.Lblsup)
        Me.Panel2.Controls.Add(Me.TxtSup)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.LblSubcat)
        Me.Panel2.Controls.Add(Me.TxtSubcat)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.CmbDept)
        Me.Panel2.Controls.Add(Me.BtnArabicName)
        Me.Panel2.Controls.Add(Me.TxtPac)
        Me.Panel2.Controls.Add(Me.LblGeneric)
        Me.Panel2.Controls.Add(Me.TxtCode)
        Me.Panel2.Controls.Add(Me.TxtCompany)
        Me.Panel2.Controls.Add(Me.txtrackno)
        Me.Panel2.Controls.Add(Me.TxtHsn)
        Me.Panel2.Controls.Add(Me.Txtbarcode)
        Me.Panel2.Controls.Add(Me.Txtgeneric)
        Me.Panel2.Controls.Add(Me.Txtcategory)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.LblGe)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.LblHSNcd)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.LblPackg)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.LblCatg)
        Me.Panel2.Controls.Add(Me.LblItemName)
        Me.Panel2.Controls.Add(Me.TxtLLnm)
        Me.Panel2.Controls.Add(Me.TxtName)
        Me.Panel2.Controls.Add(Me.Lblcategory)
        Me.Panel2.Controls.Add(Me.LblCompany)
        Me.Panel2.Location = New System.Drawing.Point(11, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(962, 148)
        Me.Panel2.TabIndex = 0
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(405, 122)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(57, 14)
        Me.Label19.TabIndex = 33
        Me.Label19.Text = "Country"
        '
        'CmbCountry
        '
        Me.CmbCountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCountry.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbCountry.FormattingEnabled = True
        Me.CmbCountry.Items.AddRange(New Object() {"  ", "Afghanistan", "Albania", "Algeria", "Andorra", "Angola", "Antigua and Barbuda", "Argentina", "Armenia", "Austria", "Azerbaijan", "Bahrain", "Bangladesh", "Barbados", "Belarus", "Belgium", "Belize", "Benin", "Bhutan", "Bolivia", "Bosnia and Herzegovina", "Botswana", "Brazil", "Brunei", "Bulgaria", "Burkina Faso", "Burundi", "Cabo Verde", "Cambodia", "Cameroon", "Canada", "Central African Republic", "Chad", "Channel Islands", "Chile", "China", "Colombia", "Comoros", "Congo", "Costa Rica", "Côte d'Ivoire", "Croatia", "Cuba", "Cyprus", "Czech Republic", "Denmark", "Djibouti", "Dominica", "Dominican Republic", "DR Congo", "Ecuador", "Egypt", "El Salvador", "Equatorial Guinea", "Eritrea", "Estonia", "Eswatini", "Ethiopia", "Faeroe Islands", "Finland", "France", "French Guiana", "Gabon", "Gambia", "Georgia", "Germany", "Ghana", "Gibraltar", "Greece", "Grenada", "Guatemala", "Guinea", "Guinea-Bissau", "Guyana", "Haiti", "Holy See", "Honduras", "Hong Kong", "Hungary", "Iceland", "India", "Indonesia", "Iran", "Iraq", "Ireland", "Isle of Man", "Israel", "Italy", "Jamaica", "Japan", "Jordan", "Kazakhstan", "Kenya", "Kuwait", "Kyrgyzstan", "Laos", "Latvia", "Lebanon", "Lesotho", "Liberia", "Libya", "Liechtenstein", "Lithuania", "Luxembourg", "Macao", "Madagascar", "Malawi", "Malaysia", "Maldives", "Mali", "Malta", "Mauritania", "Mauritius", "Mayotte", "Mexico", "Moldova", "Monaco", "Mongolia", "Montenegro", "Morocco", "Mozambique", "Myanmar", "Namibia", "Nepal", "Netherlands", "Nicaragua", "Niger", "Nigeria", "North Korea", "North Macedonia", "Norway", "Oman", "Pakistan", "Panama", "Paraguay", "Peru", "Philippines", "Poland", "Portugal", "Qatar", "Réunion", "Romania", "Russia", "Rwanda", "Saint Helena", "Saint Kitts and Nevis", "Saint Lucia", "Saint Vincent and the Grenadines", "San Marino", "Sao Tome & Principe", "Saudi Arabia", "Senegal", "Serbia", "Seychelles", "Sierra Leone", "Singapore", "Slovakia", "Slovenia", "Somalia", "South Africa", "South Korea", "South Sudan", "Spain", "Sri Lanka", "State of Palestine", "Sudan", "Suriname", "Sweden", "Switzerland", "Syria", "Taiwan", "Tajikistan", "Tanzania", "Thailand", "The Bahamas", "Timor-Leste", "Togo", "Trinidad and Tobago", "Tunisia", "Turkey", "Turkmenistan", "Uganda", "Ukraine", "United Arab Emirates", "United Kingdom", "United States", "Uruguay", "Uzbekistan", "Venezuela", "Vietnam", "Western Sahara", "Yemen", "Zambia", "Zimbabwe"})
        Me.CmbCountry.Location = New System.Drawing.Point(463, 119)
        Me.CmbCountry.Name = "CmbCountry"
        Me.CmbCountry.Size = New System.Drawing.Size(128, 22)
        Me.CmbCountry.TabIndex = 14
        '
        'Lblsup
        '
        Me.Lblsup.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Lblsup.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblsup.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Lblsup.Location = New System.Drawing.Point(217, 91)
        Me.Lblsup.Name = "Lblsup"
        Me.Lblsup.ReadOnly = True
        Me.Lblsup.Size = New System.Drawing.Size(265, 22)
        Me.Lblsup.TabIndex = 31
        Me.Lblsup.TabStop = False
        '
        'TxtSup
        '
        Me.TxtSup.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSup.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtSup.Location = New System.Drawing.Point(113, 91)
        Me.TxtSup.MaxLength = 15
        Me.TxtSup.Name = "TxtSup"
        Me.TxtSup.Size = New System.Drawing.Size(102, 22)
        Me.TxtSup.TabIndex = 11
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(15, 94)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(57, 14)
        Me.Label18.TabIndex = 29
        Me.Label18.Text = "Supplier"
        '
        'LblSubcat
        '
        Me.LblSubcat.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblSubcat.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSubcat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblSubcat.Location = New System.Drawing.Point(599, 119)
        Me.LblSubcat.Name = "LblSubcat"
        Me.LblSubcat.ReadOnly = True
        Me.LblSubcat.Size = New System.Drawing.Size(154, 22)
        Me.LblSubcat.TabIndex = 28
        Me.LblSubcat.TabStop = False
        '
        'TxtSubcat
        '
        Me.TxtSubcat.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSubcat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtSubcat.Location = New System.Drawing.Point(598, 88)
        Me.TxtSubcat.MaxLength = 15
        Me.TxtSubcat.Name = "TxtSubcat"
        Me.TxtSubcat.Size = New System.Drawing.Size(103, 22)
        Me.TxtSubcat.TabIndex = 14
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(510, 94)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(56, 14)
        Me.Label16.TabIndex = 26
        Me.Label16.Text = "Sub.Cat"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Silver
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.Location = New System.Drawing.Point(707, 12)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(247, 22)
        Me.Button3.TabIndex = 6
        Me.Button3.TabStop = False
        Me.Button3.Text = "Press F3 or Click here for Search"
        Me.Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button3.UseVisualStyleBackColor = False
        '
        'CmbDept
        '
        Me.CmbDept.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbDept.FormattingEnabled = True
        Me.CmbDept.Location = New System.Drawing.Point(838, 119)
        Me.CmbDept.Name = "CmbDept"
        Me.CmbDept.Size = New System.Drawing.Size(117, 22)
        Me.CmbDept.TabIndex = 24
        '
        'BtnArabicName
        '
        Me.BtnArabicName.BackColor = System.Drawing.Color.White
        Me.BtnArabicName.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnArabicName.FlatAppearance.BorderSize = 0
        Me.BtnArabicName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnArabicName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnArabicName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnArabicName.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnArabicName.Location = New System.Drawing.Point(8, 37)
        Me.BtnArabicName.Name = "BtnArabicName"
        Me.BtnArabicName.Size = New System.Drawing.Size(99, 22)
        Me.BtnArabicName.TabIndex = 6
        Me.BtnArabicName.TabStop = False
        Me.BtnArabicName.Text = "الاسم العربي"
        Me.BtnArabicName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnArabicName.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.BtnArabicName.UseVisualStyleBackColor = False
        '
        'TxtPac
        '
        Me.TxtPac.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPac.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtPac.Location = New System.Drawing.Point(113, 117)
        Me.TxtPac.MaxLength = 15
        Me.TxtPac.Name = "TxtPac"
        Me.TxtPac.Size = New System.Drawing.Size(88, 22)
        Me.TxtPac.TabIndex = 12
        '
        'LblGeneric
        '
        Me.LblGeneric.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblGeneric.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblGeneric.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblGeneric.Location = New System.Drawing.Point(217, 65)
        Me.LblGeneric.Name = "LblGeneric"
        Me.LblGeneric.ReadOnly = True
        Me.LblGeneric.Size = New System.Drawing.Size(265, 22)
        Me.LblGeneric.TabIndex = 11
        Me.LblGeneric.TabStop = False
        '
        'TxtCode
        '
        Me.TxtCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtCode.Location = New System.Drawing.Point(113, 12)
        Me.TxtCode.MaxLength = 25
        Me.TxtCode.Name = "TxtCode"
        Me.TxtCode.Size = New System.Drawing.Size(158, 22)
        Me.TxtCode.TabIndex = 0
        '
        'TxtCompany
        '
        Me.TxtCompany.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCompany.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtCompany.Location = New System.Drawing.Point(599, 38)
        Me.TxtCompany.MaxLength = 15
        Me.TxtCompany.Name = "TxtCompany"
        Me.TxtCompany.Size = New System.Drawing.Size(104, 22)
        Me.TxtCompany.TabIndex = 4
        '
        'txtrackno
        '
        Me.txtrackno.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtrackno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtrackno.Location = New System.Drawing.Point(877, 92)
        Me.txtrackno.MaxLength = 10
        Me.txtrackno.Name = "txtrackno"
        Me.txtrackno.Size = New System.Drawing.Size(73, 22)
        Me.txtrackno.TabIndex = 16
        '
        'TxtHsn
        '
        Me.TxtHsn.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtHsn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtHsn.Location = New System.Drawing.Point(757, 92)
        Me.TxtHsn.MaxLength = 15
        Me.TxtHsn.Name = "TxtHsn"
        Me.TxtHsn.Size = New System.Drawing.Size(75, 22)
        Me.TxtHsn.TabIndex = 15
        '
        'Txtbarcode
        '
        Me.Txtbarcode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtbarcode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Txtbarcode.Location = New System.Drawing.Point(272, 117)
        Me.Txtbarcode.MaxLength = 25
        Me.Txtbarcode.Name = "Txtbarcode"
        Me.Txtbarcode.Size = New System.Drawing.Size(129, 22)
        Me.Txtbarcode.TabIndex = 13
        Me.Txtbarcode.Text = "123456789012345"
        '
        'Txtgeneric
        '
        Me.Txtgeneric.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtgeneric.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Txtgeneric.Location = New System.Drawing.Point(113, 65)
        Me.Txtgeneric.MaxLength = 15
        Me.Txtgeneric.Name = "Txtgeneric"
        Me.Txtgeneric.Size = New System.Drawing.Size(102, 22)
        Me.Txtgeneric.TabIndex = 8
        '
        'Txtcategory
        '
        Me.Txtcategory.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtcategory.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Txtcategory.Location = New System.Drawing.Point(599, 63)
        Me.Txtcategory.MaxLength = 15
        Me.Txtcategory.Name = "Txtcategory"
        Me.Txtcategory.Size = New System.Drawing.Size(104, 22)
        Me.Txtcategory.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(835, 95)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(36, 14)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Rack"
        '
        'LblGe
        '
        Me.LblGe.AutoSize = True
        Me.LblGe.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblGe.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblGe.Location = New System.Drawing.Point(511, 68)
        Me.LblGe.Name = "LblGe"
        Me.LblGe.Size = New System.Drawing.Size(72, 14)
        Me.LblGe.TabIndex = 1
        Me.LblGe.Text = "Sub Group"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(754, 123)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(81, 14)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Department"
        '
        'LblHSNcd
        '
        Me.LblHSNcd.AutoSize = True
        Me.LblHSNcd.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblHSNcd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblHSNcd.Location = New System.Drawing.Point(704, 97)
        Me.LblHSNcd.Name = "LblHSNcd"
        Me.LblHSNcd.Size = New System.Drawing.Size(32, 14)
        Me.LblHSNcd.TabIndex = 1
        Me.LblHSNcd.Text = "HSN"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(213, 120)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 14)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Barcode"
        '
        'LblPackg
        '
        Me.LblPackg.AutoSize = True
        Me.LblPackg.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPackg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblPackg.Location = New System.Drawing.Point(15, 121)
        Me.LblPackg.Name = "LblPackg"
        Me.LblPackg.Size = New System.Drawing.Size(54, 14)
        Me.LblPackg.TabIndex = 1
        Me.LblPackg.Text = "Packing"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(511, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 14)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Brand"
        '
        'LblCatg
        '
        Me.LblCatg.AutoSize = True
        Me.LblCatg.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCatg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblCatg.Location = New System.Drawing.Point(15, 71)
        Me.LblCatg.Name = "LblCatg"
        Me.LblCatg.Size = New System.Drawing.Size(44, 14)
        Me.LblCatg.TabIndex = 1
        Me.LblCatg.Text = "Group"
        '
        'LblItemName
        '
        Me.LblItemName.AutoSize = True
        Me.LblItemName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblItemName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblItemName.Location = New System.Drawing.Point(15, 16)
        Me.LblItemName.Name = "LblItemName"
        Me.LblItemName.Size = New System.Drawing.Size(71, 14)
        Me.LblItemName.TabIndex = 1
        Me.LblItemName.Text = "Item Code"
        '
        'TxtLLnm
        '
        Me.TxtLLnm.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtLLnm.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtLLnm.Location = New System.Drawing.Point(113, 38)
        Me.TxtLLnm.MaxLength = 100
        Me.TxtLLnm.Name = "TxtLLnm"
        Me.TxtLLnm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtLLnm.Size = New System.Drawing.Size(369, 22)
        Me.TxtLLnm.TabIndex = 2
        '
        'TxtName
        '
        Me.TxtName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtName.Location = New System.Drawing.Point(274, 12)
        Me.TxtName.MaxLength = 100
        Me.TxtName.Name = "TxtName"
        Me.TxtName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtName.Size = New System.Drawing.Size(429, 22)
        Me.TxtName.TabIndex = 1
        '
        'Lblcategory
        '
        Me.Lblcategory.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Lblcategory.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblcategory.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Lblcategory.Location = New System.Drawing.Point(707, 64)
        Me.Lblcategory.Name = "Lblcategory"
        Me.Lblcategory.ReadOnly = True
        Me.Lblcategory.Size = New System.Drawing.Size(249, 22)
        Me.Lblcategory.TabIndex = 9
        Me.Lblcategory.TabStop = False
        '
        'LblCompany
        '
        Me.LblCompany.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblCompany.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCompany.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblCompany.Location = New System.Drawing.Point(706, 38)
        Me.LblCompany.Name = "LblCompany"
        Me.LblCompany.ReadOnly = True
        Me.LblCompany.Size = New System.Drawing.Size(249, 22)
        Me.LblCompany.TabIndex = 5
        Me.LblCompany.TabStop = False
        '
        'PnlMain
        '
        Me.PnlMain.BackColor = System.Drawing.Color.White
        Me.PnlMain.Controls.Add(Me.PnlIgst)
        Me.PnlMain.Controls.Add(Me.Panel2)
        Me.PnlMain.Controls.Add(Me.PnlAddDtls)
        Me.PnlMain.Controls.Add(Me.PnlPriceDtls)
        Me.PnlMain.Controls.Add(Me.FraSave)
        Me.PnlMain.Controls.Add(Me.PnlSub)
        Me.PnlMain.Location = New System.Drawing.Point(7, 70)
        Me.PnlMain.Name = "PnlMain"
        Me.PnlMain.Size = New System.Drawing.Size(984, 567)
        Me.PnlMain.TabIndex = 47
        '
        'PnlIgst
        '
        Me.PnlIgst.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.PnlIgst.Controls.Add(Me.TxtIgstprac)
        Me.PnlIgst.Controls.Add(Me.TxtIgstsrac)
        Me.PnlIgst.Controls.Add(Me.TxtIgstPuac)
        Me.PnlIgst.Controls.Add(Me.TxtIgstsac)
        Me.PnlIgst.Controls.Add(Me.Lbligstprac)
        Me.PnlIgst.Controls.Add(Me.Lbligstsrac)
        Me.PnlIgst.Controls.Add(Me.Lbligstpuac)
        Me.PnlIgst.Controls.Add(Me.lbligstsac)
        Me.PnlIgst.Controls.Add(Me.Panel4)
        Me.PnlIgst.Controls.Add(Me.Label12)
        Me.PnlIgst.Controls.Add(Me.Label13)
        Me.PnlIgst.Controls.Add(Me.Label14)
        Me.PnlIgst.Controls.Add(Me.Label15)
        Me.PnlIgst.Location = New System.Drawing.Point(13, 408)
        Me.PnlIgst.Name = "PnlIgst"
        Me.PnlIgst.Size = New System.Drawing.Size(958, 94)
        Me.PnlIgst.TabIndex = 4
        Me.PnlIgst.Visible = False
        '
        'TxtIgstprac
        '
        Me.TxtIgstprac.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtIgstprac.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtIgstprac.Location = New System.Drawing.Point(594, 61)
        Me.TxtIgstprac.Name = "TxtIgstprac"
        Me.TxtIgstprac.Size = New System.Drawing.Size(98, 22)
        Me.TxtIgstprac.TabIndex = 81
        Me.TxtIgstprac.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtIgstsrac
        '
        Me.TxtIgstsrac.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtIgstsrac.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtIgstsrac.Location = New System.Drawing.Point(113, 62)
        Me.TxtIgstsrac.MaxLength = 15
        Me.TxtIgstsrac.Name = "TxtIgstsrac"
        Me.TxtIgstsrac.Size = New System.Drawing.Size(98, 22)
        Me.TxtIgstsrac.TabIndex = 79
        Me.TxtIgstsrac.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtIgstPuac
        '
        Me.TxtIgstPuac.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtIgstPuac.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtIgstPuac.Location = New System.Drawing.Point(594, 35)
        Me.TxtIgstPuac.MaxLength = 15
        Me.TxtIgstPuac.Name = "TxtIgstPuac"
        Me.TxtIgstPuac.Size = New System.Drawing.Size(98, 22)
        Me.TxtIgstPuac.TabIndex = 80
        Me.TxtIgstPuac.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtIgstsac
        '
        Me.TxtIgstsac.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtIgstsac.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtIgstsac.Location = New System.Drawing.Point(113, 36)
        Me.TxtIgstsac.MaxLength = 15
        Me.TxtIgstsac.Name = "TxtIgstsac"
        Me.TxtIgstsac.Size = New System.Drawing.Size(98, 22)
        Me.TxtIgstsac.TabIndex = 78
        Me.TxtIgstsac.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Lbligstprac
        '
        Me.Lbligstprac.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Lbligstprac.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbligstprac.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Lbligstprac.Location = New System.Drawing.Point(695, 61)
        Me.Lbligstprac.Name = "Lbligstprac"
        Me.Lbligstprac.ReadOnly = True
        Me.Lbligstprac.Size = New System.Drawing.Size(260, 22)
        Me.Lbligstprac.TabIndex = 77
        Me.Lbligstprac.TabStop = False
        '
        'Lbligstsrac
        '
        Me.Lbligstsrac.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Lbligstsrac.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbligstsrac.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Lbligstsrac.Location = New System.Drawing.Point(214, 62)
        Me.Lbligstsrac.Name = "Lbligstsrac"
        Me.Lbligstsrac.ReadOnly = True
        Me.Lbligstsrac.Size = New System.Drawing.Size(259, 22)
        Me.Lbligstsrac.TabIndex = 73
        Me.Lbligstsrac.TabStop = False
        '
        'Lbligstpuac
        '
        Me.Lbligstpuac.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Lbligstpuac.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbligstpuac.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Lbligstpuac.Location = New System.Drawing.Point(695, 35)
        Me.Lbligstpuac.Name = "Lbligstpuac"
        Me.Lbligstpuac.ReadOnly = True
        Me.Lbligstpuac.Size = New System.Drawing.Size(260, 22)
        Me.Lbligstpuac.TabIndex = 75
        Me.Lbligstpuac.TabStop = False
        '
        'lbligstsac
        '
        Me.lbligstsac.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbligstsac.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbligstsac.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbligstsac.Location = New System.Drawing.Point(214, 36)
        Me.lbligstsac.Name = "lbligstsac"
        Me.lbligstsac.ReadOnly = True
        Me.lbligstsac.Size = New System.Drawing.Size(259, 22)
        Me.lbligstsac.TabIndex = 71
        Me.lbligstsac.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.Location = New System.Drawing.Point(3, 6)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(951, 21)
        Me.Panel4.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(14, 3)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(149, 16)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "InterState A/c Codes"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(511, 68)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(69, 14)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "PurRet Ac"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(511, 42)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(49, 14)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Pur AC"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(14, 68)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(68, 14)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "SalRet AC"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(14, 42)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(59, 14)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Sales AC"
        '
        'PnlSub
        '
        Me.PnlSub.Controls.Add(Me.BtnAddclose)
        Me.PnlSub.Controls.Add(Me.DgvPack)
        Me.PnlSub.Location = New System.Drawing.Point(316, 360)
        Me.PnlSub.Name = "PnlSub"
        Me.PnlSub.Size = New System.Drawing.Size(644, 200)
        Me.PnlSub.TabIndex = 6
        Me.PnlSub.Visible = False
        '
        'BtnAddclose
        '
        Me.BtnAddclose.BackColor = System.Drawing.Color.Maroon
        Me.BtnAddclose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnAddclose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAddclose.Font = New System.Drawing.Font("Segoe UI Semibold", 6.0!, System.Drawing.FontStyle.Bold)
        Me.BtnAddclose.ForeColor = System.Drawing.Color.White
        Me.BtnAddclose.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnAddclose.Location = New System.Drawing.Point(612, 3)
        Me.BtnAddclose.Name = "BtnAddclose"
        Me.BtnAddclose.Size = New System.Drawing.Size(27, 20)
        Me.BtnAddclose.TabIndex = 44
        Me.BtnAddclose.Text = "X"
        Me.BtnAddclose.UseVisualStyleBackColor = False
        '
        'DgvPack
        '
        Me.DgvPack.BackgroundColor = System.Drawing.Color.White
        Me.DgvPack.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvPack.Location = New System.Drawing.Point(85, 30)
        Me.DgvPack.Name = "DgvPack"
        Me.DgvPack.Size = New System.Drawing.Size(474, 140)
        Me.DgvPack.TabIndex = 32
        '
        'AlpnlStock
        '
        Me.AlpnlStock.BackColor = System.Drawing.Color.White
        Me.AlpnlStock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AlpnlStock.Controls.Add(Me.FraRate)
        Me.AlpnlStock.Controls.Add(Me.CmdRate)
        Me.AlpnlStock.Controls.Add(Me.BtnSclose)
        Me.AlpnlStock.Controls.Add(Me.BtnSsave)
        Me.AlpnlStock.Controls.Add(Me.dgvstock)
        Me.AlpnlStock.Location = New System.Drawing.Point(22, 92)
        Me.AlpnlStock.Name = "AlpnlStock"
        Me.AlpnlStock.Size = New System.Drawing.Size(955, 454)
        Me.AlpnlStock.TabIndex = 48
        Me.AlpnlStock.Visible = False
        '
        'FraRate
        '
        Me.FraRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FraRate.Controls.Add(Me.TxtRwrt)
        Me.FraRate.Controls.Add(Me.Label32)
        Me.FraRate.Controls.Add(Me.TxtRcrt)
        Me.FraRate.Controls.Add(Me.Label31)
        Me.FraRate.Controls.Add(Me.CmdCclose)
        Me.FraRate.Controls.Add(Me.CmdCok)
        Me.FraRate.Controls.Add(Me.TxtCsrt)
        Me.FraRate.Controls.Add(Me.Label17)
        Me.FraRate.Controls.Add(Me.TxtCMrp)
        Me.FraRate.Controls.Add(Me.Label21)
        Me.FraRate.Location = New System.Drawing.Point(144, 27)
        Me.FraRate.Name = "FraRate"
        Me.FraRate.Size = New System.Drawing.Size(581, 287)
        Me.FraRate.TabIndex = 54
        Me.FraRate.Visible = False
        '
        'TxtRwrt
        '
        Me.TxtRwrt.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRwrt.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TxtRwrt.Location = New System.Drawing.Point(454, 70)
        Me.TxtRwrt.Name = "TxtRwrt"
        Me.TxtRwrt.Size = New System.Drawing.Size(100, 23)
        Me.TxtRwrt.TabIndex = 49
        Me.TxtRwrt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.DimGray
        Me.Label32.Location = New System.Drawing.Point(397, 76)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(53, 16)
        Me.Label32.TabIndex = 54
        Me.Label32.Text = "Wh.Rate"
        '
        'TxtRcrt
        '
        Me.TxtRcrt.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRcrt.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TxtRcrt.Location = New System.Drawing.Point(273, 73)
        Me.TxtRcrt.Name = "TxtRcrt"
        Me.TxtRcrt.Size = New System.Drawing.Size(100, 23)
        Me.TxtRcrt.TabIndex = 47
        Me.TxtRcrt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.DimGray
        Me.Label31.Location = New System.Drawing.Point(210, 76)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(57, 16)
        Me.Label31.TabIndex = 53
        Me.Label31.Text = "Con.Rate"
        '
        'CmdCclose
        '
        Me.CmdCclose.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.CmdCclose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdCclose.CausesValidation = False
        Me.CmdCclose.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.CmdCclose.ForeColor = System.Drawing.Color.White
        Me.CmdCclose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdCclose.Location = New System.Drawing.Point(176, 184)
        Me.CmdCclose.Name = "CmdCclose"
        Me.CmdCclose.Size = New System.Drawing.Size(83, 30)
        Me.CmdCclose.TabIndex = 51
        Me.CmdCclose.TabStop = False
        Me.CmdCclose.Text = "Close"
        Me.CmdCclose.UseVisualStyleBackColor = False
        '
        'CmdCok
        '
        Me.CmdCok.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.CmdCok.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdCok.CausesValidation = False
        Me.CmdCok.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.CmdCok.ForeColor = System.Drawing.Color.White
        Me.CmdCok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdCok.Location = New System.Drawing.Point(82, 184)
        Me.CmdCok.Name = "CmdCok"
        Me.CmdCok.Size = New System.Drawing.Size(83, 30)
        Me.CmdCok.TabIndex = 50
        Me.CmdCok.TabStop = False
        Me.CmdCok.Text = "Ok"
        Me.CmdCok.UseVisualStyleBackColor = False
        '
        'TxtCsrt
        '
        Me.TxtCsrt.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCsrt.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TxtCsrt.Location = New System.Drawing.Point(104, 75)
        Me.TxtCsrt.Name = "TxtCsrt"
        Me.TxtCsrt.Size = New System.Drawing.Size(100, 23)
        Me.TxtCsrt.TabIndex = 46
        Me.TxtCsrt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.DimGray
        Me.Label17.Location = New System.Drawing.Point(32, 81)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(53, 16)
        Me.Label17.TabIndex = 48
        Me.Label17.Text = "Ret.Rate"
        '
        'TxtCMrp
        '
        Me.TxtCMrp.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCMrp.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TxtCMrp.Location = New System.Drawing.Point(104, 131)
        Me.TxtCMrp.Name = "TxtCMrp"
        Me.TxtCMrp.Size = New System.Drawing.Size(100, 23)
        Me.TxtCMrp.TabIndex = 52
        Me.TxtCMrp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.DimGray
        Me.Label21.Location = New System.Drawing.Point(41, 133)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(38, 16)
        Me.Label21.TabIndex = 45
        Me.Label21.Text = "M.R.P"
        '
        'CmdRate
        '
        Me.CmdRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.CmdRate.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdRate.ForeColor = System.Drawing.Color.White
        Me.CmdRate.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdRate.Location = New System.Drawing.Point(597, 408)
        Me.CmdRate.Name = "CmdRate"
        Me.CmdRate.Size = New System.Drawing.Size(112, 38)
        Me.CmdRate.TabIndex = 53
        Me.CmdRate.Text = "Change Rate"
        Me.CmdRate.UseVisualStyleBackColor = False
        '
        'BtnSclose
        '
        Me.BtnSclose.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnSclose.CausesValidation = False
        Me.BtnSclose.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSclose.ForeColor = System.Drawing.Color.White
        Me.BtnSclose.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSclose.Location = New System.Drawing.Point(833, 408)
        Me.BtnSclose.Name = "BtnSclose"
        Me.BtnSclose.Size = New System.Drawing.Size(112, 38)
        Me.BtnSclose.TabIndex = 0
        Me.BtnSclose.Text = "&Close"
        Me.BtnSclose.UseVisualStyleBackColor = False
        '
        'BtnSsave
        '
        Me.BtnSsave.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnSsave.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSsave.ForeColor = System.Drawing.Color.White
        Me.BtnSsave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSsave.Location = New System.Drawing.Point(715, 408)
        Me.BtnSsave.Name = "BtnSsave"
        Me.BtnSsave.Size = New System.Drawing.Size(112, 38)
        Me.BtnSsave.TabIndex = 51
        Me.BtnSsave.Text = "&Save"
        Me.BtnSsave.UseVisualStyleBackColor = False
        '
        'dgvstock
        '
        Me.dgvstock.BackgroundColor = System.Drawing.Color.White
        Me.dgvstock.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvstock.Location = New System.Drawing.Point(9, 52)
        Me.dgvstock.Name = "dgvstock"
        Me.dgvstock.Size = New System.Drawing.Size(938, 346)
        Me.dgvstock.TabIndex = 2
        '
        'PnlRack
        '
        Me.PnlRack.BackColor = System.Drawing.Color.White
        Me.PnlRack.Controls.Add(Me.BtnRackExit)
        Me.PnlRack.Controls.Add(Me.BtnRackClose)
        Me.PnlRack.Controls.Add(Me.DgvRack)
        Me.PnlRack.Location = New System.Drawing.Point(177, 111)
        Me.PnlRack.Name = "PnlRack"
        Me.PnlRack.Size = New System.Drawing.Size(644, 412)
        Me.PnlRack.TabIndex = 49
        Me.PnlRack.Visible = False
        '
        'BtnRackExit
        '
        Me.BtnRackExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnRackExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnRackExit.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRackExit.ForeColor = System.Drawing.Color.White
        Me.BtnRackExit.Location = New System.Drawing.Point(264, 349)
        Me.BtnRackExit.Name = "BtnRackExit"
        Me.BtnRackExit.Size = New System.Drawing.Size(116, 49)
        Me.BtnRackExit.TabIndex = 86
        Me.BtnRackExit.Text = "Save && Exit"
        Me.BtnRackExit.UseVisualStyleBackColor = False
        '
        'BtnRackClose
        '
        Me.BtnRackClose.BackColor = System.Drawing.Color.Maroon
        Me.BtnRackClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnRackClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnRackClose.Font = New System.Drawing.Font("Segoe UI Semibold", 6.0!, System.Drawing.FontStyle.Bold)
        Me.BtnRackClose.ForeColor = System.Drawing.Color.White
        Me.BtnRackClose.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnRackClose.Location = New System.Drawing.Point(612, 3)
        Me.BtnRackClose.Name = "BtnRackClose"
        Me.BtnRackClose.Size = New System.Drawing.Size(27, 20)
        Me.BtnRackClose.TabIndex = 44
        Me.BtnRackClose.Text = "X"
        Me.BtnRackClose.UseVisualStyleBackColor = False
        '
        'DgvRack
        '
        Me.DgvRack.AllowUserToAddRows = False
        Me.DgvRack.BackgroundColor = System.Drawing.Color.White
        Me.DgvRack.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvRack.Location = New System.Drawing.Point(26, 58)
        Me.DgvRack.Name = "DgvRack"
        Me.DgvRack.Size = New System.Drawing.Size(583, 285)
        Me.DgvRack.TabIndex = 32
        '
        'DbService1
        '
        Me.DbService1.Url = "http://localhost:64461/WebService.asmx"
        Me.DbService1.UseDefaultCredentials = True
        '
        'ProctMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(998, 649)
        Me.Controls.Add(Me.PnlMain)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PnlHeader)
        Me.Controls.Add(Me.AlpnlStock)
        Me.Controls.Add(Me.PnlRack)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "ProctMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Product Master"
        Me.PnlHeader.ResumeLayout(False)
        Me.FraSave.ResumeLayout(False)
        Me.PnlPriceDtls.ResumeLayout(False)
        Me.PnlPriceDtls.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.PnlAddDtls.ResumeLayout(False)
        Me.PnlAddDtls.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.PnlMain.ResumeLayout(False)
        Me.PnlIgst.ResumeLayout(False)
        Me.PnlIgst.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.PnlSub.ResumeLayout(False)
        CType(Me.DgvPack, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AlpnlStock.ResumeLayout(False)
        Me.FraRate.ResumeLayout(False)
        Me.FraRate.PerformLayout()
        CType(Me.dgvstock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlRack.ResumeLayout(False)
        CType(Me.DgvRack, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
