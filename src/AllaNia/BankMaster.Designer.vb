Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BankMaster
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
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.ComboBox27 = New System.Windows.Forms.ComboBox()
        Me.ComboBox26 = New System.Windows.Forms.ComboBox()
        Me.ComboBox25 = New System.Windows.Forms.ComboBox()
        Me.ComboBox24 = New System.Windows.Forms.ComboBox()
        Me.ComboBox23 = New System.Windows.Forms.ComboBox()
        Me.ComboBox22 = New System.Windows.Forms.ComboBox()
        Me.ComboBox21 = New System.Windows.Forms.ComboBox()
        Me.ComboBox20 = New System.Windows.Forms.ComboBox()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.lblcylelia_cashier = New System.Windows.Forms.Label()
        Me.lblbranchmaster = New System.Windows.Forms.Label()
        Me.Grpbankmaster = New System.Windows.Forms.GroupBox()
        Me.Btncancel = New System.Windows.Forms.Button()
        Me.Btndelete = New System.Windows.Forms.Button()
        Me.Btnsave = New System.Windows.Forms.Button()
        Me.Grbbm = New System.Windows.Forms.GroupBox()
        Me.Txtname = New System.Windows.Forms.TextBox()
        Me.Txtcod = New System.Windows.Forms.TextBox()
        Me.Lblname = New System.Windows.Forms.Label()
        Me.Lblcode = New System.Windows.Forms.Label()
        Me.DbService1 = New allaNia.DBService.DBService()
        Me.Grpbankmaster.SuspendLayout()
        Me.Grbbm.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(60, 33)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(115, 14)
        Me.Label54.TabIndex = 1
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(48, 58)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(125, 14)
        Me.Label53.TabIndex = 2
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(43, 80)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(134, 14)
        Me.Label52.TabIndex = 3
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(101, 101)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(73, 14)
        Me.Label51.TabIndex = 4
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(23, 126)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(151, 14)
        Me.Label50.TabIndex = 5
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(126, 152)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(48, 14)
        Me.Label49.TabIndex = 6
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(22, 171)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(153, 14)
        Me.Label48.TabIndex = 7
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(86, 193)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(89, 14)
        Me.Label47.TabIndex = 8
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(59, 218)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(113, 14)
        Me.Label46.TabIndex = 9
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(95, 241)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(78, 14)
        Me.Label45.TabIndex = 10
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(109, 262)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(67, 14)
        Me.Label44.TabIndex = 11
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(177, 8)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(100, 20)
        Me.TextBox19.TabIndex = 12
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(177, 30)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(100, 20)
        Me.TextBox18.TabIndex = 14
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(177, 235)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(100, 20)
        Me.TextBox17.TabIndex = 15
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(177, 258)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(100, 20)
        Me.TextBox16.TabIndex = 16
        '
        'ComboBox27
        '
        Me.ComboBox27.FormattingEnabled = True
        Me.ComboBox27.Location = New System.Drawing.Point(177, 52)
        Me.ComboBox27.Name = "ComboBox27"
        Me.ComboBox27.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox27.TabIndex = 17
        '
        'ComboBox26
        '
        Me.ComboBox26.FormattingEnabled = True
        Me.ComboBox26.Location = New System.Drawing.Point(177, 75)
        Me.ComboBox26.Name = "ComboBox26"
        Me.ComboBox26.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox26.TabIndex = 18
        '
        'ComboBox25
        '
        Me.ComboBox25.FormattingEnabled = True
        Me.ComboBox25.Location = New System.Drawing.Point(177, 97)
        Me.ComboBox25.Name = "ComboBox25"
        Me.ComboBox25.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox25.TabIndex = 19
        '
        'ComboBox24
        '
        Me.ComboBox24.FormattingEnabled = True
        Me.ComboBox24.Location = New System.Drawing.Point(177, 120)
        Me.ComboBox24.Name = "ComboBox24"
        Me.ComboBox24.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox24.TabIndex = 20
        '
        'ComboBox23
        '
        Me.ComboBox23.FormattingEnabled = True
        Me.ComboBox23.Location = New System.Drawing.Point(177, 143)
        Me.ComboBox23.Name = "ComboBox23"
        Me.ComboBox23.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox23.TabIndex = 21
        '
        'ComboBox22
        '
        Me.ComboBox22.FormattingEnabled = True
        Me.ComboBox22.Location = New System.Drawing.Point(177, 166)
        Me.ComboBox22.Name = "ComboBox22"
        Me.ComboBox22.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox22.TabIndex = 22
        '
        'ComboBox21
        '
        Me.ComboBox21.FormattingEnabled = True
        Me.ComboBox21.Location = New System.Drawing.Point(177, 190)
        Me.ComboBox21.Name = "ComboBox21"
        Me.ComboBox21.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox21.TabIndex = 23
        '
        'ComboBox20
        '
        Me.ComboBox20.FormattingEnabled = True
        Me.ComboBox20.Location = New System.Drawing.Point(177, 212)
        Me.ComboBox20.Name = "ComboBox20"
        Me.ComboBox20.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox20.TabIndex = 24
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(349, 184)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(75, 23)
        Me.Button12.TabIndex = 25
        Me.Button12.Text = "Save"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(441, 184)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(75, 23)
        Me.Button11.TabIndex = 26
        Me.Button11.Text = "Cancel"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(550, 184)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(75, 23)
        Me.Button10.TabIndex = 27
        Me.Button10.Text = "Exit"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'lblcylelia_cashier
        '
        Me.lblcylelia_cashier.AutoSize = True
        Me.lblcylelia_cashier.BackColor = System.Drawing.Color.DarkSlateGray
        Me.lblcylelia_cashier.Font = New System.Drawing.Font("Calibri", 15.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcylelia_cashier.ForeColor = System.Drawing.Color.White
        Me.lblcylelia_cashier.Location = New System.Drawing.Point(47, 41)
        Me.lblcylelia_cashier.Name = "lblcylelia_cashier"
        Me.lblcylelia_cashier.Size = New System.Drawing.Size(221, 24)
        Me.lblcylelia_cashier.TabIndex = 44
        Me.lblcylelia_cashier.Text = "Cylelia_BankMaster"
        '
        'lblbranchmaster
        '
        Me.lblbranchmaster.BackColor = System.Drawing.Color.DarkSlateGray
        Me.lblbranchmaster.Font = New System.Drawing.Font("Calibri", 15.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblbranchmaster.ForeColor = System.Drawing.Color.White
        Me.lblbranchmaster.Location = New System.Drawing.Point(74, 116)
        Me.lblbranchmaster.Name = "lblbranchmaster"
        Me.lblbranchmaster.Size = New System.Drawing.Size(150, 32)
        Me.lblbranchmaster.TabIndex = 45
        Me.lblbranchmaster.Text = "Bank Master"
        '
        'Grpbankmaster
        '
        Me.Grpbankmaster.Controls.Add(Me.Btncancel)
        Me.Grpbankmaster.Controls.Add(Me.Btndelete)
        Me.Grpbankmaster.Controls.Add(Me.Btnsave)
        Me.Grpbankmaster.Location = New System.Drawing.Point(356, 399)
        Me.Grpbankmaster.Name = "Grpbankmaster"
        Me.Grpbankmaster.Size = New System.Drawing.Size(322, 100)
        Me.Grpbankmaster.TabIndex = 50
        Me.Grpbankmaster.TabStop = False
        '
        'Btncancel
        '
        Me.Btncancel.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Btncancel.BackgroundImage = Global.My.Resources.Resources.cancel2
        Me.Btncancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Btncancel.Font = New System.Drawing.Font("Book Antiqua", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Btncancel.ForeColor = System.Drawing.Color.White
        Me.Btncancel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Btncancel.Location = New System.Drawing.Point(126, 21)
        Me.Btncancel.Name = "Btncancel"
        Me.Btncancel.Size = New System.Drawing.Size(75, 59)
        Me.Btncancel.TabIndex = 3
        Me.Btncancel.Text = "&Cancel"
        Me.Btncancel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Btncancel.UseVisualStyleBackColor = False
        '
        'Btndelete
        '
        Me.Btndelete.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Btndelete.BackgroundImage = Global.My.Resources.Resources.delete
        Me.Btndelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Btndelete.Font = New System.Drawing.Font("Book Antiqua", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Btndelete.ForeColor = System.Drawing.Color.White
        Me.Btndelete.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Btndelete.Location = New System.Drawing.Point(223, 21)
        Me.Btndelete.Name = "Btndelete"
        Me.Btndelete.Size = New System.Drawing.Size(75, 59)
        Me.Btndelete.TabIndex = 4
        Me.Btndelete.Text = "&Delete"
        Me.Btndelete.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Btndelete.UseVisualStyleBackColor = False
        '
        'Btnsave
        '
        Me.Btnsave.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Btnsave.BackgroundImage = Global.My.Resources.Resources.save
        Me.Btnsave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Btnsave.Font = New System.Drawing.Font("Book Antiqua", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Btnsave.ForeColor = System.Drawing.Color.White
        Me.Btnsave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Btnsave.Location = New System.Drawing.Point(30, 21)
        Me.Btnsave.Name = "Btnsave"
        Me.Btnsave.Size = New System.Drawing.Size(75, 59)
        Me.Btnsave.TabIndex = 2
        Me.Btnsave.Text = "&Save"
        Me.Btnsave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Btnsave.UseVisualStyleBackColor = False
        '
        'Grbbm
        '
        Me.Grbbm.Controls.Add(Me.Txtname)
        Me.Grbbm.Controls.Add(Me.Txtcod)
        Me.Grbbm.Controls.Add(Me.Lblname)
        Me.Grbbm.Controls.Add(Me.Lblcode)
        Me.Grbbm.Location = New System.Drawing.Point(213, 173)
        Me.Grbbm.Name = "Grbbm"
        Me.Grbbm.Size = New System.Drawing.Size(564, 204)
        Me.Grbbm.TabIndex = 0
        Me.Grbbm.TabStop = False
        '
        'Txtname
        '
        Me.Txtname.Font = New System.Drawing.Font("Book Antiqua", 10.0!)
        Me.Txtname.Location = New System.Drawing.Point(177, 112)
        Me.Txtname.Name = "Txtname"
        Me.Txtname.Size = New System.Drawing.Size(264, 24)
        Me.Txtname.TabIndex = 49
        '
        'Txtcod
        '
        Me.Txtcod.Font = New System.Drawing.Font("Book Antiqua", 10.0!)
        Me.Txtcod.Location = New System.Drawing.Point(177, 68)
        Me.Txtcod.Name = "Txtcod"
        Me.Txtcod.Size = New System.Drawing.Size(81, 24)
        Me.Txtcod.TabIndex = 48
        '
        'Lblname
        '
        Me.Lblname.AutoSize = True
        Me.Lblname.Font = New System.Drawing.Font("Book Antiqua", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Lblname.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lblname.Location = New System.Drawing.Point(124, 114)
        Me.Lblname.Name = "Lblname"
        Me.Lblname.Size = New System.Drawing.Size(47, 19)
        Me.Lblname.TabIndex = 51
        Me.Lblname.Text = "Name"
        '
        'Lblcode
        '
        Me.Lblcode.AutoSize = True
        Me.Lblcode.Font = New System.Drawing.Font("Book Antiqua", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Lblcode.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Lblcode.Location = New System.Drawing.Point(131, 70)
        Me.Lblcode.Name = "Lblcode"
        Me.Lblcode.Size = New System.Drawing.Size(43, 19)
        Me.Lblcode.TabIndex = 50
        Me.Lblcode.Text = "Code"
        '
        'DbService1
        '
        Me.DbService1.Url = "http://localhost:64461/WebService.asmx"
        Me.DbService1.UseDefaultCredentials = True
        '
        'BankMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = Global.My.Resources.Resources.kluster_01___Copy
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(1000, 597)
        Me.ControlBox = False
        Me.Controls.Add(Me.Grbbm)
        Me.Controls.Add(Me.Grpbankmaster)
        Me.Controls.Add(Me.lblbranchmaster)
        Me.Controls.Add(Me.lblcylelia_cashier)
        Me.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "BankMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Grpbankmaster.ResumeLayout(False)
        Me.Grbbm.ResumeLayout(False)
        Me.Grbbm.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox27 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox26 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox25 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox24 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox23 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox22 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox21 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox20 As System.Windows.Forms.ComboBox
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblcylelia_cashier As System.Windows.Forms.Label
    Friend WithEvents lblbranchmaster As System.Windows.Forms.Label
    Friend WithEvents Grpbankmaster As System.Windows.Forms.GroupBox
    Friend WithEvents Btncancel As System.Windows.Forms.Button
    Friend WithEvents Btndelete As System.Windows.Forms.Button
    Friend WithEvents Btnsave As System.Windows.Forms.Button
    Friend WithEvents Grbbm As System.Windows.Forms.GroupBox
    Friend WithEvents Txtname As System.Windows.Forms.TextBox
    Friend WithEvents Txtcod As System.Windows.Forms.TextBox
    Friend WithEvents Lblname As System.Windows.Forms.Label
    Friend WithEvents Lblcode As System.Windows.Forms.Label
    Friend WithEvents DbService1 As allaNia.DBService.DBService
End Class
End Namespace
