Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StkAdj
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StkAdj))
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtVouNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ErrMsg = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.LblError = New System.Windows.Forms.Label()
        Me.MskDate = New System.Windows.Forms.DateTimePicker()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.DgvVehicle = New System.Windows.Forms.DataGridView()
        Me.CmdUpdate = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.LblBranch = New System.Windows.Forms.Label()
        Me.txtBranch = New System.Windows.Forms.TextBox()
        Me.LblBranchCap = New System.Windows.Forms.Label()
        Me.Lblpc = New System.Windows.Forms.Label()
        Me.TxtLlqty = New System.Windows.Forms.TextBox()
        Me.TxtLqty = New System.Windows.Forms.TextBox()
        Me.TxtAlqty = New System.Windows.Forms.TextBox()
        Me.TxtAqty = New System.Windows.Forms.TextBox()
        Me.TxtPc = New System.Windows.Forms.TextBox()
        Me.Txtslno = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BtnIadd = New System.Windows.Forms.Button()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.LblLvalue = New System.Windows.Forms.Label()
        Me.LblAvalue = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FraStock = New System.Windows.Forms.GroupBox()
        Me.Liststock = New System.Windows.Forms.ListView()
        Me.St_rn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.St_bdt = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.St_Prt = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.St_srt = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.st_qty = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.st_BQty = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.St_Nrt = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ST_Id = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.St_bn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.st_barcode = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.St_Exp = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LblStock = New System.Windows.Forms.Label()
        Me.DgStock = New System.Windows.Forms.DataGridView()
        Me.DgvCopy = New System.Windows.Forms.DataGridView()
        Me.AlteaPanel2 = New allaNia.AlteaPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DbService1 = New allaNia.DBService.DBService()
        CType(Me.ErrMsg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvVehicle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.FraStock.SuspendLayout()
        CType(Me.DgStock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvCopy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AlteaPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Book Antiqua", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label10.Location = New System.Drawing.Point(732, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 18)
        Me.Label10.TabIndex = 39
        Me.Label10.Text = "Date :"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVouNo
        '
        Me.txtVouNo.BackColor = System.Drawing.Color.White
        Me.txtVouNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVouNo.Font = New System.Drawing.Font("Book Antiqua", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVouNo.ForeColor = System.Drawing.Color.RoyalBlue
        Me.txtVouNo.Location = New System.Drawing.Point(79, 20)
        Me.txtVouNo.MaxLength = 10
        Me.txtVouNo.Name = "txtVouNo"
        Me.txtVouNo.Size = New System.Drawing.Size(82, 24)
        Me.txtVouNo.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Book Antiqua", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(5, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 18)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "Vou.No."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.LblError.Location = New System.Drawing.Point(79, 592)
        Me.LblError.Name = "LblError"
        Me.LblError.Size = New System.Drawing.Size(0, 19)
        Me.LblError.TabIndex = 62
        '
        'MskDate
        '
        Me.MskDate.CalendarMonthBackground = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.MskDate.CustomFormat = ("dd/MM/yyyy")
        Me.MskDate.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.MskDate.Location = New System.Drawing.Point(781, 22)
        Me.MskDate.Name = "MskDate"
        Me.MskDate.Size = New System.Drawing.Size(97, 22)
        Me.MskDate.TabIndex = 2
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.SteelBlue
        Me.cmdExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdExit.CausesValidation = False
        Me.cmdExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdExit.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.Color.White
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdExit.Location = New System.Drawing.Point(853, 490)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(83, 42)
        Me.cmdExit.TabIndex = 12
        Me.cmdExit.Text = "   &Close"
        Me.cmdExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.SteelBlue
        Me.cmdSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdSave.CausesValidation = False
        Me.cmdSave.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.cmdSave.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.Color.White
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSave.Location = New System.Drawing.Point(675, 490)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(83, 42)
        Me.cmdSave.TabIndex = 10
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'DgvVehicle
        '
        Me.DgvVehicle.AllowUserToAddRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.LightBlue
        Me.DgvVehicle.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DgvVehicle.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvVehicle.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DgvVehicle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DgvVehicle.Location = New System.Drawing.Point(3, 115)
        Me.DgvVehicle.Name = "DgvVehicle"
        Me.DgvVehicle.RowHeadersVisible = False
        Me.DgvVehicle.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DgvVehicle.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.DgvVehicle.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgvVehicle.Size = New System.Drawing.Size(1025, 267)
        Me.DgvVehicle.TabIndex = 9
        '
        'CmdUpdate
        '
        Me.CmdUpdate.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdUpdate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdUpdate.CausesValidation = False
        Me.CmdUpdate.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.CmdUpdate.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdUpdate.ForeColor = System.Drawing.Color.White
        Me.CmdUpdate.Image = CType(resources.GetObject("CmdUpdate.Image"), System.Drawing.Image)
        Me.CmdUpdate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdUpdate.Location = New System.Drawing.Point(764, 490)
        Me.CmdUpdate.Name = "CmdUpdate"
        Me.CmdUpdate.Size = New System.Drawing.Size(83, 42)
        Me.CmdUpdate.TabIndex = 11
        Me.CmdUpdate.Text = "&Update"
        Me.CmdUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdUpdate.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.CmdUpdate)
        Me.GroupBox1.Controls.Add(Me.cmdExit)
        Me.GroupBox1.Controls.Add(Me.cmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1052, 538)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.LblBranch)
        Me.GroupBox2.Controls.Add(Me.txtBranch)
        Me.GroupBox2.Controls.Add(Me.LblBranchCap)
        Me.GroupBox2.Controls.Add(Me.Lblpc)
        Me.GroupBox2.Controls.Add(Me.TxtLlqty)
        Me.GroupBox2.Controls.Add(Me.TxtLqty)
        Me.GroupBox2.Controls.Add(Me.TxtAlqty)
        Me.GroupBox2.Controls.Add(Me.TxtAqty)
        Me.GroupBox2.Controls.Add(Me.TxtPc)
        Me.GroupBox2.Controls.Add(Me.Txtslno)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.BtnIadd)
        Me.GroupBox2.Controls.Add(Me.Label72)
        Me.GroupBox2.Controls.Add(Me.Label68)
        Me.GroupBox2.Controls.Add(Me.Label67)
        Me.GroupBox2.Controls.Add(Me.Label66)
        Me.GroupBox2.Controls.Add(Me.Label65)
        Me.GroupBox2.Controls.Add(Me.Label64)
        Me.GroupBox2.Controls.Add(Me.Label61)
        Me.GroupBox2.Controls.Add(Me.LblLvalue)
        Me.GroupBox2.Controls.Add(Me.LblAvalue)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.FraStock)
        Me.GroupBox2.Controls.Add(Me.DgvCopy)
        Me.GroupBox2.Controls.Add(Me.DgvVehicle)
        Me.GroupBox2.Controls.Add(Me.MskDate)
        Me.GroupBox2.Controls.Add(Me.txtVouNo)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox2.Location = New System.Drawing.Point(3, 49)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1040, 431)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'LblBranch
        '
        Me.LblBranch.BackColor = System.Drawing.Color.AliceBlue
        Me.LblBranch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblBranch.Location = New System.Drawing.Point(311, 22)
        Me.LblBranch.Name = "LblBranch"
        Me.LblBranch.Size = New System.Drawing.Size(260, 23)
        Me.LblBranch.TabIndex = 218
        Me.LblBranch.Visible = False
        '
        'txtBranch
        '
        Me.txtBranch.BackColor = System.Drawing.Color.White
        Me.txtBranch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBranch.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBranch.ForeColor = System.Drawing.Color.RoyalBlue
        Me.txtBranch.Location = New System.Drawing.Point(223, 21)
        Me.txtBranch.MaxLength = 3
        Me.txtBranch.Name = "txtBranch"
        Me.txtBranch.Size = New System.Drawing.Size(82, 22)
        Me.txtBranch.TabIndex = 1
        Me.txtBranch.Visible = False
        '
        'LblBranchCap
        '
        Me.LblBranchCap.AutoSize = True
        Me.LblBranchCap.BackColor = System.Drawing.Color.Transparent
        Me.LblBranchCap.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBranchCap.ForeColor = System.Drawing.Color.DimGray
        Me.LblBranchCap.Location = New System.Drawing.Point(166, 23)
        Me.LblBranchCap.Name = "LblBranchCap"
        Me.LblBranchCap.Size = New System.Drawing.Size(51, 15)
        Me.LblBranchCap.TabIndex = 217
        Me.LblBranchCap.Text = "Branch :"
        Me.LblBranchCap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblBranchCap.Visible = False
        '
        'Lblpc
        '
        Me.Lblpc.BackColor = System.Drawing.Color.Transparent
        Me.Lblpc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lblpc.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblpc.ForeColor = System.Drawing.Color.DimGray
        Me.Lblpc.Location = New System.Drawing.Point(189, 89)
        Me.Lblpc.Name = "Lblpc"
        Me.Lblpc.Size = New System.Drawing.Size(293, 24)
        Me.Lblpc.TabIndex = 215
        Me.Lblpc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtLlqty
        '
        Me.TxtLlqty.BackColor = System.Drawing.Color.White
        Me.TxtLlqty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLlqty.Font = New System.Drawing.Font("Book Antiqua", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtLlqty.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtLlqty.Location = New System.Drawing.Point(848, 89)
        Me.TxtLlqty.MaxLength = 10
        Me.TxtLlqty.Name = "TxtLlqty"
        Me.TxtLlqty.Size = New System.Drawing.Size(118, 24)
        Me.TxtLlqty.TabIndex = 7
        Me.TxtLlqty.Visible = False
        '
        'TxtLqty
        '
        Me.TxtLqty.BackColor = System.Drawing.Color.White
        Me.TxtLqty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtLqty.Font = New System.Drawing.Font("Book Antiqua", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtLqty.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtLqty.Location = New System.Drawing.Point(611, 89)
        Me.TxtLqty.MaxLength = 10
        Me.TxtLqty.Name = "TxtLqty"
        Me.TxtLqty.Size = New System.Drawing.Size(117, 24)
        Me.TxtLqty.TabIndex = 6
        '
        'TxtAlqty
        '
        Me.TxtAlqty.BackColor = System.Drawing.Color.White
        Me.TxtAlqty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAlqty.Font = New System.Drawing.Font("Book Antiqua", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAlqty.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtAlqty.Location = New System.Drawing.Point(608, 24)
        Me.TxtAlqty.MaxLength = 10
        Me.TxtAlqty.Name = "TxtAlqty"
        Me.TxtAlqty.Size = New System.Drawing.Size(118, 24)
        Me.TxtAlqty.TabIndex = 5
        Me.TxtAlqty.Visible = False
        '
        'TxtAqty
        '
        Me.TxtAqty.BackColor = System.Drawing.Color.White
        Me.TxtAqty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAqty.Font = New System.Drawing.Font("Book Antiqua", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAqty.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtAqty.Location = New System.Drawing.Point(484, 89)
        Me.TxtAqty.MaxLength = 10
        Me.TxtAqty.Name = "TxtAqty"
        Me.TxtAqty.Size = New System.Drawing.Size(123, 24)
        Me.TxtAqty.TabIndex = 5
        '
        'TxtPc
        '
        Me.TxtPc.BackColor = System.Drawing.Color.White
        Me.TxtPc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPc.Font = New System.Drawing.Font("Book Antiqua", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPc.ForeColor = System.Drawing.Color.RoyalBlue
        Me.TxtPc.Location = New System.Drawing.Point(56, 89)
        Me.TxtPc.MaxLength = 10
        Me.TxtPc.Name = "TxtPc"
        Me.TxtPc.Size = New System.Drawing.Size(132, 24)
        Me.TxtPc.TabIndex = 4
        '
        'Txtslno
        '
        Me.Txtslno.BackColor = System.Drawing.Color.White
        Me.Txtslno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtslno.Font = New System.Drawing.Font("Book Antiqua", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtslno.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Txtslno.Location = New System.Drawing.Point(3, 89)
        Me.Txtslno.MaxLength = 10
        Me.Txtslno.Name = "Txtslno"
        Me.Txtslno.Size = New System.Drawing.Size(52, 24)
        Me.Txtslno.TabIndex = 3
        Me.Txtslno.TabStop = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(3, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 19)
        Me.Label3.TabIndex = 208
        Me.Label3.Text = "Sn"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnIadd
        '
        Me.BtnIadd.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnIadd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnIadd.CausesValidation = False
        Me.BtnIadd.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnIadd.ForeColor = System.Drawing.Color.White
        Me.BtnIadd.Image = CType(resources.GetObject("BtnIadd.Image"), System.Drawing.Image)
        Me.BtnIadd.Location = New System.Drawing.Point(974, 68)
        Me.BtnIadd.Name = "BtnIadd"
        Me.BtnIadd.Size = New System.Drawing.Size(58, 41)
        Me.BtnIadd.TabIndex = 8
        Me.BtnIadd.UseVisualStyleBackColor = False
        '
        'Label72
        '
        Me.Label72.BackColor = System.Drawing.Color.SteelBlue
        Me.Label72.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label72.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.White
        Me.Label72.Location = New System.Drawing.Point(484, 67)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(121, 19)
        Me.Label72.TabIndex = 207
        Me.Label72.Text = "Add"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.SteelBlue
        Me.Label68.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label68.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.White
        Me.Label68.Location = New System.Drawing.Point(848, 67)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(118, 19)
        Me.Label68.TabIndex = 204
        Me.Label68.Text = "Less(Loose)"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label68.Visible = False
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.SteelBlue
        Me.Label67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label67.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.White
        Me.Label67.Location = New System.Drawing.Point(611, 67)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(118, 19)
        Me.Label67.TabIndex = 203
        Me.Label67.Text = "Less"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.SteelBlue
        Me.Label66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label66.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.White
        Me.Label66.Location = New System.Drawing.Point(608, 2)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(118, 19)
        Me.Label66.TabIndex = 202
        Me.Label66.Text = "Add (Loose)"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label66.Visible = False
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.SteelBlue
        Me.Label65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label65.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.White
        Me.Label65.Location = New System.Drawing.Point(189, 67)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(292, 19)
        Me.Label65.TabIndex = 201
        Me.Label65.Text = "Product"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.Color.SteelBlue
        Me.Label64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label64.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.White
        Me.Label64.Location = New System.Drawing.Point(56, 67)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(129, 21)
        Me.Label64.TabIndex = 200
        Me.Label64.Text = "Code"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.SteelBlue
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label61.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.White
        Me.Label61.Location = New System.Drawing.Point(-119, 195)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(43, 19)
        Me.Label61.TabIndex = 199
        Me.Label61.Text = "Sn"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblLvalue
        '
        Me.LblLvalue.BackColor = System.Drawing.Color.Transparent
        Me.LblLvalue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblLvalue.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLvalue.ForeColor = System.Drawing.Color.DimGray
        Me.LblLvalue.Location = New System.Drawing.Point(672, 397)
        Me.LblLvalue.Name = "LblLvalue"
        Me.LblLvalue.Size = New System.Drawing.Size(109, 19)
        Me.LblLvalue.TabIndex = 104
        Me.LblLvalue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblAvalue
        '
        Me.LblAvalue.BackColor = System.Drawing.Color.Transparent
        Me.LblAvalue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblAvalue.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAvalue.ForeColor = System.Drawing.Color.DimGray
        Me.LblAvalue.Location = New System.Drawing.Point(447, 397)
        Me.LblAvalue.Name = "LblAvalue"
        Me.LblAvalue.Size = New System.Drawing.Size(109, 19)
        Me.LblAvalue.TabIndex = 103
        Me.LblAvalue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(360, 397)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 19)
        Me.Label2.TabIndex = 102
        Me.Label2.Text = "Mrp Value"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FraStock
        '
        Me.FraStock.BackColor = System.Drawing.Color.LightSteelBlue
        Me.FraStock.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FraStock.Controls.Add(Me.Liststock)
        Me.FraStock.Controls.Add(Me.Label17)
        Me.FraStock.Controls.Add(Me.LblStock)
        Me.FraStock.Controls.Add(Me.DgStock)
        Me.FraStock.Location = New System.Drawing.Point(44, 110)
        Me.FraStock.Name = "FraStock"
        Me.FraStock.Size = New System.Drawing.Size(809, 210)
        Me.FraStock.TabIndex = 3
        Me.FraStock.TabStop = False
        Me.FraStock.Visible = False
        '
        'Liststock
        '
        Me.Liststock.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.St_bn, Me.St_Exp, Me.St_rn, Me.St_bdt, Me.St_Prt, Me.St_srt, Me.st_qty, Me.st_BQty, Me.St_Nrt, Me.ST_Id, Me.st_barcode})
        Me.Liststock.FullRowSelect = True
        Me.Liststock.GridLines = True
        Me.Liststock.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.Liststock.Location = New System.Drawing.Point(6, 9)
        Me.Liststock.Name = "Liststock"
        Me.Liststock.OwnerDraw = True
        Me.Liststock.Size = New System.Drawing.Size(794, 158)
        Me.Liststock.TabIndex = 3
        Me.Liststock.UseCompatibleStateImageBehavior = False
        Me.Liststock.View = System.Windows.Forms.View.Details
        '
        'St_rn
        '
        Me.St_rn.DisplayIndex = 2
        Me.St_rn.Text = "Bill No."
        Me.St_rn.Width = 100
        '
        'St_bdt
        '
        Me.St_bdt.DisplayIndex = 3
        Me.St_bdt.Text = "Bill Date"
        Me.St_bdt.Width = 100
        '
        'St_Prt
        '
        Me.St_Prt.DisplayIndex = 4
        Me.St_Prt.Text = "By Rate"
        '
        'St_srt
        '
        Me.St_srt.DisplayIndex = 5
        Me.St_srt.Text = "Se.Rate"
        '
        'st_qty
        '
        Me.st_qty.DisplayIndex = 6
        Me.st_qty.Text = "Qty"
        '
        'st_BQty
        '
        Me.st_BQty.Text = "Box Qty"
        Me.st_BQty.Width = 0
        '
        'St_Nrt
        '
        Me.St_Nrt.DisplayIndex = 8
        Me.St_Nrt.Text = "Net Rate"
        '
        'ST_Id
        '
        Me.ST_Id.Text = "Id"
        Me.ST_Id.Width = 0
        '
        'St_bn
        '
        Me.St_bn.DisplayIndex = 0
        Me.St_bn.Text = "Batch"
        Me.St_bn.Width = 160
        '
        'st_barcode
        '
        Me.st_barcode.Text = "Barcode"
        Me.st_barcode.Width = 0
        '
        'St_Exp
        '
        Me.St_Exp.Text = "Exp.Dt"
        Me.St_Exp.Width = 0
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.DimGray
        Me.Label17.Location = New System.Drawing.Point(72, 184)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(47, 19)
        Me.Label17.TabIndex = 101
        Me.Label17.Text = "Stock"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblStock
        '
        Me.LblStock.AutoSize = True
        Me.LblStock.BackColor = System.Drawing.Color.AliceBlue
        Me.LblStock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblStock.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStock.ForeColor = System.Drawing.Color.DimGray
        Me.LblStock.Location = New System.Drawing.Point(125, 184)
        Me.LblStock.Name = "LblStock"
        Me.LblStock.Size = New System.Drawing.Size(2, 21)
        Me.LblStock.TabIndex = 100
        Me.LblStock.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DgStock
        '
        Me.DgStock.AllowUserToAddRows = False
        Me.DgStock.AllowUserToDeleteRows = False
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.AliceBlue
        Me.DgStock.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle29
        Me.DgStock.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgStock.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle30
        Me.DgStock.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgStock.DefaultCellStyle = DataGridViewCellStyle31
        Me.DgStock.Location = New System.Drawing.Point(81, 5)
        Me.DgStock.Name = "DgStock"
        Me.DgStock.RowHeadersVisible = False
        Me.DgStock.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgStock.Size = New System.Drawing.Size(480, 177)
        Me.DgStock.TabIndex = 3
        Me.DgStock.Visible = False
        '
        'DgvCopy
        '
        Me.DgvCopy.AllowUserToAddRows = False
        DataGridViewCellStyle32.BackColor = System.Drawing.Color.LightBlue
        Me.DgvCopy.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle32
        Me.DgvCopy.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle33.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvCopy.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle33
        Me.DgvCopy.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DgvCopy.Location = New System.Drawing.Point(773, 129)
        Me.DgvCopy.Name = "DgvCopy"
        Me.DgvCopy.RowHeadersVisible = False
        Me.DgvCopy.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DgvCopy.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.DgvCopy.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgvCopy.Size = New System.Drawing.Size(221, 249)
        Me.DgvCopy.TabIndex = 42
        Me.DgvCopy.Visible = False
        '
        'AlteaPanel2
        '
        Me.AlteaPanel2.BackColor = System.Drawing.Color.SteelBlue
        Me.AlteaPanel2.BackColor2 = System.Drawing.Color.White
        Me.AlteaPanel2.BorderBottom = System.Drawing.Color.DarkRed
        Me.AlteaPanel2.BorderLeft = System.Drawing.Color.DarkRed
        Me.AlteaPanel2.BorderRight = System.Drawing.Color.DarkRed
        Me.AlteaPanel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AlteaPanel2.BorderTop = System.Drawing.Color.DarkRed
        Me.AlteaPanel2.Controls.Add(Me.PictureBox1)
        Me.AlteaPanel2.Controls.Add(Me.Label6)
        Me.AlteaPanel2.LinearGradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.AlteaPanel2.Location = New System.Drawing.Point(-14, -2)
        Me.AlteaPanel2.Name = "AlteaPanel2"
        Me.AlteaPanel2.Size = New System.Drawing.Size(1066, 61)
        Me.AlteaPanel2.TabIndex = 63
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(1007, 5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(54, 49)
        Me.PictureBox1.TabIndex = 108
        Me.PictureBox1.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Calibri", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(21, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(164, 26)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Stock Adjustment"
        '
        'DbService1
        '
        Me.DbService1.Url = "http://localhost:64461/WebService.asmx"
        Me.DbService1.UseDefaultCredentials = True
        '
        'StkAdj
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(1052, 555)
        Me.Controls.Add(Me.AlteaPanel2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.LblError)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.Black
        Me.KeyPreview = True
        Me.Name = "StkAdj"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stock Adjustment"
        CType(Me.ErrMsg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvVehicle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.FraStock.ResumeLayout(False)
        Me.FraStock.PerformLayout()
        CType(Me.DgStock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvCopy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AlteaPanel2.ResumeLayout(False)
        Me.AlteaPanel2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtVouNo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ErrMsg As System.Windows.Forms.ErrorProvider
    Friend WithEvents LblError As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents MskDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents DgvVehicle As System.Windows.Forms.DataGridView
    Friend WithEvents CmdUpdate As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents AlteaPanel2 As allaNia.AlteaPanel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DgvCopy As System.Windows.Forms.DataGridView
    Friend WithEvents FraStock As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents LblStock As System.Windows.Forms.Label
    Friend WithEvents DgStock As System.Windows.Forms.DataGridView
    Friend WithEvents Liststock As System.Windows.Forms.ListView
    Friend WithEvents St_rn As System.Windows.Forms.ColumnHeader
    Friend WithEvents St_bdt As System.Windows.Forms.ColumnHeader
    Friend WithEvents St_Prt As System.Windows.Forms.ColumnHeader
    Friend WithEvents St_srt As System.Windows.Forms.ColumnHeader
    Friend WithEvents st_qty As System.Windows.Forms.ColumnHeader
    Friend WithEvents st_BQty As System.Windows.Forms.ColumnHeader
    Friend WithEvents St_Nrt As System.Windows.Forms.ColumnHeader
    Friend WithEvents ST_Id As System.Windows.Forms.ColumnHeader
    Friend WithEvents St_bn As System.Windows.Forms.ColumnHeader
    Friend WithEvents st_barcode As System.Windows.Forms.ColumnHeader
    Friend WithEvents LblLvalue As System.Windows.Forms.Label
    Friend WithEvents LblAvalue As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents St_Exp As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnIadd As System.Windows.Forms.Button
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Lblpc As System.Windows.Forms.Label
    Friend WithEvents TxtLlqty As System.Windows.Forms.TextBox
    Friend WithEvents TxtLqty As System.Windows.Forms.TextBox
    Friend WithEvents TxtAlqty As System.Windows.Forms.TextBox
    Friend WithEvents TxtAqty As System.Windows.Forms.TextBox
    Friend WithEvents TxtPc As System.Windows.Forms.TextBox
    Friend WithEvents Txtslno As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LblBranch As System.Windows.Forms.Label
    Friend WithEvents txtBranch As System.Windows.Forms.TextBox
    Friend WithEvents LblBranchCap As System.Windows.Forms.Label
    Friend WithEvents DbService1 As allaNia.DBService.DBService
End Class
End Namespace
