Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LoyaltyType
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
        Me.LblTier = New System.Windows.Forms.Label()
        Me.CmbTier = New System.Windows.Forms.ComboBox()
        Me.LblCtyp = New System.Windows.Forms.Label()
        Me.CmbCtyp = New System.Windows.Forms.ComboBox()
        Me.ChkFreeze = New System.Windows.Forms.CheckBox()
        Me.DgvDet = New System.Windows.Forms.DataGridView()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.Cmdexit = New System.Windows.Forms.Button()
        Me.DbService1 = New allaNia.DBService.DBService()
        CType(Me.DgvDet, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.LblCode.Text = "Type No"
        '
        'TxtCode
        '
        Me.TxtCode.Font = New System.Drawing.Font("Book Antiqua", 10.0!)
        Me.TxtCode.Location = New System.Drawing.Point(170, 30)
        Me.TxtCode.Name = "TxtCode"
        Me.TxtCode.Size = New System.Drawing.Size(80, 24)
        Me.TxtCode.TabIndex = 1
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
        'LblTier
        '
        Me.LblTier.AutoSize = True
        Me.LblTier.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTier.ForeColor = System.Drawing.Color.Black
        Me.LblTier.Location = New System.Drawing.Point(30, 102)
        Me.LblTier.Name = "LblTier"
        Me.LblTier.TabIndex = 4
        Me.LblTier.Text = "Tier"
        '
        'CmbTier
        '
        Me.CmbTier.Font = New System.Drawing.Font("Book Antiqua", 10.0!)
        Me.CmbTier.Location = New System.Drawing.Point(170, 98)
        Me.CmbTier.Name = "CmbTier"
        Me.CmbTier.Size = New System.Drawing.Size(130, 24)
        Me.CmbTier.TabIndex = 5
        Me.CmbTier.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTier.Items.AddRange(New Object() {"Tier 0", "Tier 1", "Tier 2"})
        '
        'LblCtyp
        '
        Me.LblCtyp.AutoSize = True
        Me.LblCtyp.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCtyp.ForeColor = System.Drawing.Color.Black
        Me.LblCtyp.Location = New System.Drawing.Point(30, 136)
        Me.LblCtyp.Name = "LblCtyp"
        Me.LblCtyp.TabIndex = 6
        Me.LblCtyp.Text = "Card Type"
        '
        'CmbCtyp
        '
        Me.CmbCtyp.Font = New System.Drawing.Font("Book Antiqua", 10.0!)
        Me.CmbCtyp.Location = New System.Drawing.Point(170, 132)
        Me.CmbCtyp.Name = "CmbCtyp"
        Me.CmbCtyp.Size = New System.Drawing.Size(130, 24)
        Me.CmbCtyp.TabIndex = 7
        Me.CmbCtyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCtyp.Items.AddRange(New Object() {"Type 0", "Type 1", "Type 2"})
        '
        'ChkFreeze
        '
        Me.ChkFreeze.Font = New System.Drawing.Font("Book Antiqua", 10.0!)
        Me.ChkFreeze.Location = New System.Drawing.Point(30, 166)
        Me.ChkFreeze.Name = "ChkFreeze"
        Me.ChkFreeze.Size = New System.Drawing.Size(120, 24)
        Me.ChkFreeze.TabIndex = 8
        Me.ChkFreeze.Text = "Freeze"
        '
        'DgvDet
        '
        Me.DgvDet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvDet.Location = New System.Drawing.Point(30, 200)
        Me.DgvDet.Name = "DgvDet"
        Me.DgvDet.Size = New System.Drawing.Size(390, 170)
        Me.DgvDet.TabIndex = 9
        '
        'CmdSave
        '
        Me.CmdSave.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSave.Font = New System.Drawing.Font("Book Antiqua", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.CmdSave.ForeColor = System.Drawing.Color.White
        Me.CmdSave.Location = New System.Drawing.Point(170, 385)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(83, 41)
        Me.CmdSave.TabIndex = 10
        Me.CmdSave.Text = "&Save"
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'Cmdexit
        '
        Me.Cmdexit.BackColor = System.Drawing.Color.SteelBlue
        Me.Cmdexit.Font = New System.Drawing.Font("Book Antiqua", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Cmdexit.ForeColor = System.Drawing.Color.White
        Me.Cmdexit.Location = New System.Drawing.Point(259, 385)
        Me.Cmdexit.Name = "Cmdexit"
        Me.Cmdexit.Size = New System.Drawing.Size(83, 41)
        Me.Cmdexit.TabIndex = 11
        Me.Cmdexit.Text = "&Close"
        Me.Cmdexit.UseVisualStyleBackColor = False
        Me.Cmdexit.CausesValidation = False
        '
        'DbService1
        '
        Me.DbService1.Url = "http://localhost:64461/WebService.asmx"
        Me.DbService1.UseDefaultCredentials = True
        '
        'LoyaltyType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(450, 445)
        Me.Controls.Add(Me.Cmdexit)
        Me.Controls.Add(Me.CmdSave)
        Me.Controls.Add(Me.DgvDet)
        Me.Controls.Add(Me.ChkFreeze)
        Me.Controls.Add(Me.CmbCtyp)
        Me.Controls.Add(Me.LblCtyp)
        Me.Controls.Add(Me.CmbTier)
        Me.Controls.Add(Me.LblTier)
        Me.Controls.Add(Me.Txtname)
        Me.Controls.Add(Me.Lblname)
        Me.Controls.Add(Me.TxtCode)
        Me.Controls.Add(Me.LblCode)
        Me.KeyPreview = True
        Me.Name = "LoyaltyType"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Loyalty Types"
        CType(Me.DgvDet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblCode As System.Windows.Forms.Label
    Friend WithEvents TxtCode As System.Windows.Forms.TextBox
    Friend WithEvents Lblname As System.Windows.Forms.Label
    Friend WithEvents Txtname As System.Windows.Forms.TextBox
    Friend WithEvents LblTier As System.Windows.Forms.Label
    Friend WithEvents CmbTier As System.Windows.Forms.ComboBox
    Friend WithEvents LblCtyp As System.Windows.Forms.Label
    Friend WithEvents CmbCtyp As System.Windows.Forms.ComboBox
    Friend WithEvents ChkFreeze As System.Windows.Forms.CheckBox
    Friend WithEvents DgvDet As System.Windows.Forms.DataGridView
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Cmdexit As System.Windows.Forms.Button
    Friend WithEvents DbService1 As DBService.DBService
End Class
End Namespace
