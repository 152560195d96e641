Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RackNRate
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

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
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.btnstock = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PnlRate = New System.Windows.Forms.Panel()
        Me.TxtByRate = New System.Windows.Forms.TextBox()
        Me.Txtnetrate = New System.Windows.Forms.TextBox()
        Me.LblM = New System.Windows.Forms.Label()
        Me.LblBuyRate = New System.Windows.Forms.Label()
        Me.TxtPtax = New System.Windows.Forms.TextBox()
        Me.TxtStper = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Txtwrt = New System.Windows.Forms.TextBox()
        Me.TxtMrp = New System.Windows.Forms.TextBox()
        Me.LblOrderLevel = New System.Windows.Forms.Label()
        Me.LblProfit = New System.Windows.Forms.Label()
        Me.Txtsrt = New System.Windows.Forms.TextBox()
        Me.LblInvRate = New System.Windows.Forms.Label()
        Me.LblBranchCap = New System.Windows.Forms.Label()
        Me.LblBranch = New System.Windows.Forms.TextBox()
        Me.txtBranch = New System.Windows.Forms.TextBox()
        Me.TxtCode = New System.Windows.Forms.TextBox()
        Me.txtrackno = New System.Windows.Forms.TextBox()
        Me.Txtbarcode = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LblItemName = New System.Windows.Forms.Label()
        Me.TxtName = New System.Windows.Forms.TextBox()
        Me.PnlMain = New System.Windows.Forms.Panel()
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
        Me.Txtcrt = New System.Windows.Forms.TextBox()
        Me.LblSchedule = New System.Windows.Forms.Label()
        Me.PnlHeader.SuspendLayout()
        Me.FraSave.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.PnlRate.SuspendLayout()
        Me.PnlMain.SuspendLayout()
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
        Me.Label1.Size = New System.Drawing.Size(126, 16)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Rate & Rack Details"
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
        Me.FraSave.Controls.Add(Me.BtnExit)
        Me.FraSave.Controls.Add(Me.BtnSave)
        Me.FraSave.Controls.Add(Me.btnstock)
        Me.FraSave.Location = New System.Drawing.Point(15, 406)
        Me.FraSave.Name = "FraSave"
        Me.FraSave.Size = New System.Drawing.Size(956, 63)
        Me.FraSave.TabIndex = 5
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
        'BtnSave
        '
        Me.BtnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave.ForeColor = System.Drawing.Color.White
        Me.BtnSave.Location = New System.Drawing.Point(610, 10)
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
        Me.btnstock.Location = New System.Drawing.Point(494, 10)
        Me.btnstock.Name = "btnstock"
        Me.btnstock.Size = New System.Drawing.Size(116, 49)
        Me.btnstock.TabIndex = 87
        Me.btnstock.Text = "S&tock"
        Me.btnstock.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Panel2.Controls.Add(Me.PnlRate)
        Me.Panel2.Controls.Add(Me.TxtPtax)
        Me.Panel2.Controls.Add(Me.TxtStper)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Txtwrt)
        Me.Panel2.Controls.Add(Me.TxtMrp)
        Me.Panel2.Controls.Add(Me.LblOrderLevel)
        Me.Panel2.Controls.Add(Me.LblProfit)
        Me.Panel2.Controls.Add(Me.Txtsrt)
        Me.Panel2.Controls.Add(Me.LblInvRate)
        Me.Panel2.Controls.Add(Me.LblBranchCap)
        Me.Panel2.Controls.Add(Me.LblBranch)
        Me.Panel2.Controls.Add(Me.txtBranch)
        Me.Panel2.Controls.Add(Me.TxtCode)
        Me.Panel2.Controls.Add(Me.txtrackno)
        Me.Panel2.Controls.Add(Me.Txtbarcode)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.LblItemName)
        Me.Panel2.Controls.Add(Me.TxtName)
        Me.Panel2.Location = New System.Drawing.Point(11, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(962, 160)
        Me.Panel2.TabIndex = 0
        '
        'PnlRate
        '
        Me.PnlRate.Controls.Add(Me.Txtcrt)
        Me.PnlRate.Controls.Add(Me.LblSchedule)
        Me.PnlRate.Controls.Add(Me.TxtByRate)
        Me.PnlRate.Controls.Add(Me.Txtnetrate)
        Me.PnlRate.Controls.Add(Me.LblM)
        Me.PnlRate.Controls.Add(Me.LblBuyRate)
        Me.PnlRate.Location = New System.Drawing.Point(277, 96)
        Me.PnlRate.Name = "PnlRate"
        Me.PnlRate.Size = New System.Drawing.Size(429, 56)
        Me.PnlRate.TabIndex = 75
        '
        'TxtByRate
        '
        Me.TxtByRate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtByRate.Location = New System.Drawing.Point(100, 5)
        Me.TxtByRate.Name = "TxtByRate"
        Me.TxtByRate.ReadOnly = True
        Me.TxtByRate.Size = New System.Drawing.Size(106, 22)
        Me.TxtByRate.TabIndex = 77
        Me.TxtByRate.TabStop = False
        Me.TxtByRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txtnetrate
        '
        Me.Txtnetrate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtnetrate.Location = New System.Drawing.Point(100, 30)
        Me.Txtnetrate.Name = "Txtnetrate"
        Me.Txtnetrate.ReadOnly = True
        Me.Txtnetrate.Size = New System.Drawing.Size(106, 22)
        Me.Txtnetrate.TabIndex = 78
        Me.Txtnetrate.TabStop = False
        Me.Txtnetrate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblM
        '
        Me.LblM.AutoSize = True
        Me.LblM.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblM.Location = New System.Drawing.Point(5, 36)
        Me.LblM.Name = "LblM"
        Me.LblM.Size = New System.Drawing.Size(61, 14)
        Me.LblM.TabIndex = 75
        Me.LblM.Text = "Net Rate"
        '
        'LblBuyRate
        '
        Me.LblBuyRate.AutoSize = True
        Me.LblBuyRate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBuyRate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblBuyRate.Location = New System.Drawing.Point(3, 8)
        Me.LblBuyRate.Name = "LblBuyRate"
        Me.LblBuyRate.Size = New System.Drawing.Size(63, 14)
        Me.LblBuyRate.TabIndex = 76
        Me.LblBuyRate.Text = "Buy Rate"
        '
        'TxtPtax
        '
        Me.TxtPtax.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPtax.Location = New System.Drawing.Point(835, 65)
        Me.TxtPtax.Name = "TxtPtax"
        Me.TxtPtax.Size = New System.Drawing.Size(105, 22)
        Me.TxtPtax.TabIndex = 44
        Me.TxtPtax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtStper
        '
        Me.TxtStper.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtStper.Location = New System.Drawing.Point(835, 124)
        Me.TxtStper.Name = "TxtStper"
        Me.TxtStper.Size = New System.Drawing.Size(108, 22)
        Me.TxtStper.TabIndex = 45
        Me.TxtStper.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(721, 127)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 14)
        Me.Label7.TabIndex = 67
        Me.Label7.Text = "Sales Tax%"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(727, 70)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 14)
        Me.Label6.TabIndex = 68
        Me.Label6.Text = "Pur. Tax%"
        '
        'Txtwrt
        '
        Me.Txtwrt.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtwrt.Location = New System.Drawing.Point(835, 96)
        Me.Txtwrt.Name = "Txtwrt"
        Me.Txtwrt.Size = New System.Drawing.Size(109, 22)
        Me.Txtwrt.TabIndex = 39
        Me.Txtwrt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtMrp
        '
        Me.TxtMrp.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMrp.Location = New System.Drawing.Point(600, 65)
        Me.TxtMrp.Name = "TxtMrp"
        Me.TxtMrp.Size = New System.Drawing.Size(98, 22)
        Me.TxtMrp.TabIndex = 43
        Me.TxtMrp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblOrderLevel
        '
        Me.LblOrderLevel.AutoSize = True
        Me.LblOrderLevel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblOrderLevel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblOrderLevel.Location = New System.Drawing.Point(504, 67)
        Me.LblOrderLevel.Name = "LblOrderLevel"
        Me.LblOrderLevel.Size = New System.Drawing.Size(43, 14)
        Me.LblOrderLevel.TabIndex = 40
        Me.LblOrderLevel.Text = "M.R.P"
        '
        'LblProfit
        '
        Me.LblProfit.AutoSize = True
        Me.LblProfit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblProfit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblProfit.Location = New System.Drawing.Point(719, 99)
        Me.LblProfit.Name = "LblProfit"
        Me.LblProfit.Size = New System.Drawing.Size(92, 14)
        Me.LblProfit.TabIndex = 41
        Me.LblProfit.Text = "Whl Sale Rate"
        '
        'Txtsrt
        '
        Me.Txtsrt.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtsrt.Location = New System.Drawing.Point(377, 67)
        Me.Txtsrt.Name = "Txtsrt"
        Me.Txtsrt.Size = New System.Drawing.Size(108, 22)
        Me.Txtsrt.TabIndex = 37
        Me.Txtsrt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblInvRate
        '
        Me.LblInvRate.AutoSize = True
        Me.LblInvRate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInvRate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblInvRate.Location = New System.Drawing.Point(281, 71)
        Me.LblInvRate.Name = "LblInvRate"
        Me.LblInvRate.Size = New System.Drawing.Size(66, 14)
        Me.LblInvRate.TabIndex = 36
        Me.LblInvRate.Text = "Ret. Rate"
        '
        'LblBranchCap
        '
        Me.LblBranchCap.AutoSize = True
        Me.LblBranchCap.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBranchCap.ForeColor = System.Drawing.Color.Black
        Me.LblBranchCap.Location = New System.Drawing.Point(18, 8)
        Me.LblBranchCap.Name = "LblBranchCap"
        Me.LblBranchCap.Size = New System.Drawing.Size(50, 17)
        Me.LblBranchCap.TabIndex = 35
        Me.LblBranchCap.Text = "Branch"
        Me.LblBranchCap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblBranchCap.Visible = False
        '
        'LblBranch
        '
        Me.LblBranch.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblBranch.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBranch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblBranch.Location = New System.Drawing.Point(277, 6)
        Me.LblBranch.Name = "LblBranch"
        Me.LblBranch.ReadOnly = True
        Me.LblBranch.Size = New System.Drawing.Size(426, 23)
        Me.LblBranch.TabIndex = 34
        Me.LblBranch.TabStop = False
        '
        'txtBranch
        '
        Me.txtBranch.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBranch.ForeColor = System.Drawing.Color.Black
        Me.txtBranch.Location = New System.Drawing.Point(113, 6)
        Me.txtBranch.MaxLength = 3
        Me.txtBranch.Name = "txtBranch"
        Me.txtBranch.ReadOnly = True
        Me.txtBranch.Size = New System.Drawing.Size(154, 23)
        Me.txtBranch.TabIndex = 0
        Me.txtBranch.Visible = False
        '
        'TxtCode
        '
        Me.TxtCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtCode.Location = New System.Drawing.Point(113, 35)
        Me.TxtCode.MaxLength = 25
        Me.TxtCode.Name = "TxtCode"
        Me.TxtCode.Size = New System.Drawing.Size(158, 22)
        Me.TxtCode.TabIndex = 1
        '
        'txtrackno
        '
        Me.txtrackno.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtrackno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtrackno.Location = New System.Drawing.Point(113, 63)
        Me.txtrackno.MaxLength = 25
        Me.txtrackno.Name = "txtrackno"
        Me.txtrackno.Size = New System.Drawing.Size(156, 22)
        Me.txtrackno.TabIndex = 16
        '
        'Txtbarcode
        '
        Me.Txtbarcode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtbarcode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Txtbarcode.Location = New System.Drawing.Point(780, 33)
        Me.Txtbarcode.MaxLength = 25
        Me.Txtbarcode.Name = "Txtbarcode"
        Me.Txtbarcode.ReadOnly = True
        Me.Txtbarcode.Size = New System.Drawing.Size(164, 22)
        Me.Txtbarcode.TabIndex = 13
        Me.Txtbarcode.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(25, 66)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(36, 14)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Rack"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(716, 36)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 14)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Barcode"
        '
        'LblItemName
        '
        Me.LblItemName.AutoSize = True
        Me.LblItemName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblItemName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblItemName.Location = New System.Drawing.Point(15, 41)
        Me.LblItemName.Name = "LblItemName"
        Me.LblItemName.Size = New System.Drawing.Size(71, 14)
        Me.LblItemName.TabIndex = 1
        Me.LblItemName.Text = "Item Code"
        '
        'TxtName
        '
        Me.TxtName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtName.Location = New System.Drawing.Point(277, 35)
        Me.TxtName.MaxLength = 100
        Me.TxtName.Name = "TxtName"
        Me.TxtName.ReadOnly = True
        Me.TxtName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtName.Size = New System.Drawing.Size(429, 22)
        Me.TxtName.TabIndex = 1
        Me.TxtName.TabStop = False
        '
        'PnlMain
        '
        Me.PnlMain.BackColor = System.Drawing.Color.White
        Me.PnlMain.Controls.Add(Me.Panel2)
        Me.PnlMain.Controls.Add(Me.FraSave)
        Me.PnlMain.Location = New System.Drawing.Point(7, 70)
        Me.PnlMain.Name = "PnlMain"
        Me.PnlMain.Size = New System.Drawing.Size(984, 480)
        Me.PnlMain.TabIndex = 47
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
        'Txtcrt
        '
        Me.Txtcrt.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtcrt.Location = New System.Drawing.Point(323, 5)
        Me.Txtcrt.Name = "Txtcrt"
        Me.Txtcrt.Size = New System.Drawing.Size(98, 22)
        Me.Txtcrt.TabIndex = 79
        Me.Txtcrt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblSchedule
        '
        Me.LblSchedule.AutoSize = True
        Me.LblSchedule.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSchedule.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblSchedule.Location = New System.Drawing.Point(227, 9)
        Me.LblSchedule.Name = "LblSchedule"
        Me.LblSchedule.Size = New System.Drawing.Size(70, 14)
        Me.LblSchedule.TabIndex = 80
        Me.LblSchedule.Text = "Cont Rate"
        '
        'RackNRate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(998, 561)
        Me.Controls.Add(Me.PnlMain)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PnlHeader)
        Me.Controls.Add(Me.AlpnlStock)
        Me.Controls.Add(Me.PnlRack)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "RackNRate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Rate & Rack Details"
        Me.PnlHeader.ResumeLayout(False)
        Me.FraSave.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.PnlRate.ResumeLayout(False)
        Me.PnlRate.PerformLayout()
        Me.PnlMain.ResumeLayout(False)
        Me.AlpnlStock.ResumeLayout(False)
        Me.FraRate.ResumeLayout(False)
        Me.FraRate.PerformLayout()
        CType(Me.dgvstock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlRack.ResumeLayout(False)
        CType(Me.DgvRack, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PnlHeader As System.Windows.Forms.Panel
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents BtnMx As System.Windows.Forms.Button
    Friend WithEvents FraSave As System.Windows.Forms.Panel
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents btnstock As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TxtCode As System.Windows.Forms.TextBox
    Friend WithEvents Txtbarcode As System.Windows.Forms.TextBox
    Friend WithEvents LblItemName As System.Windows.Forms.Label
    Friend WithEvents TxtName As System.Windows.Forms.TextBox
    Friend WithEvents PnlMain As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtrackno As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents AlpnlStock As System.Windows.Forms.Panel
    Friend WithEvents dgvstock As System.Windows.Forms.DataGridView
    Friend WithEvents FraRate As System.Windows.Forms.Panel
    Friend WithEvents CmdRate As System.Windows.Forms.Button
    Friend WithEvents BtnSclose As System.Windows.Forms.Button
    Friend WithEvents BtnSsave As System.Windows.Forms.Button
    Friend WithEvents TxtRwrt As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TxtRcrt As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents CmdCclose As System.Windows.Forms.Button
    Friend WithEvents CmdCok As System.Windows.Forms.Button
    Friend WithEvents TxtCsrt As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtCMrp As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents DbService1 As allaNia.DBService.DBService
    Friend WithEvents PnlRack As System.Windows.Forms.Panel
    Friend WithEvents BtnRackClose As System.Windows.Forms.Button
    Friend WithEvents DgvRack As System.Windows.Forms.DataGridView
    Friend WithEvents BtnRackExit As System.Windows.Forms.Button
    Friend WithEvents LblBranchCap As System.Windows.Forms.Label
    Friend WithEvents LblBranch As System.Windows.Forms.TextBox
    Friend WithEvents txtBranch As System.Windows.Forms.TextBox
    Friend WithEvents TxtPtax As System.Windows.Forms.TextBox
    Friend WithEvents TxtStper As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Txtwrt As System.Windows.Forms.TextBox
    Friend WithEvents TxtMrp As System.Windows.Forms.TextBox
    Friend WithEvents LblOrderLevel As System.Windows.Forms.Label
    Friend WithEvents LblProfit As System.Windows.Forms.Label
    Friend WithEvents Txtsrt As System.Windows.Forms.TextBox
    Friend WithEvents LblInvRate As System.Windows.Forms.Label
    Friend WithEvents PnlRate As System.Windows.Forms.Panel
    Friend WithEvents TxtByRate As System.Windows.Forms.TextBox
    Friend WithEvents Txtnetrate As System.Windows.Forms.TextBox
    Friend WithEvents LblM As System.Windows.Forms.Label
    Friend WithEvents LblBuyRate As System.Windows.Forms.Label
    Friend WithEvents Txtcrt As System.Windows.Forms.TextBox
    Friend WithEvents LblSchedule As System.Windows.Forms.Label
End Class
End Namespace
