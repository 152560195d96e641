Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class OUT
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OUT))
        Me.LblWait = New System.Windows.Forms.Label()
        Me.ErrMsg = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.LblError = New System.Windows.Forms.Label()
        Me.TxtCode = New System.Windows.Forms.TextBox()
        Me.LblAcnm = New System.Windows.Forms.Label()
        Me.DbService1 = New allaNia.DBService.DBService()
        Me.RptView = New System.Windows.Forms.DataGridView()
        Me.AlteaPanel5 = New AlteaPanel()
        Me.OptLed = New System.Windows.Forms.RadioButton()
        Me.OptBill = New System.Windows.Forms.RadioButton()
        Me.ChkUnadj = New System.Windows.Forms.CheckBox()
        Me.Txtnod = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblBc = New System.Windows.Forms.Label()
        Me.txtBc = New System.Windows.Forms.TextBox()
        Me.lblbr = New System.Windows.Forms.Label()
        Me.MskDtt = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblaccountmaster = New System.Windows.Forms.Label()
        Me.CmdExcel = New System.Windows.Forms.Button()
        Me.CmdDown = New System.Windows.Forms.Button()
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.LblRep = New System.Windows.Forms.Label()
        Me.TxtRep = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CmdSend = New System.Windows.Forms.Button()
        Me.Txtsrch = New System.Windows.Forms.TextBox()
        Me.ChkSum = New System.Windows.Forms.CheckBox()
        CType(Me.ErrMsg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RptView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AlteaPanel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblWait
        '
        Me.LblWait.AutoSize = True
        Me.LblWait.Location = New System.Drawing.Point(352, 411)
        Me.LblWait.Name = "LblWait"
        Me.LblWait.Size = New System.Drawing.Size(0, 13)
        Me.LblWait.TabIndex = 69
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
        Me.LblError.Location = New System.Drawing.Point(309, 405)
        Me.LblError.Name = "LblError"
        Me.LblError.Size = New System.Drawing.Size(0, 19)
        Me.LblError.TabIndex = 70
        '
        'TxtCode
        '
        Me.TxtCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCode.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCode.Location = New System.Drawing.Point(13, 60)
        Me.TxtCode.MaxLength = 0
        Me.TxtCode.Name = "TxtCode"
        Me.TxtCode.Size = New System.Drawing.Size(67, 23)
        Me.TxtCode.TabIndex = 0
        '
        'LblAcnm
        '
        Me.LblAcnm.BackColor = System.Drawing.Color.AliceBlue
        Me.LblAcnm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblAcnm.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAcnm.Location = New System.Drawing.Point(88, 60)
        Me.LblAcnm.Name = "LblAcnm"
        Me.LblAcnm.Size = New System.Drawing.Size(505, 23)
        Me.LblAcnm.TabIndex = 97
        '
        'DbService1
        '
        Me.DbService1.Credentials = Nothing
        Me.DbService1.Url = "http://www.service-host.example/mobcol/webservice.asmx"
        Me.DbService1.UseDefaultCredentials = False
        '
        'RptView
        '
        Me.RptView.AllowUserToAddRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Gainsboro
        Me.RptView.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.RptView.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.RptView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.RptView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.RptView.DefaultCellStyle = DataGridViewCellStyle2
        Me.RptView.Location = New System.Drawing.Point(10, 93)
        Me.RptView.Name = "RptView"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.RptView.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.RptView.RowHeadersVisible = False
        Me.RptView.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.RptView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.RptView.Size = New System.Drawing.Size(1246, 454)
        Me.RptView.TabIndex = 98
        Me.RptView.TabStop = False
        '
        'AlteaPanel5
        '
        Me.AlteaPanel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.AlteaPanel5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.AlteaPanel5.BorderBottom = System.Drawing.Color.Red
        Me.AlteaPanel5.BorderLeft = System.Drawing.Color.Black
        Me.AlteaPanel5.BorderRight = System.Drawing.Color.Black
        Me.AlteaPanel5.BorderTop = System.Drawing.Color.Black
        Me.AlteaPanel5.Controls.Add(Me.ChkSum)
        Me.AlteaPanel5.Controls.Add(Me.OptLed)
        Me.AlteaPanel5.Controls.Add(Me.OptBill)
        Me.AlteaPanel5.Controls.Add(Me.ChkUnadj)
        Me.AlteaPanel5.Controls.Add(Me.Txtnod)
        Me.AlteaPanel5.Controls.Add(Me.Label2)
        Me.AlteaPanel5.Controls.Add(Me.LblBc)
        Me.AlteaPanel5.Controls.Add(Me.txtBc)
        Me.AlteaPanel5.Controls.Add(Me.lblbr)
        Me.AlteaPanel5.Controls.Add(Me.MskDtt)
        Me.AlteaPanel5.Controls.Add(Me.Label1)
        Me.AlteaPanel5.Controls.Add(Me.lblaccountmaster)
        Me.AlteaPanel5.LinearGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.AlteaPanel5.Location = New System.Drawing.Point(-1, 2)
        Me.AlteaPanel5.Name = "AlteaPanel5"
        Me.AlteaPanel5.Size = New System.Drawing.Size(1267, 52)
        Me.AlteaPanel5.TabIndex = 0
        '
        'OptLed
        '
        Me.OptLed.AutoSize = True
        Me.OptLed.BackColor = System.Drawing.Color.Transparent
        Me.OptLed.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptLed.ForeColor = System.Drawing.Color.White
        Me.OptLed.Location = New System.Drawing.Point(627, 14)
        Me.OptLed.Name = "OptLed"
        Me.OptLed.Size = New System.Drawing.Size(103, 21)
        Me.OptLed.TabIndex = 101
        Me.OptLed.Text = "From Ledger"
        Me.OptLed.UseVisualStyleBackColor = False
        '
        'OptBill
        '
        Me.OptBill.AutoSize = True
        Me.OptBill.BackColor = System.Drawing.Color.Transparent
        Me.OptBill.Checked = True
        Me.OptBill.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptBill.ForeColor = System.Drawing.Color.White
        Me.OptBill.Location = New System.Drawing.Point(528, 14)
        Me.OptBill.Name = "OptBill"
        Me.OptBill.Size = New System.Drawing.Size(85, 21)
        Me.OptBill.TabIndex = 100
        Me.OptBill.TabStop = True
        Me.OptBill.Text = "From Bills"
        Me.OptBill.UseVisualStyleBackColor = False
        '
        'ChkUnadj
        '
        Me.ChkUnadj.AutoSize = True
        Me.ChkUnadj.BackColor = System.Drawing.Color.Transparent
        Me.ChkUnadj.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkUnadj.ForeColor = System.Drawing.Color.White
        Me.ChkUnadj.Location = New System.Drawing.Point(409, 14)
        Me.ChkUnadj.Name = "ChkUnadj"
        Me.ChkUnadj.Size = New System.Drawing.Size(96, 21)
        Me.ChkUnadj.TabIndex = 99
        Me.ChkUnadj.Text = "Unadjusted"
        Me.ChkUnadj.UseVisualStyleBackColor = False
        '
        'Txtnod
        '
        Me.Txtnod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtnod.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtnod.Location = New System.Drawing.Point(336, 15)
        Me.Txtnod.MaxLength = 3
        Me.Txtnod.Name = "Txtnod"
        Me.Txtnod.Size = New System.Drawing.Size(67, 23)
        Me.Txtnod.TabIndex = 97
        Me.Txtnod.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(289, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 17)
        Me.Label2.TabIndex = 98
        Me.Label2.Text = "Days"
        '
        'LblBc
        '
        Me.LblBc.BackColor = System.Drawing.Color.AliceBlue
        Me.LblBc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblBc.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBc.Location = New System.Drawing.Point(986, 11)
        Me.LblBc.Name = "LblBc"
        Me.LblBc.Size = New System.Drawing.Size(218, 23)
        Me.LblBc.TabIndex = 95
        Me.LblBc.Visible = False
        '
        'txtBc
        '
        Me.txtBc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBc.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBc.Location = New System.Drawing.Point(915, 11)
        Me.txtBc.MaxLength = 3
        Me.txtBc.Name = "txtBc"
        Me.txtBc.Size = New System.Drawing.Size(67, 23)
        Me.txtBc.TabIndex = 3
        Me.txtBc.TabStop = False
        Me.txtBc.Visible = False
        '
        'lblbr
        '
        Me.lblbr.AutoSize = True
        Me.lblbr.BackColor = System.Drawing.Color.Transparent
        Me.lblbr.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblbr.ForeColor = System.Drawing.Color.White
        Me.lblbr.Location = New System.Drawing.Point(848, 14)
        Me.lblbr.Name = "lblbr"
        Me.lblbr.Size = New System.Drawing.Size(53, 17)
        Me.lblbr.TabIndex = 96
        Me.lblbr.Text = "Branch:"
        Me.lblbr.Visible = False
        '
        'MskDtt
        '
        Me.MskDtt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.MskDtt.Location = New System.Drawing.Point(182, 15)
        Me.MskDtt.Name = "MskDtt"
        Me.MskDtt.Size = New System.Drawing.Size(98, 20)
        Me.MskDtt.TabIndex = 2
        Me.MskDtt.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(127, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 19)
        Me.Label1.TabIndex = 93
        Me.Label1.Text = "As On"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblaccountmaster
        '
        Me.lblaccountmaster.AutoSize = True
        Me.lblaccountmaster.BackColor = System.Drawing.Color.Transparent
        Me.lblaccountmaster.Font = New System.Drawing.Font("Calibri", 15.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblaccountmaster.ForeColor = System.Drawing.Color.White
        Me.lblaccountmaster.Location = New System.Drawing.Point(9, 13)
        Me.lblaccountmaster.Name = "lblaccountmaster"
        Me.lblaccountmaster.Size = New System.Drawing.Size(134, 24)
        Me.lblaccountmaster.TabIndex = 49
        Me.lblaccountmaster.Text = "A/c Receivable"
        Me.lblaccountmaster.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmdExcel
        '
        Me.CmdExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdExcel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdExcel.ForeColor = System.Drawing.Color.White
        Me.CmdExcel.Image = CType(resources.GetObject("CmdExcel.Image"), System.Drawing.Image)
        Me.CmdExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdExcel.Location = New System.Drawing.Point(914, 57)
        Me.CmdExcel.Name = "CmdExcel"
        Me.CmdExcel.Size = New System.Drawing.Size(71, 29)
        Me.CmdExcel.TabIndex = 5
        Me.CmdExcel.Text = " Excel"
        Me.CmdExcel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdExcel.UseVisualStyleBackColor = False
        '
        'CmdDown
        '
        Me.CmdDown.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdDown.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdDown.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdDown.ForeColor = System.Drawing.Color.White
        Me.CmdDown.Image = CType(resources.GetObject("CmdDown.Image"), System.Drawing.Image)
        Me.CmdDown.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdDown.Location = New System.Drawing.Point(837, 57)
        Me.CmdDown.Name = "CmdDown"
        Me.CmdDown.Size = New System.Drawing.Size(71, 29)
        Me.CmdDown.TabIndex = 4
        Me.CmdDown.Text = "OK"
        Me.CmdDown.UseVisualStyleBackColor = False
        '
        'CmdClose
        '
        Me.CmdClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdClose.CausesValidation = False
        Me.CmdClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdClose.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ForeColor = System.Drawing.Color.White
        Me.CmdClose.Image = CType(resources.GetObject("CmdClose.Image"), System.Drawing.Image)
        Me.CmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdClose.Location = New System.Drawing.Point(1132, 58)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(71, 29)
        Me.CmdClose.TabIndex = 6
        Me.CmdClose.Text = "Close"
        Me.CmdClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdClose.UseVisualStyleBackColor = False
        '
        'BtnPrint
        '
        Me.BtnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnPrint.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPrint.ForeColor = System.Drawing.Color.White
        Me.BtnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrint.Location = New System.Drawing.Point(991, 57)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(71, 29)
        Me.BtnPrint.TabIndex = 112
        Me.BtnPrint.Text = "Print"
        Me.BtnPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnPrint.UseVisualStyleBackColor = False
        '
        'LblRep
        '
        Me.LblRep.BackColor = System.Drawing.Color.AliceBlue
        Me.LblRep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblRep.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRep.Location = New System.Drawing.Point(711, 60)
        Me.LblRep.Name = "LblRep"
        Me.LblRep.Size = New System.Drawing.Size(121, 23)
        Me.LblRep.TabIndex = 114
        '
        'TxtRep
        '
        Me.TxtRep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRep.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRep.Location = New System.Drawing.Point(638, 60)
        Me.TxtRep.MaxLength = 0
        Me.TxtRep.Name = "TxtRep"
        Me.TxtRep.Size = New System.Drawing.Size(67, 23)
        Me.TxtRep.TabIndex = 4
        Me.TxtRep.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(593, 63)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 17)
        Me.Label4.TabIndex = 115
        Me.Label4.Text = "Rep:"
        '
        'CmdSend
        '
        Me.CmdSend.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdSend.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSend.ForeColor = System.Drawing.Color.White
        Me.CmdSend.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdSend.Location = New System.Drawing.Point(1068, 57)
        Me.CmdSend.Name = "CmdSend"
        Me.CmdSend.Size = New System.Drawing.Size(71, 29)
        Me.CmdSend.TabIndex = 274
        Me.CmdSend.Text = "Mail"
        Me.CmdSend.UseVisualStyleBackColor = False
        '
        'Txtsrch
        '
        Me.Txtsrch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtsrch.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtsrch.Location = New System.Drawing.Point(526, 264)
        Me.Txtsrch.MaxLength = 0
        Me.Txtsrch.Name = "Txtsrch"
        Me.Txtsrch.Size = New System.Drawing.Size(214, 23)
        Me.Txtsrch.TabIndex = 275
        Me.Txtsrch.TabStop = False
        Me.Txtsrch.Visible = False
        '
        'ChkSum
        '
        Me.ChkSum.AutoSize = True
        Me.ChkSum.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkSum.ForeColor = System.Drawing.Color.White
        Me.ChkSum.Location = New System.Drawing.Point(756, 14)
        Me.ChkSum.Name = "ChkSum"
        Me.ChkSum.Size = New System.Drawing.Size(86, 21)
        Me.ChkSum.TabIndex = 102
        Me.ChkSum.Text = "Summary"
        Me.ChkSum.UseVisualStyleBackColor = True
        '
        'OUT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1267, 551)
        Me.Controls.Add(Me.Txtsrch)
        Me.Controls.Add(Me.CmdSend)
        Me.Controls.Add(Me.LblRep)
        Me.Controls.Add(Me.TxtRep)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.RptView)
        Me.Controls.Add(Me.LblAcnm)
        Me.Controls.Add(Me.TxtCode)
        Me.Controls.Add(Me.AlteaPanel5)
        Me.Controls.Add(Me.CmdExcel)
        Me.Controls.Add(Me.LblError)
        Me.Controls.Add(Me.LblWait)
        Me.Controls.Add(Me.CmdDown)
        Me.Controls.Add(Me.CmdClose)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "OUT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Outstanding Statement"
        CType(Me.ErrMsg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RptView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AlteaPanel5.ResumeLayout(False)
        Me.AlteaPanel5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CmdDown As System.Windows.Forms.Button
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents LblWait As System.Windows.Forms.Label
    Friend WithEvents ErrMsg As System.Windows.Forms.ErrorProvider
    Friend WithEvents LblError As System.Windows.Forms.Label
    Friend WithEvents DbService1 As DBService.DBService
    Friend WithEvents CmdExcel As System.Windows.Forms.Button
    Friend WithEvents AlteaPanel5 As AlteaPanel
    Friend WithEvents lblaccountmaster As System.Windows.Forms.Label
    Friend WithEvents MskDtt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblBc As System.Windows.Forms.Label
    Friend WithEvents txtBc As System.Windows.Forms.TextBox
    Friend WithEvents lblbr As System.Windows.Forms.Label
    Friend WithEvents LblAcnm As System.Windows.Forms.Label
    Friend WithEvents TxtCode As System.Windows.Forms.TextBox
    Friend WithEvents RptView As System.Windows.Forms.DataGridView
    Friend WithEvents ChkUnadj As System.Windows.Forms.CheckBox
    Friend WithEvents Txtnod As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents OptLed As System.Windows.Forms.RadioButton
    Friend WithEvents OptBill As System.Windows.Forms.RadioButton
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents LblRep As System.Windows.Forms.Label
    Friend WithEvents TxtRep As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CmdSend As System.Windows.Forms.Button
    Friend WithEvents Txtsrch As System.Windows.Forms.TextBox
    Friend WithEvents ChkSum As System.Windows.Forms.CheckBox
End Class
End Namespace
