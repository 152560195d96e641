Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CRNote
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CRNote))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblcode = New System.Windows.Forms.Label()
        Me.lblname = New System.Windows.Forms.Label()
        Me.lblplace = New System.Windows.Forms.Label()
        Me.lblbr = New System.Windows.Forms.Label()
        Me.lblseqno = New System.Windows.Forms.Label()
        Me.txtcode = New System.Windows.Forms.TextBox()
        Me.TxtNar = New System.Windows.Forms.TextBox()
        Me.txtBc = New System.Windows.Forms.TextBox()
        Me.txtRem = New System.Windows.Forms.TextBox()
        Me.Framain = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtDrNo = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtChn = New System.Windows.Forms.TextBox()
        Me.CmdAdjust = New System.Windows.Forms.Button()
        Me.LblError = New System.Windows.Forms.Label()
        Me.DgvVehicle = New System.Windows.Forms.DataGridView()
        Me.LblTotal = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Dtpdt = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtVou = New System.Windows.Forms.TextBox()
        Me.LblBc = New System.Windows.Forms.Label()
        Me.LblCabank = New System.Windows.Forms.Label()
        Me.FraSave = New System.Windows.Forms.GroupBox()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.ErrMsg = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.DbService1 = New allaNia.DBService.DBService()
        Me.FraCol = New System.Windows.Forms.GroupBox()
        Me.Lblslno = New System.Windows.Forms.Label()
        Me.LblAdj = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LblBal = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LblCol = New System.Windows.Forms.Label()
        Me.ColGrid = New System.Windows.Forms.DataGridView()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Framain.SuspendLayout()
        CType(Me.DgvVehicle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraSave.SuspendLayout()
        CType(Me.ErrMsg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraCol.SuspendLayout()
        CType(Me.ColGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblcode
        '
        Me.lblcode.AutoSize = True
        Me.lblcode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcode.ForeColor = System.Drawing.Color.Black
        Me.lblcode.Location = New System.Drawing.Point(43, 19)
        Me.lblcode.Name = "lblcode"
        Me.lblcode.Size = New System.Drawing.Size(54, 16)
        Me.lblcode.TabIndex = 13
        Me.lblcode.Text = "Vou.No."
        '
        'lblname
        '
        Me.lblname.AutoSize = True
        Me.lblname.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblname.ForeColor = System.Drawing.Color.Black
        Me.lblname.Location = New System.Drawing.Point(35, 50)
        Me.lblname.Name = "lblname"
        Me.lblname.Size = New System.Drawing.Size(60, 16)
        Me.lblname.TabIndex = 47
        Me.lblname.Text = "CR.Code"
        '
        'lblplace
        '
        Me.lblplace.AutoSize = True
        Me.lblplace.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblplace.ForeColor = System.Drawing.Color.Black
        Me.lblplace.Location = New System.Drawing.Point(44, 396)
        Me.lblplace.Name = "lblplace"
        Me.lblplace.Size = New System.Drawing.Size(64, 16)
        Me.lblplace.TabIndex = 47
        Me.lblplace.Text = "Narration:"
        '
        'lblbr
        '
        Me.lblbr.AutoSize = True
        Me.lblbr.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblbr.ForeColor = System.Drawing.Color.Black
        Me.lblbr.Location = New System.Drawing.Point(232, 19)
        Me.lblbr.Name = "lblbr"
        Me.lblbr.Size = New System.Drawing.Size(53, 16)
        Me.lblbr.TabIndex = 47
        Me.lblbr.Text = "Branch:"
        Me.lblbr.Visible = False
        '
        'lblseqno
        '
        Me.lblseqno.AutoSize = True
        Me.lblseqno.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblseqno.ForeColor = System.Drawing.Color.Black
        Me.lblseqno.Location = New System.Drawing.Point(450, 375)
        Me.lblseqno.Name = "lblseqno"
        Me.lblseqno.Size = New System.Drawing.Size(39, 16)
        Me.lblseqno.TabIndex = 47
        Me.lblseqno.Text = "Total:"
        '
        'txtcode
        '
        Me.txtcode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcode.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcode.Location = New System.Drawing.Point(96, 48)
        Me.txtcode.MaxLength = 15
        Me.txtcode.Name = "txtcode"
        Me.txtcode.Size = New System.Drawing.Size(444, 23)
        Me.txtcode.TabIndex = 3
        '
        'TxtNar
        '
        Me.TxtNar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNar.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNar.Location = New System.Drawing.Point(111, 394)
        Me.TxtNar.MaxLength = 100
        Me.TxtNar.Name = "TxtNar"
        Me.TxtNar.Size = New System.Drawing.Size(697, 23)
        Me.TxtNar.TabIndex = 7
        '
        'txtBc
        '
        Me.txtBc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBc.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBc.Location = New System.Drawing.Point(280, 16)
        Me.txtBc.MaxLength = 3
        Me.txtBc.Name = "txtBc"
        Me.txtBc.Size = New System.Drawing.Size(75, 23)
        Me.txtBc.TabIndex = 1
        Me.txtBc.Visible = False
        '
        'txtRem
        '
        Me.txtRem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRem.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRem.Location = New System.Drawing.Point(649, 47)
        Me.txtRem.MaxLength = 100
        Me.txtRem.Name = "txtRem"
        Me.txtRem.Size = New System.Drawing.Size(384, 23)
        Me.txtRem.TabIndex = 4
        '
        'Framain
        '
        Me.Framain.BackColor = System.Drawing.Color.Transparent
        Me.Framain.Controls.Add(Me.Label8)
        Me.Framain.Controls.Add(Me.TxtDrNo)
        Me.Framain.Controls.Add(Me.Label6)
        Me.Framain.Controls.Add(Me.TxtChn)
        Me.Framain.Controls.Add(Me.CmdAdjust)
        Me.Framain.Controls.Add(Me.LblError)
        Me.Framain.Controls.Add(Me.DgvVehicle)
        Me.Framain.Controls.Add(Me.LblTotal)
        Me.Framain.Controls.Add(Me.Label2)
        Me.Framain.Controls.Add(Me.Dtpdt)
        Me.Framain.Controls.Add(Me.Label1)
        Me.Framain.Controls.Add(Me.TxtVou)
        Me.Framain.Controls.Add(Me.LblBc)
        Me.Framain.Controls.Add(Me.LblCabank)
        Me.Framain.Controls.Add(Me.lblcode)
        Me.Framain.Controls.Add(Me.txtcode)
        Me.Framain.Controls.Add(Me.lblname)
        Me.Framain.Controls.Add(Me.lblplace)
        Me.Framain.Controls.Add(Me.TxtNar)
        Me.Framain.Controls.Add(Me.txtRem)
        Me.Framain.Controls.Add(Me.lblseqno)
        Me.Framain.Controls.Add(Me.txtBc)
        Me.Framain.Controls.Add(Me.lblbr)
        Me.Framain.Location = New System.Drawing.Point(12, 58)
        Me.Framain.Name = "Framain"
        Me.Framain.Size = New System.Drawing.Size(1237, 423)
        Me.Framain.TabIndex = 0
        Me.Framain.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(771, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 16)
        Me.Label8.TabIndex = 76
        Me.Label8.Text = "Dr.No."
        '
        'TxtDrNo
        '
        Me.TxtDrNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDrNo.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDrNo.Location = New System.Drawing.Point(815, 16)
        Me.TxtDrNo.MaxLength = 25
        Me.TxtDrNo.Name = "TxtDrNo"
        Me.TxtDrNo.ReadOnly = True
        Me.TxtDrNo.Size = New System.Drawing.Size(215, 23)
        Me.TxtDrNo.TabIndex = 75
        Me.TxtDrNo.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(548, 76)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(99, 16)
        Me.Label6.TabIndex = 74
        Me.Label6.Text = "Cheque/Ref.No."
        '
        'TxtChn
        '
        Me.TxtChn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtChn.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtChn.Location = New System.Drawing.Point(650, 73)
        Me.TxtChn.MaxLength = 25
        Me.TxtChn.Name = "TxtChn"
        Me.TxtChn.Size = New System.Drawing.Size(230, 23)
        Me.TxtChn.TabIndex = 5
        '
        'CmdAdjust
        '
        Me.CmdAdjust.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.CmdAdjust.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdAdjust.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.CmdAdjust.Font = New System.Drawing.Font("Book Antiqua", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.CmdAdjust.ForeColor = System.Drawing.Color.White
        Me.CmdAdjust.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdAdjust.Location = New System.Drawing.Point(38, 349)
        Me.CmdAdjust.Name = "CmdAdjust"
        Me.CmdAdjust.Size = New System.Drawing.Size(83, 42)
        Me.CmdAdjust.TabIndex = 66
        Me.CmdAdjust.Text = "&Adjust"
        Me.CmdAdjust.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdAdjust.UseVisualStyleBackColor = False
        '
        'LblError
        '
        Me.LblError.AutoSize = True
        Me.LblError.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblError.ForeColor = System.Drawing.Color.Red
        Me.ErrMsg.SetIconAlignment(Me.LblError, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.LblError.Location = New System.Drawing.Point(42, 343)
        Me.LblError.Name = "LblError"
        Me.LblError.Size = New System.Drawing.Size(0, 19)
        Me.LblError.TabIndex = 63
        '
        'DgvVehicle
        '
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.AliceBlue
        Me.DgvVehicle.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DgvVehicle.BackgroundColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvVehicle.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DgvVehicle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvVehicle.Location = New System.Drawing.Point(23, 100)
        Me.DgvVehicle.Name = "DgvVehicle"
        Me.DgvVehicle.RowHeadersVisible = False
        Me.DgvVehicle.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgvVehicle.Size = New System.Drawing.Size(1194, 247)
        Me.DgvVehicle.TabIndex = 6
        '
        'LblTotal
        '
        Me.LblTotal.BackColor = System.Drawing.Color.AliceBlue
        Me.LblTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTotal.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotal.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LblTotal.Location = New System.Drawing.Point(503, 371)
        Me.LblTotal.Name = "LblTotal"
        Me.LblTotal.Size = New System.Drawing.Size(176, 20)
        Me.LblTotal.TabIndex = 50
        Me.LblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(548, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 16)
        Me.Label2.TabIndex = 49
        Me.Label2.Text = "Remark"
        '
        'Dtpdt
        '
        Me.Dtpdt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Dtpdt.Location = New System.Drawing.Point(649, 18)
        Me.Dtpdt.Name = "Dtpdt"
        Me.Dtpdt.Size = New System.Drawing.Size(98, 22)
        Me.Dtpdt.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(585, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 16)
        Me.Label1.TabIndex = 48
        Me.Label1.Text = "Date:"
        '
        'TxtVou
        '
        Me.TxtVou.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtVou.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtVou.Location = New System.Drawing.Point(96, 17)
        Me.TxtVou.MaxLength = 15
        Me.TxtVou.Name = "TxtVou"
        Me.TxtVou.Size = New System.Drawing.Size(130, 23)
        Me.TxtVou.TabIndex = 0
        '
        'LblBc
        '
        Me.LblBc.BackColor = System.Drawing.Color.AliceBlue
        Me.LblBc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblBc.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBc.Location = New System.Drawing.Point(361, 17)
        Me.LblBc.Name = "LblBc"
        Me.LblBc.Size = New System.Drawing.Size(218, 20)
        Me.LblBc.TabIndex = 5
        Me.LblBc.Visible = False
        '
        'LblCabank
        '
        Me.LblCabank.BackColor = System.Drawing.Color.AliceBlue
        Me.LblCabank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCabank.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCabank.Location = New System.Drawing.Point(96, 73)
        Me.LblCabank.Name = "LblCabank"
        Me.LblCabank.Size = New System.Drawing.Size(444, 23)
        Me.LblCabank.TabIndex = 10
        '
        'FraSave
        '
        Me.FraSave.BackColor = System.Drawing.Color.Transparent
        Me.FraSave.Controls.Add(Me.BtnPrint)
        Me.FraSave.Controls.Add(Me.cmdExit)
        Me.FraSave.Controls.Add(Me.cmdDelete)
        Me.FraSave.Controls.Add(Me.CmdSave)
        Me.FraSave.Location = New System.Drawing.Point(457, 484)
        Me.FraSave.Name = "FraSave"
        Me.FraSave.Size = New System.Drawing.Size(357, 54)
        Me.FraSave.TabIndex = 3
        Me.FraSave.TabStop = False
        '
        'BtnPrint
        '
        Me.BtnPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnPrint.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.BtnPrint.Font = New System.Drawing.Font("Book Antiqua", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.BtnPrint.ForeColor = System.Drawing.Color.White
        Me.BtnPrint.Image = CType(resources.GetObject("BtnPrint.Image"), System.Drawing.Image)
        Me.BtnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrint.Location = New System.Drawing.Point(181, 10)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(83, 42)
        Me.BtnPrint.TabIndex = 12
        Me.BtnPrint.TabStop = False
        Me.BtnPrint.Text = "Print"
        Me.BtnPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnPrint.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.cmdExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdExit.CausesValidation = False
        Me.cmdExit.Font = New System.Drawing.Font("Book Antiqua", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.cmdExit.ForeColor = System.Drawing.Color.White
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdExit.Location = New System.Drawing.Point(270, 11)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(80, 41)
        Me.cmdExit.TabIndex = 10
        Me.cmdExit.Text = "&Close"
        Me.cmdExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdDelete
        '
        Me.cmdDelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.cmdDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdDelete.Font = New System.Drawing.Font("Book Antiqua", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.cmdDelete.ForeColor = System.Drawing.Color.White
        Me.cmdDelete.Image = CType(resources.GetObject("cmdDelete.Image"), System.Drawing.Image)
        Me.cmdDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDelete.Location = New System.Drawing.Point(95, 10)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(80, 42)
        Me.cmdDelete.TabIndex = 9
        Me.cmdDelete.TabStop = False
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdDelete.UseVisualStyleBackColor = False
        '
        'CmdSave
        '
        Me.CmdSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.CmdSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdSave.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.CmdSave.Font = New System.Drawing.Font("Book Antiqua", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.CmdSave.ForeColor = System.Drawing.Color.White
        Me.CmdSave.Image = CType(resources.GetObject("CmdSave.Image"), System.Drawing.Image)
        Me.CmdSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdSave.Location = New System.Drawing.Point(6, 10)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(83, 42)
        Me.CmdSave.TabIndex = 8
        Me.CmdSave.Text = "&Save"
        Me.CmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'ErrMsg
        '
        Me.ErrMsg.ContainerControl = Me
        '
        'DbService1
        '
        Me.DbService1.Url = "http://localhost:64461/WebService.asmx"
        Me.DbService1.UseDefaultCredentials = True
        '
        'FraCol
        '
        Me.FraCol.BackColor = System.Drawing.Color.White
        Me.FraCol.Controls.Add(Me.Lblslno)
        Me.FraCol.Controls.Add(Me.LblAdj)
        Me.FraCol.Controls.Add(Me.Label4)
        Me.FraCol.Controls.Add(Me.LblBal)
        Me.FraCol.Controls.Add(Me.Label5)
        Me.FraCol.Controls.Add(Me.LblCol)
        Me.FraCol.Controls.Add(Me.ColGrid)
        Me.FraCol.Controls.Add(Me.Label7)
        Me.FraCol.Location = New System.Drawing.Point(257, 77)
        Me.FraCol.Name = "FraCol"
        Me.FraCol.Size = New System.Drawing.Size(572, 418)
        Me.FraCol.TabIndex = 51
        Me.FraCol.TabStop = False
        Me.FraCol.Visible = False
        '
        'Lblslno
        '
        Me.Lblslno.AutoSize = True
        Me.Lblslno.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblslno.ForeColor = System.Drawing.Color.Black
        Me.Lblslno.Location = New System.Drawing.Point(60, 390)
        Me.Lblslno.Name = "Lblslno"
        Me.Lblslno.Size = New System.Drawing.Size(32, 16)
        Me.Lblslno.TabIndex = 54
        Me.Lblslno.Text = "slno"
        Me.Lblslno.Visible = False
        '
        'LblAdj
        '
        Me.LblAdj.BackColor = System.Drawing.Color.AliceBlue
        Me.LblAdj.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblAdj.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAdj.Location = New System.Drawing.Point(352, 352)
        Me.LblAdj.Name = "LblAdj"
        Me.LblAdj.Size = New System.Drawing.Size(112, 23)
        Me.LblAdj.TabIndex = 53
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(173, 352)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 16)
        Me.Label4.TabIndex = 52
        Me.Label4.Text = "Balance:"
        '
        'LblBal
        '
        Me.LblBal.BackColor = System.Drawing.Color.AliceBlue
        Me.LblBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblBal.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBal.Location = New System.Drawing.Point(238, 351)
        Me.LblBal.Name = "LblBal"
        Me.LblBal.Size = New System.Drawing.Size(108, 23)
        Me.LblBal.TabIndex = 51
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(11, 350)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 16)
        Me.Label5.TabIndex = 50
        Me.Label5.Text = "Total:"
        '
        'LblCol
        '
        Me.LblCol.BackColor = System.Drawing.Color.AliceBlue
        Me.LblCol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCol.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCol.Location = New System.Drawing.Point(55, 349)
        Me.LblCol.Name = "LblCol"
        Me.LblCol.Size = New System.Drawing.Size(112, 23)
        Me.LblCol.TabIndex = 32
        '
        'ColGrid
        '
        Me.ColGrid.AllowUserToAddRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.AliceBlue
        Me.ColGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.ColGrid.BackgroundColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.ColGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ColGrid.Location = New System.Drawing.Point(6, 19)
        Me.ColGrid.Name = "ColGrid"
        Me.ColGrid.RowHeadersVisible = False
        Me.ColGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.ColGrid.Size = New System.Drawing.Size(559, 321)
        Me.ColGrid.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label7.Location = New System.Drawing.Point(241, 198)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(0, 19)
        Me.Label7.TabIndex = 30
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox2.Location = New System.Drawing.Point(-17, -17)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox2.MaximumSize = New System.Drawing.Size(1890, 1890)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1000, 0)
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Location = New System.Drawing.Point(2, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1247, 37)
        Me.Panel1.TabIndex = 53
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(11, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 16)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Credit Note"
        '
        'CRNote
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.BackColor = System.Drawing.Color.White
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(1261, 550)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.FraSave)
        Me.Controls.Add(Me.Framain)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.FraCol)
        Me.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "CRNote"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Credit Note"
        Me.Framain.ResumeLayout(False)
        Me.Framain.PerformLayout()
        CType(Me.DgvVehicle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraSave.ResumeLayout(False)
        CType(Me.ErrMsg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraCol.ResumeLayout(False)
        Me.FraCol.PerformLayout()
        CType(Me.ColGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblcode As System.Windows.Forms.Label
    Friend WithEvents lblname As System.Windows.Forms.Label
    Friend WithEvents lblplace As System.Windows.Forms.Label
    Friend WithEvents lblbr As System.Windows.Forms.Label
    Friend WithEvents lblseqno As System.Windows.Forms.Label
    Friend WithEvents txtcode As System.Windows.Forms.TextBox
    Friend WithEvents TxtNar As System.Windows.Forms.TextBox
    Friend WithEvents txtBc As System.Windows.Forms.TextBox
    Friend WithEvents txtRem As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Framain As System.Windows.Forms.GroupBox
    Friend WithEvents LblCabank As System.Windows.Forms.Label
    Friend WithEvents LblBc As System.Windows.Forms.Label
    Friend WithEvents FraSave As System.Windows.Forms.GroupBox
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents TxtVou As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Dtpdt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblTotal As System.Windows.Forms.Label
    Friend WithEvents DgvVehicle As System.Windows.Forms.DataGridView
    Friend WithEvents LblError As System.Windows.Forms.Label
    Friend WithEvents ErrMsg As System.Windows.Forms.ErrorProvider
    Friend WithEvents DbService1 As allaNia.DBService.DBService
    Friend WithEvents CmdAdjust As System.Windows.Forms.Button
    Friend WithEvents FraCol As System.Windows.Forms.GroupBox
    Friend WithEvents Lblslno As System.Windows.Forms.Label
    Friend WithEvents LblAdj As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LblBal As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LblCol As System.Windows.Forms.Label
    Friend WithEvents ColGrid As System.Windows.Forms.DataGridView
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtDrNo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtChn As System.Windows.Forms.TextBox
End Class
End Namespace
