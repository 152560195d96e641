Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AppLogin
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
        Me.FraLogin = New System.Windows.Forms.GroupBox()
        Me.LblFirm = New System.Windows.Forms.Label()
        Me.LblPeriod = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.CmdYok = New System.Windows.Forms.Button()
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.DbService1 = New allaNia.DBService.DBService()
        Me.FraLogin.SuspendLayout()
        Me.SuspendLayout()
        '
        'FraLogin
        '
        Me.FraLogin.Controls.Add(Me.LblFirm)
        Me.FraLogin.Controls.Add(Me.LblPeriod)
        Me.FraLogin.Controls.Add(Me.Label1)
        Me.FraLogin.Controls.Add(Me.txtName)
        Me.FraLogin.Controls.Add(Me.Label2)
        Me.FraLogin.Controls.Add(Me.txtPassword)
        Me.FraLogin.Controls.Add(Me.CmdYok)
        Me.FraLogin.Controls.Add(Me.CmdClose)
        Me.FraLogin.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FraLogin.ForeColor = System.Drawing.Color.MidnightBlue
        Me.FraLogin.Location = New System.Drawing.Point(12, 8)
        Me.FraLogin.Margin = New System.Windows.Forms.Padding(4)
        Me.FraLogin.Name = "FraLogin"
        Me.FraLogin.Padding = New System.Windows.Forms.Padding(4)
        Me.FraLogin.Size = New System.Drawing.Size(300, 215)
        Me.FraLogin.TabIndex = 0
        Me.FraLogin.TabStop = False
        Me.FraLogin.Text = "Login"
        '
        'LblFirm
        '
        Me.LblFirm.Location = New System.Drawing.Point(10, 26)
        Me.LblFirm.Name = "LblFirm"
        Me.LblFirm.Size = New System.Drawing.Size(280, 22)
        Me.LblFirm.TabIndex = 0
        '
        'LblPeriod
        '
        Me.LblPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPeriod.Location = New System.Drawing.Point(10, 50)
        Me.LblPeriod.Name = "LblPeriod"
        Me.LblPeriod.Size = New System.Drawing.Size(280, 20)
        Me.LblPeriod.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 86)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "User Name"
        '
        'txtName
        '
        Me.txtName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(110, 83)
        Me.txtName.MaxLength = 20
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(180, 22)
        Me.txtName.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 122)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Password"
        '
        'txtPassword
        '
        Me.txtPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(110, 119)
        Me.txtPassword.MaxLength = 20
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(180, 22)
        Me.txtPassword.TabIndex = 1
        '
        'CmdYok
        '
        Me.CmdYok.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdYok.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdYok.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdYok.ForeColor = System.Drawing.Color.White
        Me.CmdYok.Location = New System.Drawing.Point(110, 162)
        Me.CmdYok.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdYok.Name = "CmdYok"
        Me.CmdYok.Size = New System.Drawing.Size(85, 33)
        Me.CmdYok.TabIndex = 2
        Me.CmdYok.Text = "&Ok"
        Me.CmdYok.UseVisualStyleBackColor = False
        '
        'CmdClose
        '
        Me.CmdClose.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdClose.CausesValidation = False
        Me.CmdClose.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ForeColor = System.Drawing.Color.White
        Me.CmdClose.Location = New System.Drawing.Point(203, 162)
        Me.CmdClose.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(87, 33)
        Me.CmdClose.TabIndex = 3
        Me.CmdClose.Text = "&Close"
        Me.CmdClose.UseVisualStyleBackColor = False
        '
        'DbService1
        '
        Me.DbService1.UseDefaultCredentials = True
        '
        'AppLogin
        '
        Me.AcceptButton = Me.CmdYok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CancelButton = Me.CmdClose
        Me.ClientSize = New System.Drawing.Size(324, 236)
        Me.Controls.Add(Me.FraLogin)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "AppLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Login"
        Me.FraLogin.ResumeLayout(False)
        Me.FraLogin.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FraLogin As System.Windows.Forms.GroupBox
    Friend WithEvents LblFirm As System.Windows.Forms.Label
    Friend WithEvents LblPeriod As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents CmdYok As System.Windows.Forms.Button
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents DbService1 As DBService.DBService
End Class
End Namespace
