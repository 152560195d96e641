Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChangePswd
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
        Me.LblOld = New System.Windows.Forms.Label()
        Me.txtOldPswd = New System.Windows.Forms.TextBox()
        Me.LblNew = New System.Windows.Forms.Label()
        Me.txtPswd = New System.Windows.Forms.TextBox()
        Me.LblRetype = New System.Windows.Forms.Label()
        Me.txtRetypePswd = New System.Windows.Forms.TextBox()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.DbService1 = New allaNia.DBService.DBService()
        Me.SuspendLayout()
        '
        'LblOld
        '
        Me.LblOld.AutoSize = True
        Me.LblOld.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblOld.ForeColor = System.Drawing.Color.Black
        Me.LblOld.Location = New System.Drawing.Point(41, 44)
        Me.LblOld.Name = "LblOld"
        Me.LblOld.Size = New System.Drawing.Size(92, 16)
        Me.LblOld.TabIndex = 0
        Me.LblOld.Text = "Old Password"
        '
        'txtOldPswd
        '
        Me.txtOldPswd.Font = New System.Drawing.Font("Book Antiqua", 10.0!)
        Me.txtOldPswd.Location = New System.Drawing.Point(196, 40)
        Me.txtOldPswd.MaxLength = 15
        Me.txtOldPswd.Name = "txtOldPswd"
        Me.txtOldPswd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtOldPswd.Size = New System.Drawing.Size(133, 24)
        Me.txtOldPswd.TabIndex = 1
        '
        'LblNew
        '
        Me.LblNew.AutoSize = True
        Me.LblNew.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNew.ForeColor = System.Drawing.Color.Black
        Me.LblNew.Location = New System.Drawing.Point(41, 86)
        Me.LblNew.Name = "LblNew"
        Me.LblNew.Size = New System.Drawing.Size(98, 16)
        Me.LblNew.TabIndex = 2
        Me.LblNew.Text = "New Password"
        '
        'txtPswd
        '
        Me.txtPswd.Font = New System.Drawing.Font("Book Antiqua", 10.0!)
        Me.txtPswd.Location = New System.Drawing.Point(196, 82)
        Me.txtPswd.MaxLength = 15
        Me.txtPswd.Name = "txtPswd"
        Me.txtPswd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPswd.Size = New System.Drawing.Size(133, 24)
        Me.txtPswd.TabIndex = 3
        '
        'LblRetype
        '
        Me.LblRetype.AutoSize = True
        Me.LblRetype.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRetype.ForeColor = System.Drawing.Color.Black
        Me.LblRetype.Location = New System.Drawing.Point(41, 128)
        Me.LblRetype.Name = "LblRetype"
        Me.LblRetype.Size = New System.Drawing.Size(116, 16)
        Me.LblRetype.TabIndex = 4
        Me.LblRetype.Text = "Retype Password"
        '
        'txtRetypePswd
        '
        Me.txtRetypePswd.Font = New System.Drawing.Font("Book Antiqua", 10.0!)
        Me.txtRetypePswd.Location = New System.Drawing.Point(196, 124)
        Me.txtRetypePswd.MaxLength = 15
        Me.txtRetypePswd.Name = "txtRetypePswd"
        Me.txtRetypePswd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtRetypePswd.Size = New System.Drawing.Size(133, 24)
        Me.txtRetypePswd.TabIndex = 5
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.SteelBlue
        Me.cmdExit.CausesValidation = False
        Me.cmdExit.Font = New System.Drawing.Font("Book Antiqua", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.cmdExit.ForeColor = System.Drawing.Color.White
        Me.cmdExit.Location = New System.Drawing.Point(245, 176)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(83, 41)
        Me.cmdExit.TabIndex = 7
        Me.cmdExit.Text = "&Close"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'CmdSave
        '
        Me.CmdSave.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSave.Font = New System.Drawing.Font("Book Antiqua", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.CmdSave.ForeColor = System.Drawing.Color.White
        Me.CmdSave.Location = New System.Drawing.Point(156, 176)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(83, 41)
        Me.CmdSave.TabIndex = 6
        Me.CmdSave.Text = "&Save"
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'DbService1
        '
        Me.DbService1.Url = "http://localhost:64461/WebService.asmx"
        Me.DbService1.UseDefaultCredentials = True
        '
        'ChangePswd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(397, 246)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.CmdSave)
        Me.Controls.Add(Me.txtRetypePswd)
        Me.Controls.Add(Me.LblRetype)
        Me.Controls.Add(Me.txtPswd)
        Me.Controls.Add(Me.LblNew)
        Me.Controls.Add(Me.txtOldPswd)
        Me.Controls.Add(Me.LblOld)
        Me.KeyPreview = True
        Me.Name = "ChangePswd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Change Password"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblOld As System.Windows.Forms.Label
    Friend WithEvents txtOldPswd As System.Windows.Forms.TextBox
    Friend WithEvents LblNew As System.Windows.Forms.Label
    Friend WithEvents txtPswd As System.Windows.Forms.TextBox
    Friend WithEvents LblRetype As System.Windows.Forms.Label
    Friend WithEvents txtRetypePswd As System.Windows.Forms.TextBox
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents DbService1 As DBService.DBService
End Class
End Namespace
