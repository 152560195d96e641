Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LoyaltyMas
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
        Me.LblCode = New System.Windows.Forms.Label()
        Me.TxtCode = New System.Windows.Forms.TextBox()
        Me.Lblname = New System.Windows.Forms.Label()
        Me.Txtname = New System.Windows.Forms.TextBox()
        Me.LblMobile = New System.Windows.Forms.Label()
        Me.TxtMobile = New System.Windows.Forms.TextBox()
        Me.LblUid = New System.Windows.Forms.Label()
        Me.TxtUid = New System.Windows.Forms.TextBox()
        Me.LblEmail = New System.Windows.Forms.Label()
        Me.TxtEmail = New System.Windows.Forms.TextBox()
        Me.LblNat = New System.Windows.Forms.Label()
        Me.TxtNat = New System.Windows.Forms.TextBox()
        Me.LblBranch = New System.Windows.Forms.Label()
        Me.TxtBranch = New System.Windows.Forms.TextBox()
        Me.LblLtyp = New System.Windows.Forms.Label()
        Me.TxtLtyp = New System.Windows.Forms.TextBox()
        Me.LblEmpcod = New System.Windows.Forms.Label()
        Me.TxtEmpcod = New System.Windows.Forms.TextBox()
        Me.LblDob = New System.Windows.Forms.Label()
        Me.DtpDob = New System.Windows.Forms.DateTimePicker()
        Me.LblWob = New System.Windows.Forms.Label()
        Me.DtpWob = New System.Windows.Forms.DateTimePicker()
        Me.LblGender = New System.Windows.Forms.Label()
        Me.CmbGender = New System.Windows.Forms.ComboBox()
        Me.LblMstatus = New System.Windows.Forms.Label()
        Me.CmbMstatus = New System.Windows.Forms.ComboBox()
        Me.ChkInactive = New System.Windows.Forms.CheckBox()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.Cmdexit = New System.Windows.Forms.Button()
        Me.DbService1 = New allaNia.DBService.DBService()
        Me.SuspendLayout()
        '
        'LblCode
        '
        Me.LblCode.AutoSize = True
        Me.LblCode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCode.ForeColor = System.Drawing.Color.Black
        Me.LblCode.Location = New System.Drawing.Point(30, 34)
        Me.LblCode.Name = "LblCode"
        Me.LblCode.TabIndex = 0
        Me.LblCode.Text = "Code"
        '
        'TxtCode
        '
        Me.TxtCode.Font = New System.Drawing.Font("Book Antiqua", 10.0!)
        Me.TxtCode.Location = New System.Drawing.Point(170, 30)
        Me.TxtCode.Name = "TxtCode"
        Me.TxtCode.Size = New System.Drawing.Size(130, 24)
        Me.TxtCode.TabIndex = 1
        Me.TxtCode.MaxLength = 15
        '
        'Lblname
        '
        Me.Lblname.AutoSize = True
        Me.Lblname.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblname.ForeColor = System.Drawing.Color.Black
        Me.Lblname.Location = New System.Drawing.Point(30, 68)
        Me.Lblname.Name = "Lblname"
        Me.Lblname.TabIndex = 2
        Me.Lblname.Text = "Name"
        '
        'Txtname
        '
        Me.Txtname.Font = New System.Drawing.Font("Book Antiqua", 10.0!)
        Me.Txtname.Location = New System.Drawing.Point(170, 64)
        Me.Txtname.Name = "Txtname"
        Me.Txtname.Size = New System.Drawing.Size(250, 24)
        Me.Txtname.TabIndex = 3
        Me.Txtname.MaxLength = 50
        '
        'LblMobile
        '
        Me.LblMobile.AutoSize = True
        Me.LblMobile.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMobile.ForeColor = System.Drawing.Color.Black
        Me.LblMobile.Location = New System.Drawing.Point(30, 102)
        Me.LblMobile.Name = "LblMobile"
        Me.LblMobile.TabIndex = 4
        Me.LblMobile.Text = "Mobile"
        '
        'TxtMobile
        '
        Me.TxtMobile.Font = New System.Drawing.Font("Book Antiqua", 10.0!)
        Me.TxtMobile.Location = New System.Drawing.Point(170, 98)
        Me.TxtMobile.Name = "TxtMobile"
        Me.TxtMobile.Size = New System.Drawing.Size(150, 24)
        Me.TxtMobile.TabIndex = 5
        Me.TxtMobile.MaxLength = 15
        '
        'LblUid
        '
        Me.LblUid.AutoSize = True
        Me.LblUid.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUid.ForeColor = System.Drawing.Color.Black
        Me.LblUid.Location = New System.Drawing.Point(30, 136)
        Me.LblUid.Name = "LblUid"
        Me.LblUid.TabIndex = 6
        Me.LblUid.Text = "Card Id"
        '
        'TxtUid
        '
        Me.TxtUid.Font = New System.Drawing.Font("Book Antiqua", 10.0!)
        Me.TxtUid.Location = New System.Drawing.Point(170, 132)
        Me.TxtUid.Name = "TxtUid"
        Me.TxtUid.Size = New System.Drawing.Size(150, 24)
        Me.TxtUid.TabIndex = 7
        Me.TxtUid.MaxLength = 25
        '
        'LblEmail
        '
        Me.LblEmail.AutoSize = True
        Me.LblEmail.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEmail.ForeColor = System.Drawing.Color.Black
        Me.LblEmail.Location = New System.Drawing.Point(30, 170)
        Me.LblEmail.Name = "LblEmail"
        Me.LblEmail.TabIndex = 8
        Me.LblEmail.Text = "Email"
        '
        'TxtEmail
        '
        Me.TxtEmail.Font = New System.Drawing.Font("Book Antiqua", 10.0!)
        Me.TxtEmail.Location = New System.Drawing.Point(170, 166)
        Me.TxtEmail.Name = "TxtEmail"
        Me.TxtEmail.Size = New System.Drawing.Size(250, 24)
        Me.TxtEmail.TabIndex = 9
        '
        'LblNat
        '
        Me.LblNat.AutoSize = True
        Me.LblNat.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNat.ForeColor = System.Drawing.Color.Black
        Me.LblNat.Location = New System.Drawing.Point(30, 204)
        Me.LblNat.Name = "LblNat"
        Me.LblNat.TabIndex = 10
        Me.LblNat.Text = "Nationality"
        '
        'TxtNat
        '
        Me.TxtNat.Font = New System.Drawing.Font("Book Antiqua", 10.0!)
        Me.TxtNat.Location = New System.Drawing.Point(170, 200)
        Me.TxtNat.Name = "TxtNat"
        Me.TxtNat.Size = New System.Drawing.Size(150, 24)
        Me.TxtNat.TabIndex = 11
        '
        'LblBranch
        '
        Me.LblBranch.AutoSize = True
        Me.LblBranch.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBranch.ForeColor = System.Drawing.Color.Black
        Me.LblBranch.Location = New System.Drawing.Point(30, 238)
        Me.LblBranch.Name = "LblBranch"
        Me.LblBranch.TabIndex = 12
        Me.LblBranch.Text = "Branch"
        '
        'TxtBranch
        '
        Me.TxtBranch.Font = New System.Drawing.Font("Book Antiqua", 10.0!)
        Me.TxtBranch.Location = New System.Drawing.Point(170, 234)
        Me.TxtBranch.Name = "TxtBranch"
        Me.TxtBranch.Size = New System.Drawing.Size(60, 24)
        Me.TxtBranch.TabIndex = 13
        '
        'LblLtyp
        '
        Me.LblLtyp.AutoSize = True
        Me.LblLtyp.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLtyp.ForeColor = System.Drawing.Color.Black
        Me.LblLtyp.Location = New System.Drawing.Point(30, 272)
        Me.LblLtyp.Name = "LblLtyp"
        Me.LblLtyp.TabIndex = 14
        Me.LblLtyp.Text = "Loyalty Type"
        '
        'TxtLtyp
        '
        Me.TxtLtyp.Font = New System.Drawing.Font("Book Antiqua", 10.0!)
        Me.TxtLtyp.Location = New System.Drawing.Point(170, 268)
        Me.TxtLtyp.Name = "TxtLtyp"
        Me.TxtLtyp.Size = New System.Drawing.Size(60, 24)
        Me.TxtLtyp.TabIndex = 15
        '
        'LblEmpcod
        '
        Me.LblEmpcod.AutoSize = True
        Me.LblEmpcod.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEmpcod.ForeColor = System.Drawing.Color.Black
        Me.LblEmpcod.Location = New System.Drawing.Point(30, 306)
        Me.LblEmpcod.Name = "LblEmpcod"
        Me.LblEmpcod.TabIndex = 16
        Me.LblEmpcod.Text = "Employee Code"
        '
        'TxtEmpcod
        '
        Me.TxtEmpcod.Font = New System.Drawing.Font("Book Antiqua", 10.0!)
        Me.TxtEmpcod.Location = New System.Drawing.Point(170, 302)
        Me.TxtEmpcod.Name = "TxtEmpcod"
        Me.TxtEmpcod.Size = New System.Drawing.Size(130, 24)
        Me.TxtEmpcod.TabIndex = 17
        '
        'LblDob
        '
        Me.LblDob.AutoSize = True
        Me.LblDob.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDob.ForeColor = System.Drawing.Color.Black
        Me.LblDob.Location = New System.Drawing.Point(30, 340)
        Me.LblDob.Name = "LblDob"
        Me.LblDob.TabIndex = 18
        Me.LblDob.Text = "Date of Birth"
        '
        'DtpDob
        '
        Me.DtpDob.Font = New System.Drawing.Font("Book Antiqua", 10.0!)
        Me.DtpDob.Location = New System.Drawing.Point(170, 336)
        Me.DtpDob.Name = "DtpDob"
        Me.DtpDob.Size = New System.Drawing.Size(130, 24)
        Me.DtpDob.TabIndex = 19
        Me.DtpDob.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpDob.ShowCheckBox = True
        '
        'LblWob
        '
        Me.LblWob.AutoSize = True
        Me.LblWob.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblWob.ForeColor = System.Drawing.Color.Black
        Me.LblWob.Location = New System.Drawing.Point(30, 374)
        Me.LblWob.Name = "LblWob"
        Me.LblWob.TabIndex = 20
        Me.LblWob.Text = "Wedding Date"
        '
        'DtpWob
        '
        Me.DtpWob.Font = New System.Drawing.Font("Book Antiqua", 10.0!)
        Me.DtpWob.Location = New System.Drawing.Point(170, 370)
        Me.DtpWob.Name = "DtpWob"
        Me.DtpWob.Size = New System.Drawing.Size(130, 24)
        Me.DtpWob.TabIndex = 21
        Me.DtpWob.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpWob.ShowCheckBox = True
        '
        'LblGender
        '
        Me.LblGender.AutoSize = True
        Me.LblGender.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblGender.ForeColor = System.Drawing.Color.Black
        Me.LblGender.Location = New System.Drawing.Point(30, 408)
        Me.LblGender.Name = "LblGender"
        Me.LblGender.TabIndex = 22
        Me.LblGender.Text = "Gender"
        '
        'CmbGender
        '
        Me.CmbGender.Font = New System.Drawing.Font("Book Antiqua", 10.0!)
        Me.CmbGender.Location = New System.Drawing.Point(170, 404)
        Me.CmbGender.Name = "CmbGender"
        Me.CmbGender.Size = New System.Drawing.Size(130, 24)
        Me.CmbGender.TabIndex = 23
        Me.CmbGender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbGender.Items.AddRange(New Object() {"Male", "Female"})
        '
        'LblMstatus
        '
        Me.LblMstatus.AutoSize = True
        Me.LblMstatus.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMstatus.ForeColor = System.Drawing.Color.Black
        Me.LblMstatus.Location = New System.Drawing.Point(30, 442)
        Me.LblMstatus.Name = "LblMstatus"
        Me.LblMstatus.TabIndex = 24
        Me.LblMstatus.Text = "Marital Status"
        '
        'CmbMstatus
        '
        Me.CmbMstatus.Font = New System.Drawing.Font("Book Antiqua", 10.0!)
        Me.CmbMstatus.Location = New System.Drawing.Point(170, 438)
        Me.CmbMstatus.Name = "CmbMstatus"
        Me.CmbMstatus.Size = New System.Drawing.Size(130, 24)
        Me.CmbMstatus.TabIndex = 25
        Me.CmbMstatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbMstatus.Items.AddRange(New Object() {"Single", "Married"})
        '
        'ChkInactive
        '
        Me.ChkInactive.Font = New System.Drawing.Font("Book Antiqua", 10.0!)
        Me.ChkInactive.Location = New System.Drawing.Point(30, 472)
        Me.ChkInactive.Name = "ChkInactive"
        Me.ChkInactive.Size = New System.Drawing.Size(120, 24)
        Me.ChkInactive.TabIndex = 26
        Me.ChkInactive.Text = "Inactive"
        '
        'CmdSave
        '
        Me.CmdSave.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSave.Font = New System.Drawing.Font("Book Antiqua", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.CmdSave.ForeColor = System.Drawing.Color.White
        Me.CmdSave.Location = New System.Drawing.Point(170, 516)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(83, 41)
        Me.CmdSave.TabIndex = 27
        Me.CmdSave.Text = "&Save"
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'Cmdexit
        '
        Me.Cmdexit.BackColor = System.Drawing.Color.SteelBlue
        Me.Cmdexit.Font = New System.Drawing.Font("Book Antiqua", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Cmdexit.ForeColor = System.Drawing.Color.White
        Me.Cmdexit.Location = New System.Drawing.Point(259, 516)
        Me.Cmdexit.Name = "Cmdexit"
        Me.Cmdexit.Size = New System.Drawing.Size(83, 41)
        Me.Cmdexit.TabIndex = 28
        Me.Cmdexit.Text = "&Close"
        Me.Cmdexit.UseVisualStyleBackColor = False
        Me.Cmdexit.CausesValidation = False
        '
        'DbService1
        '
        Me.DbService1.Url = "http://localhost:64461/WebService.asmx"
        Me.DbService1.UseDefaultCredentials = True
        '
        'LoyaltyMas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 586)
        Me.Controls.Add(Me.Cmdexit)
        Me.Controls.Add(Me.CmdSave)
        Me.Controls.Add(Me.ChkInactive)
        Me.Controls.Add(Me.CmbMstatus)
        Me.Controls.Add(Me.LblMstatus)
        Me.Controls.Add(Me.CmbGender)
        Me.Controls.Add(Me.LblGender)
        Me.Controls.Add(Me.DtpWob)
        Me.Controls.Add(Me.LblWob)
        Me.Controls.Add(Me.DtpDob)
        Me.Controls.Add(Me.LblDob)
        Me.Controls.Add(Me.TxtEmpcod)
        Me.Controls.Add(Me.LblEmpcod)
        Me.Controls.Add(Me.TxtLtyp)
        Me.Controls.Add(Me.LblLtyp)
        Me.Controls.Add(Me.TxtBranch)
        Me.Controls.Add(Me.LblBranch)
        Me.Controls.Add(Me.TxtNat)
        Me.Controls.Add(Me.LblNat)
        Me.Controls.Add(Me.TxtEmail)
        Me.Controls.Add(Me.LblEmail)
        Me.Controls.Add(Me.TxtUid)
        Me.Controls.Add(Me.LblUid)
        Me.Controls.Add(Me.TxtMobile)
        Me.Controls.Add(Me.LblMobile)
        Me.Controls.Add(Me.Txtname)
        Me.Controls.Add(Me.Lblname)
        Me.Controls.Add(Me.TxtCode)
        Me.Controls.Add(Me.LblCode)
        Me.KeyPreview = True
        Me.Name = "LoyaltyMas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Loyalty Master"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblCode As System.Windows.Forms.Label
    Friend WithEvents TxtCode As System.Windows.Forms.TextBox
    Friend WithEvents Lblname As System.Windows.Forms.Label
    Friend WithEvents Txtname As System.Windows.Forms.TextBox
    Friend WithEvents LblMobile As System.Windows.Forms.Label
    Friend WithEvents TxtMobile As System.Windows.Forms.TextBox
    Friend WithEvents LblUid As System.Windows.Forms.Label
    Friend WithEvents TxtUid As System.Windows.Forms.TextBox
    Friend WithEvents LblEmail As System.Windows.Forms.Label
    Friend WithEvents TxtEmail As System.Windows.Forms.TextBox
    Friend WithEvents LblNat As System.Windows.Forms.Label
    Friend WithEvents TxtNat As System.Windows.Forms.TextBox
    Friend WithEvents LblBranch As System.Windows.Forms.Label
    Friend WithEvents TxtBranch As System.Windows.Forms.TextBox
    Friend WithEvents LblLtyp As System.Windows.Forms.Label
    Friend WithEvents TxtLtyp As System.Windows.Forms.TextBox
    Friend WithEvents LblEmpcod As System.Windows.Forms.Label
    Friend WithEvents TxtEmpcod As System.Windows.Forms.TextBox
    Friend WithEvents LblDob As System.Windows.Forms.Label
    Friend WithEvents DtpDob As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblWob As System.Windows.Forms.Label
    Friend WithEvents DtpWob As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblGender As System.Windows.Forms.Label
    Friend WithEvents CmbGender As System.Windows.Forms.ComboBox
    Friend WithEvents LblMstatus As System.Windows.Forms.Label
    Friend WithEvents CmbMstatus As System.Windows.Forms.ComboBox
    Friend WithEvents ChkInactive As System.Windows.Forms.CheckBox
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Cmdexit As System.Windows.Forms.Button
    Friend WithEvents DbService1 As DBService.DBService
End Class
End Namespace
