Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Macid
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
        Me.DgvMac = New System.Windows.Forms.DataGridView()
        Me.LblThis = New System.Windows.Forms.Label()
        Me.LblMacid = New System.Windows.Forms.Label()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.CmdSave = New System.Windows.Forms.Button()
        CType(Me.DgvMac, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DgvMac
        '
        Me.DgvMac.BackgroundColor = System.Drawing.Color.White
        Me.DgvMac.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMac.Location = New System.Drawing.Point(20, 20)
        Me.DgvMac.Name = "DgvMac"
        Me.DgvMac.RowHeadersWidth = 25
        Me.DgvMac.Size = New System.Drawing.Size(400, 250)
        Me.DgvMac.TabIndex = 0
        '
        'LblThis
        '
        Me.LblThis.AutoSize = True
        Me.LblThis.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblThis.ForeColor = System.Drawing.Color.Black
        Me.LblThis.Location = New System.Drawing.Point(20, 284)
        Me.LblThis.Name = "LblThis"
        Me.LblThis.Size = New System.Drawing.Size(86, 16)
        Me.LblThis.TabIndex = 1
        Me.LblThis.Text = "This Machine"
        '
        'LblMacid
        '
        Me.LblMacid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblMacid.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMacid.ForeColor = System.Drawing.Color.Black
        Me.LblMacid.Location = New System.Drawing.Point(120, 282)
        Me.LblMacid.Name = "LblMacid"
        Me.LblMacid.Size = New System.Drawing.Size(300, 20)
        Me.LblMacid.TabIndex = 2
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.SteelBlue
        Me.cmdExit.CausesValidation = False
        Me.cmdExit.Font = New System.Drawing.Font("Book Antiqua", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.cmdExit.ForeColor = System.Drawing.Color.White
        Me.cmdExit.Location = New System.Drawing.Point(337, 316)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(83, 41)
        Me.cmdExit.TabIndex = 4
        Me.cmdExit.Text = "&Close"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'CmdSave
        '
        Me.CmdSave.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSave.Font = New System.Drawing.Font("Book Antiqua", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.CmdSave.ForeColor = System.Drawing.Color.White
        Me.CmdSave.Location = New System.Drawing.Point(248, 316)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(83, 41)
        Me.CmdSave.TabIndex = 3
        Me.CmdSave.Text = "&Save"
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'Macid
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(442, 374)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.CmdSave)
        Me.Controls.Add(Me.LblMacid)
        Me.Controls.Add(Me.LblThis)
        Me.Controls.Add(Me.DgvMac)
        Me.Name = "Macid"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Macid Setting"
        CType(Me.DgvMac, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DgvMac As System.Windows.Forms.DataGridView
    Friend WithEvents LblThis As System.Windows.Forms.Label
    Friend WithEvents LblMacid As System.Windows.Forms.Label
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
End Class
End Namespace
