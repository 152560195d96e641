Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Brmas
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
        Me.AlteaPanel2 = New allaNia.AlteaPanel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Cmbcashier = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.CmbPaytype = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.CmbAutoskip = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.LblBunit = New System.Windows.Forms.TextBox()
        Me.TxtBunit = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.CmbSession = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.ChkStore = New System.Windows.Forms.CheckBox()
        Me.ChkBillPrint = New System.Windows.Forms.CheckBox()
        Me.CmbAutoDate = New System.Windows.Forms.ComboBox()
        Me.Label149 = New System.Windows.Forms.Label()
        Me.CmbRshift = New System.Windows.Forms.ComboBox()
        Me.LblShift = New System.Windows.Forms.Label()
        Me.dtprundate = New System.Windows.Forms.DateTimePicker()
        Me.dtpclsdate = New System.Windows.Forms.DateTimePicker()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.CmbShift = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtBank = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtTerms = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtdlb3 = New System.Windows.Forms.TextBox()
        Me.txtbformat = New System.Windows.Forms.TextBox()
        Me.txtGSTN = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtprefx = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtprv = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtadj = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtSretNo = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtcredit = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtdebt = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtgrv = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txttfrbill = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtperf = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtinvbill = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtcredtbill = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtphone = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtadd4 = New System.Windows.Forms.TextBox()
        Me.txtADD3 = New System.Windows.Forms.TextBox()
        Me.Txtaddress2 = New System.Windows.Forms.TextBox()
        Me.txtaddress1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnexit = New System.Windows.Forms.Button()
        Me.Btnsave = New System.Windows.Forms.Button()
        Me.txtname = New System.Windows.Forms.TextBox()
        Me.txttfrGrn = New System.Windows.Forms.TextBox()
        Me.txtcode = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TxtDist = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TxtState = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TxtPin = New System.Windows.Forms.TextBox()
        Me.TxtRegNo = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TxtEmail = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.AlteaPanel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'AlteaPanel2
        '
        Me.AlteaPanel2.BackColor = System.Drawing.Color.White
        Me.AlteaPanel2.BackColor2 = System.Drawing.Color.White
        Me.AlteaPanel2.BorderBottom = System.Drawing.Color.Black
        Me.AlteaPanel2.BorderLeft = System.Drawing.Color.Black
        Me.AlteaPanel2.BorderRight = System.Drawing.Color.Goldenrod
        Me.AlteaPanel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.AlteaPanel2.BorderTop = System.Drawing.Color.Black
        Me.AlteaPanel2.Controls.Add(Me.GroupBox1)
        Me.AlteaPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AlteaPanel2.LinearGradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.AlteaPanel2.Location = New System.Drawing.Point(0, 0)
        Me.AlteaPanel2.Name = "AlteaPanel2"
        Me.AlteaPanel2.Size = New System.Drawing.Size(1007, 523)
        Me.AlteaPanel2.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.TxtEmail)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.TxtRegNo)
        Me.GroupBox1.Controls.Add(Me.Label35)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.TxtPin)
        Me.GroupBox1.Controls.Add(Me.Label33)
        Me.GroupBox1.Controls.Add(Me.TxtState)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.TxtDist)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.Cmbcashier)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.CmbPaytype)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.CmbAutoskip)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.LblBunit)
        Me.GroupBox1.Controls.Add(Me.TxtBunit)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.CmbSession)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.ChkStore)
        Me.GroupBox1.Controls.Add(Me.ChkBillPrint)
        Me.GroupBox1.Controls.Add(Me.CmbAutoDate)
        Me.GroupBox1.Controls.Add(Me.Label149)
        Me.GroupBox1.Controls.Add(Me.CmbRshift)
        Me.GroupBox1.Controls.Add(Me.LblShift)
        Me.GroupBox1.Controls.Add(Me.dtprundate)
        Me.GroupBox1.Controls.Add(Me.dtpclsdate)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.CmbShift)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.TxtBank)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.TxtTerms)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.txtdlb3)
        Me.GroupBox1.Controls.Add(Me.txtbformat)
        Me.GroupBox1.Controls.Add(Me.txtGSTN)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.txtprefx)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.txtprv)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.txtadj)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txtSretNo)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txtcredit)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.txtdebt)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtgrv)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txttfrbill)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtperf)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtinvbill)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtcredtbill)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtphone)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtadd4)
        Me.GroupBox1.Controls.Add(Me.txtADD3)
        Me.GroupBox1.Controls.Add(Me.Txtaddress2)
        Me.GroupBox1.Controls.Add(Me.txtaddress1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.txtname)
        Me.GroupBox1.Controls.Add(Me.txttfrGrn)
        Me.GroupBox1.Controls.Add(Me.txtcode)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(982, 514)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Cmbcashier
        '
        Me.Cmbcashier.BackColor = System.Drawing.Color.White
        Me.Cmbcashier.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmbcashier.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Cmbcashier.FormattingEnabled = True
        Me.Cmbcashier.Items.AddRange(New Object() {"No", "Yes"})
        Me.Cmbcashier.Location = New System.Drawing.Point(410, 417)
        Me.Cmbcashier.Name = "Cmbcashier"
        Me.Cmbcashier.Size = New System.Drawing.Size(99, 23)
        Me.Cmbcashier.TabIndex = 56
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(297, 422)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(81, 15)
        Me.Label28.TabIndex = 228
        Me.Label28.Text = "Biller/Cashier"
        '
        'CmbPaytype
        '
        Me.CmbPaytype.BackColor = System.Drawing.Color.White
        Me.CmbPaytype.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbPaytype.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CmbPaytype.FormattingEnabled = True
        Me.CmbPaytype.Items.AddRange(New Object() {"Credit", "Cash"})
        Me.CmbPaytype.Location = New System.Drawing.Point(410, 385)
        Me.CmbPaytype.Name = "CmbPaytype"
        Me.CmbPaytype.Size = New System.Drawing.Size(99, 23)
        Me.CmbPaytype.TabIndex = 54
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(297, 390)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(76, 15)
        Me.Label27.TabIndex = 226
        Me.Label27.Text = "Default Type"
        '
        'CmbAutoskip
        '
        Me.CmbAutoskip.BackColor = System.Drawing.Color.White
        Me.CmbAutoskip.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbAutoskip.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CmbAutoskip.FormattingEnabled = True
        Me.CmbAutoskip.Items.AddRange(New Object() {"No", "Yes"})
        Me.CmbAutoskip.Location = New System.Drawing.Point(410, 356)
        Me.CmbAutoskip.Name = "CmbAutoskip"
        Me.CmbAutoskip.Size = New System.Drawing.Size(99, 23)
        Me.CmbAutoskip.TabIndex = 52
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(297, 361)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(107, 15)
        Me.Label26.TabIndex = 224
        Me.Label26.Text = "Auto Skip in Billing"
        '
        'LblBunit
        '
        Me.LblBunit.Location = New System.Drawing.Point(310, 14)
        Me.LblBunit.MaxLength = 100
        Me.LblBunit.Name = "LblBunit"
        Me.LblBunit.ReadOnly = True
        Me.LblBunit.Size = New System.Drawing.Size(136, 20)
        Me.LblBunit.TabIndex = 222
        Me.LblBunit.TabStop = False
        '
        'TxtBunit
        '
        Me.TxtBunit.Location = New System.Drawing.Point(263, 14)
        Me.TxtBunit.MaxLength = 3
        Me.TxtBunit.Name = "TxtBunit"
        Me.TxtBunit.Size = New System.Drawing.Size(41, 20)
        Me.TxtBunit.TabIndex = 1
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(221, 17)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(40, 17)
        Me.Label25.TabIndex = 221
        Me.Label25.Text = "BUnit"
        '
        'CmbSession
        '
        Me.CmbSession.BackColor = System.Drawing.Color.White
        Me.CmbSession.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbSession.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CmbSession.FormattingEnabled = True
        Me.CmbSession.Items.AddRange(New Object() {"No", "Yes"})
        Me.CmbSession.Location = New System.Drawing.Point(410, 327)
        Me.CmbSession.Name = "CmbSession"
        Me.CmbSession.Size = New System.Drawing.Size(99, 23)
        Me.CmbSession.TabIndex = 50
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(297, 332)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(93, 15)
        Me.Label24.TabIndex = 219
        Me.Label24.Text = "Session Enabled"
        '
        'ChkStore
        '
        Me.ChkStore.AutoSize = True
        Me.ChkStore.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkStore.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkStore.Location = New System.Drawing.Point(453, 17)
        Me.ChkStore.Name = "ChkStore"
        Me.ChkStore.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkStore.Size = New System.Drawing.Size(56, 19)
        Me.ChkStore.TabIndex = 217
        Me.ChkStore.Text = "Store"
        Me.ChkStore.UseVisualStyleBackColor = True
        '
        'ChkBillPrint
        '
        Me.ChkBillPrint.AutoSize = True
        Me.ChkBillPrint.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkBillPrint.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkBillPrint.Location = New System.Drawing.Point(410, 447)
        Me.ChkBillPrint.Name = "ChkBillPrint"
        Me.ChkBillPrint.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkBillPrint.Size = New System.Drawing.Size(136, 19)
        Me.ChkBillPrint.TabIndex = 58
        Me.ChkBillPrint.Text = "Bill Print Default Yes"
        Me.ChkBillPrint.UseVisualStyleBackColor = True
        '
        'CmbAutoDate
        '
        Me.CmbAutoDate.BackColor = System.Drawing.Color.White
        Me.CmbAutoDate.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbAutoDate.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CmbAutoDate.FormattingEnabled = True
        Me.CmbAutoDate.Items.AddRange(New Object() {"Yes", "No", "Shiftwise"})
        Me.CmbAutoDate.Location = New System.Drawing.Point(410, 298)
        Me.CmbAutoDate.Name = "CmbAutoDate"
        Me.CmbAutoDate.Size = New System.Drawing.Size(99, 23)
        Me.CmbAutoDate.TabIndex = 48
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label149.Location = New System.Drawing.Point(297, 299)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(63, 15)
        Me.Label149.TabIndex = 215
        Me.Label149.Text = "Auto Date"
        '
        'CmbRshift
        '
        Me.CmbRshift.BackColor = System.Drawing.Color.White
        Me.CmbRshift.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbRshift.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbRshift.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CmbRshift.FormattingEnabled = True
        Me.CmbRshift.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.CmbRshift.Location = New System.Drawing.Point(410, 263)
        Me.CmbRshift.Name = "CmbRshift"
        Me.CmbRshift.Size = New System.Drawing.Size(99, 23)
        Me.CmbRshift.TabIndex = 46
        '
        'LblShift
        '
        Me.LblShift.AutoSize = True
        Me.LblShift.BackColor = System.Drawing.Color.Transparent
        Me.LblShift.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblShift.ForeColor = System.Drawing.Color.Black
        Me.LblShift.Location = New System.Drawing.Point(297, 271)
        Me.LblShift.Name = "LblShift"
        Me.LblShift.Size = New System.Drawing.Size(78, 15)
        Me.LblShift.TabIndex = 213
        Me.LblShift.Text = "Running Shift"
        '
        'dtprundate
        '
        Me.dtprundate.CalendarForeColor = System.Drawing.Color.MidnightBlue
        Me.dtprundate.CalendarTitleForeColor = System.Drawing.Color.MidnightBlue
        Me.dtprundate.CalendarTrailingForeColor = System.Drawing.Color.MidnightBlue
        Me.dtprundate.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtprundate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtprundate.Location = New System.Drawing.Point(410, 233)
        Me.dtprundate.Name = "dtprundate"
        Me.dtprundate.Size = New System.Drawing.Size(99, 23)
        Me.dtprundate.TabIndex = 44
        '
        'dtpclsdate
        '
        Me.dtpclsdate.CalendarForeColor = System.Drawing.Color.MidnightBlue
        Me.dtpclsdate.CalendarTitleForeColor = System.Drawing.Color.MidnightBlue
        Me.dtpclsdate.CalendarTrailingForeColor = System.Drawing.Color.MidnightBlue
        Me.dtpclsdate.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpclsdate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpclsdate.Location = New System.Drawing.Point(410, 210)
        Me.dtpclsdate.Name = "dtpclsdate"
        Me.dtpclsdate.Size = New System.Drawing.Size(99, 23)
        Me.dtpclsdate.TabIndex = 42
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(297, 239)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(80, 15)
        Me.Label22.TabIndex = 211
        Me.Label22.Text = "Running Date"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(297, 214)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(93, 15)
        Me.Label23.TabIndex = 210
        Me.Label23.Text = "Last CLose Date"
        '
        'CmbShift
        '
        Me.CmbShift.BackColor = System.Drawing.Color.White
        Me.CmbShift.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbShift.ForeColor = System.Drawing.Color.MidnightBlue
        Me.CmbShift.FormattingEnabled = True
        Me.CmbShift.Items.AddRange(New Object() {"No", "Yes"})
        Me.CmbShift.Location = New System.Drawing.Point(410, 181)
        Me.CmbShift.Name = "CmbShift"
        Me.CmbShift.Size = New System.Drawing.Size(99, 23)
        Me.CmbShift.TabIndex = 40
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(297, 186)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(77, 15)
        Me.Label37.TabIndex = 207
        Me.Label37.Text = "Shift Enabled"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(637, 324)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(85, 17)
        Me.Label18.TabIndex = 96
        Me.Label18.Text = "Bank Account"
        '
        'TxtBank
        '
        Me.TxtBank.Location = New System.Drawing.Point(640, 344)
        Me.TxtBank.MaxLength = 500
        Me.TxtBank.Multiline = True
        Me.TxtBank.Name = "TxtBank"
        Me.TxtBank.Size = New System.Drawing.Size(336, 112)
        Me.TxtBank.TabIndex = 95
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(637, 179)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(106, 17)
        Me.Label21.TabIndex = 94
        Me.Label21.Text = "Terms & Conditions"
        '
        'TxtTerms
        '
        Me.TxtTerms.Location = New System.Drawing.Point(640, 209)
        Me.TxtTerms.MaxLength = 500
        Me.TxtTerms.Multiline = True
        Me.TxtTerms.Name = "TxtTerms"
        Me.TxtTerms.Size = New System.Drawing.Size(336, 112)
        Me.TxtTerms.TabIndex = 93
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Calibri", 10.0!)
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(62, 515)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(77, 17)
        Me.Label17.TabIndex = 92
        Me.Label17.Text = "D.L Bill No.1"
        Me.Label17.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Calibri", 10.0!)
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(345, 491)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(69, 17)
        Me.Label20.TabIndex = 91
        Me.Label20.Text = "Bill Format"
        '
        'txtdlb3
        '
        Me.txtdlb3.Location = New System.Drawing.Point(145, 514)
        Me.txtdlb3.MaxLength = 30
        Me.txtdlb3.Name = "txtdlb3"
        Me.txtdlb3.Size = New System.Drawing.Size(133, 20)
        Me.txtdlb3.TabIndex = 21
        Me.txtdlb3.Visible = False
        '
        'txtbformat
        '
        Me.txtbformat.Location = New System.Drawing.Point(416, 490)
        Me.txtbformat.MaxLength = 100
        Me.txtbformat.Name = "txtbformat"
        Me.txtbformat.Size = New System.Drawing.Size(219, 20)
        Me.txtbformat.TabIndex = 60
        '
        'txtGSTN
        '
        Me.txtGSTN.Location = New System.Drawing.Point(145, 466)
        Me.txtGSTN.MaxLength = 30
        Me.txtGSTN.Name = "txtGSTN"
        Me.txtGSTN.Size = New System.Drawing.Size(278, 20)
        Me.txtGSTN.TabIndex = 36
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Calibri", 10.0!)
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(11, 467)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(39, 17)
        Me.Label19.TabIndex = 85
        Me.Label19.Text = "GSTN"
        '
        'txtprefx
        '
        Me.txtprefx.Location = New System.Drawing.Point(145, 442)
        Me.txtprefx.MaxLength = 10
        Me.txtprefx.Name = "txtprefx"
        Me.txtprefx.Size = New System.Drawing.Size(133, 20)
        Me.txtprefx.TabIndex = 34
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Calibri", 10.0!)
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(11, 443)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(40, 17)
        Me.Label16.TabIndex = 83
        Me.Label16.Text = "Prefix"
        '
        'txtprv
        '
        Me.txtprv.Location = New System.Drawing.Point(145, 418)
        Me.txtprv.Name = "txtprv"
        Me.txtprv.Size = New System.Drawing.Size(133, 20)
        Me.txtprv.TabIndex = 32
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Calibri", 10.0!)
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(11, 419)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(124, 17)
        Me.Label15.TabIndex = 81
        Me.Label15.Text = "Purchase Return No."
        '
        'txtadj
        '
        Me.txtadj.Location = New System.Drawing.Point(145, 394)
        Me.txtadj.Name = "txtadj"
        Me.txtadj.Size = New System.Drawing.Size(133, 20)
        Me.txtadj.TabIndex = 30
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Calibri", 10.0!)
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(11, 395)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(49, 17)
        Me.Label14.TabIndex = 79
        Me.Label14.Text = "Adj. No"
        '
        'txtSretNo
        '
        Me.txtSretNo.Location = New System.Drawing.Point(145, 370)
        Me.txtSretNo.Name = "txtSretNo"
        Me.txtSretNo.Size = New System.Drawing.Size(133, 20)
        Me.txtSretNo.TabIndex = 28
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Calibri", 10.0!)
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(11, 370)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(101, 17)
        Me.Label12.TabIndex = 77
        Me.Label12.Text = "Sales Return No."
        '
        'txtcredit
        '
        Me.txtcredit.Location = New System.Drawing.Point(145, 346)
        Me.txtcredit.Name = "txtcredit"
        Me.txtcredit.Size = New System.Drawing.Size(133, 20)
        Me.txtcredit.TabIndex = 26
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Calibri", 10.0!)
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(11, 346)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(96, 17)
        Me.Label11.TabIndex = 75
        Me.Label11.Text = "Credit Note No."
        '
        'txtdebt
        '
        Me.txtdebt.Location = New System.Drawing.Point(145, 322)
        Me.txtdebt.Name = "txtdebt"
        Me.txtdebt.Size = New System.Drawing.Size(133, 20)
        Me.txtdebt.TabIndex = 24
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Calibri", 10.0!)
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(11, 322)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(93, 17)
        Me.Label10.TabIndex = 73
        Me.Label10.Text = "Debit Note No."
        '
        'txtgrv
        '
        Me.txtgrv.Location = New System.Drawing.Point(145, 298)
        Me.txtgrv.Name = "txtgrv"
        Me.txtgrv.Size = New System.Drawing.Size(133, 20)
        Me.txtgrv.TabIndex = 22
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Calibri", 10.0!)
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(11, 298)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 17)
        Me.Label9.TabIndex = 71
        Me.Label9.Text = "G.R No."
        '
        'txttfrbill
        '
        Me.txttfrbill.Location = New System.Drawing.Point(145, 274)
        Me.txttfrbill.Name = "txttfrbill"
        Me.txttfrbill.Size = New System.Drawing.Size(133, 20)
        Me.txttfrbill.TabIndex = 20
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Calibri", 10.0!)
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(11, 274)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(128, 17)
        Me.Label7.TabIndex = 69
        Me.Label7.Text = "Transfer Sales Bill No."
        '
        'txtperf
        '
        Me.txtperf.Location = New System.Drawing.Point(145, 250)
        Me.txtperf.Name = "txtperf"
        Me.txtperf.Size = New System.Drawing.Size(133, 20)
        Me.txtperf.TabIndex = 18
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Calibri", 10.0!)
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(11, 250)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 17)
        Me.Label6.TabIndex = 67
        Me.Label6.Text = "Quote. No."
        '
        'txtinvbill
        '
        Me.txtinvbill.Location = New System.Drawing.Point(145, 226)
        Me.txtinvbill.Name = "txtinvbill"
        Me.txtinvbill.Size = New System.Drawing.Size(133, 20)
        Me.txtinvbill.TabIndex = 16
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Calibri", 10.0!)
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(11, 226)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 17)
        Me.Label5.TabIndex = 65
        Me.Label5.Text = "Export Bill No."
        '
        'txtcredtbill
        '
        Me.txtcredtbill.Location = New System.Drawing.Point(145, 202)
        Me.txtcredtbill.Name = "txtcredtbill"
        Me.txtcredtbill.Size = New System.Drawing.Size(133, 20)
        Me.txtcredtbill.TabIndex = 14
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Calibri", 10.0!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(11, 202)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 17)
        Me.Label3.TabIndex = 63
        Me.Label3.Text = "Sales Bill No."
        '
        'txtphone
        '
        Me.txtphone.Location = New System.Drawing.Point(145, 155)
        Me.txtphone.MaxLength = 100
        Me.txtphone.Name = "txtphone"
        Me.txtphone.Size = New System.Drawing.Size(366, 20)
        Me.txtphone.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Calibri", 10.0!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(11, 156)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 17)
        Me.Label2.TabIndex = 62
        Me.Label2.Text = "Phone"
        '
        'txtadd4
        '
        Me.txtadd4.Location = New System.Drawing.Point(145, 90)
        Me.txtadd4.MaxLength = 50
        Me.txtadd4.Name = "txtadd4"
        Me.txtadd4.Size = New System.Drawing.Size(366, 20)
        Me.txtadd4.TabIndex = 5
        '
        'txtADD3
        '
        Me.txtADD3.Location = New System.Drawing.Point(605, 63)
        Me.txtADD3.MaxLength = 50
        Me.txtADD3.Name = "txtADD3"
        Me.txtADD3.Size = New System.Drawing.Size(366, 20)
        Me.txtADD3.TabIndex = 4
        '
        'Txtaddress2
        '
        Me.Txtaddress2.Location = New System.Drawing.Point(145, 66)
        Me.Txtaddress2.MaxLength = 50
        Me.Txtaddress2.Name = "Txtaddress2"
        Me.Txtaddress2.Size = New System.Drawing.Size(366, 20)
        Me.Txtaddress2.TabIndex = 3
        '
        'txtaddress1
        '
        Me.txtaddress1.Location = New System.Drawing.Point(605, 40)
        Me.txtaddress1.MaxLength = 50
        Me.txtaddress1.Name = "txtaddress1"
        Me.txtaddress1.Size = New System.Drawing.Size(366, 20)
        Me.txtaddress1.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Calibri", 10.0!)
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(524, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 17)
        Me.Label4.TabIndex = 59
        Me.Label4.Text = "Address-1"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnexit)
        Me.GroupBox4.Controls.Add(Me.Btnsave)
        Me.GroupBox4.Location = New System.Drawing.Point(648, 458)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(241, 51)
        Me.GroupBox4.TabIndex = 22
        Me.GroupBox4.TabStop = False
        '
        'btnexit
        '
        Me.btnexit.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnexit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnexit.Location = New System.Drawing.Point(126, 6)
        Me.btnexit.Name = "btnexit"
        Me.btnexit.Size = New System.Drawing.Size(110, 45)
        Me.btnexit.TabIndex = 102
        Me.btnexit.TabStop = False
        Me.btnexit.Text = "Exit"
        Me.btnexit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnexit.UseVisualStyleBackColor = True
        '
        'Btnsave
        '
        Me.Btnsave.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Btnsave.Image = My.Resources.Resources.save
        Me.Btnsave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btnsave.Location = New System.Drawing.Point(10, 6)
        Me.Btnsave.Name = "Btnsave"
        Me.Btnsave.Size = New System.Drawing.Size(110, 45)
        Me.Btnsave.TabIndex = 100
        Me.Btnsave.Text = "Save"
        Me.Btnsave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btnsave.UseVisualStyleBackColor = True
        '
        'txtname
        '
        Me.txtname.Location = New System.Drawing.Point(145, 40)
        Me.txtname.MaxLength = 50
        Me.txtname.Name = "txtname"
        Me.txtname.Size = New System.Drawing.Size(366, 20)
        Me.txtname.TabIndex = 1
        '
        'txttfrGrn
        '
        Me.txttfrGrn.Location = New System.Drawing.Point(145, 178)
        Me.txttfrGrn.Name = "txttfrGrn"
        Me.txttfrGrn.Size = New System.Drawing.Size(133, 20)
        Me.txttfrGrn.TabIndex = 12
        '
        'txtcode
        '
        Me.txtcode.Location = New System.Drawing.Point(145, 17)
        Me.txtcode.MaxLength = 3
        Me.txtcode.Name = "txtcode"
        Me.txtcode.Size = New System.Drawing.Size(67, 20)
        Me.txtcode.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Calibri", 10.0!)
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(11, 43)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(42, 17)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "Name"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Calibri", 10.0!)
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(11, 179)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 17)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Dc.No"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(11, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Code"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Calibri", 10.0!)
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(11, 66)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(63, 17)
        Me.Label29.TabIndex = 229
        Me.Label29.Text = "Address-2"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Calibri", 10.0!)
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(524, 66)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(76, 17)
        Me.Label30.TabIndex = 230
        Me.Label30.Text = "Building No."
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Calibri", 10.0!)
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(11, 93)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(29, 17)
        Me.Label31.TabIndex = 231
        Me.Label31.Text = "City"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Calibri", 10.0!)
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(524, 94)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(49, 17)
        Me.Label32.TabIndex = 233
        Me.Label32.Text = "District"
        '
        'TxtDist
        '
        Me.TxtDist.Location = New System.Drawing.Point(605, 91)
        Me.TxtDist.MaxLength = 25
        Me.TxtDist.Name = "TxtDist"
        Me.TxtDist.Size = New System.Drawing.Size(366, 20)
        Me.TxtDist.TabIndex = 6
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Calibri", 10.0!)
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(11, 119)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(38, 17)
        Me.Label33.TabIndex = 235
        Me.Label33.Text = "State"
        '
        'TxtState
        '
        Me.TxtState.Location = New System.Drawing.Point(145, 116)
        Me.TxtState.MaxLength = 25
        Me.TxtState.Name = "TxtState"
        Me.TxtState.Size = New System.Drawing.Size(366, 20)
        Me.TxtState.TabIndex = 7
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Calibri", 10.0!)
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(524, 122)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(73, 17)
        Me.Label34.TabIndex = 237
        Me.Label34.Text = "Postal Code"
        '
        'TxtPin
        '
        Me.TxtPin.Location = New System.Drawing.Point(605, 119)
        Me.TxtPin.MaxLength = 15
        Me.TxtPin.Name = "TxtPin"
        Me.TxtPin.Size = New System.Drawing.Size(366, 20)
        Me.TxtPin.TabIndex = 8
        '
        'TxtRegNo
        '
        Me.TxtRegNo.Location = New System.Drawing.Point(145, 488)
        Me.TxtRegNo.MaxLength = 25
        Me.TxtRegNo.Name = "TxtRegNo"
        Me.TxtRegNo.Size = New System.Drawing.Size(195, 20)
        Me.TxtRegNo.TabIndex = 38
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Calibri", 10.0!)
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(11, 487)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(88, 17)
        Me.Label35.TabIndex = 239
        Me.Label35.Text = "Trade Reg No."
        '
        'TxtEmail
        '
        Me.TxtEmail.Location = New System.Drawing.Point(612, 153)
        Me.TxtEmail.MaxLength = 100
        Me.TxtEmail.Name = "TxtEmail"
        Me.TxtEmail.Size = New System.Drawing.Size(356, 20)
        Me.TxtEmail.TabIndex = 11
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Calibri", 10.0!)
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(524, 154)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(56, 17)
        Me.Label36.TabIndex = 241
        Me.Label36.Text = "EMail ID"
        '
        'Brmas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1007, 523)
        Me.Controls.Add(Me.AlteaPanel2)
        Me.MaximizeBox = False
        Me.Name = "Brmas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Branch Master"
        Me.AlteaPanel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AlteaPanel2 As allaNia.AlteaPanel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnexit As System.Windows.Forms.Button
    Friend WithEvents Btnsave As System.Windows.Forms.Button
    Friend WithEvents txtname As System.Windows.Forms.TextBox
    Friend WithEvents txttfrGrn As System.Windows.Forms.TextBox
    Friend WithEvents txtcode As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtadd4 As System.Windows.Forms.TextBox
    Friend WithEvents txtADD3 As System.Windows.Forms.TextBox
    Friend WithEvents Txtaddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtaddress1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtphone As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtcredtbill As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtinvbill As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txttfrbill As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtperf As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtgrv As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtadj As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtSretNo As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtcredit As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtdebt As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtdlb3 As System.Windows.Forms.TextBox
    Friend WithEvents txtbformat As System.Windows.Forms.TextBox
    Friend WithEvents txtGSTN As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtprefx As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtprv As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtBank As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtTerms As System.Windows.Forms.TextBox
    Friend WithEvents CmbShift As System.Windows.Forms.ComboBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents dtprundate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpclsdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents CmbRshift As System.Windows.Forms.ComboBox
    Friend WithEvents LblShift As System.Windows.Forms.Label
    Friend WithEvents CmbAutoDate As System.Windows.Forms.ComboBox
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents ChkBillPrint As System.Windows.Forms.CheckBox
    Friend WithEvents ChkStore As System.Windows.Forms.CheckBox
    Friend WithEvents CmbSession As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents LblBunit As System.Windows.Forms.TextBox
    Friend WithEvents TxtBunit As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents CmbAutoskip As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents CmbPaytype As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Cmbcashier As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TxtRegNo As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents TxtPin As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TxtState As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TxtDist As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TxtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
End Class
End Namespace
