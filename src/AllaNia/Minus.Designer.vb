Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Minus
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LblBranchCap = New System.Windows.Forms.Label()
        Me.txtBranch = New System.Windows.Forms.TextBox()
        Me.LblBranch = New System.Windows.Forms.Label()
        Me.DgvMinus = New System.Windows.Forms.DataGridView()
        Me.BtnAdjust = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        CType(Me.DgvMinus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblBranchCap
        '
        Me.LblBranchCap.Location = New System.Drawing.Point(12, 15)
        Me.LblBranchCap.Name = "LblBranchCap"
        Me.LblBranchCap.Size = New System.Drawing.Size(50, 20)
        Me.LblBranchCap.Text = "Branch"
        '
        'txtBranch
        '
        Me.txtBranch.Location = New System.Drawing.Point(68, 12)
        Me.txtBranch.Name = "txtBranch"
        Me.txtBranch.Size = New System.Drawing.Size(50, 20)
        Me.txtBranch.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBranch.MaxLength = 3
        Me.txtBranch.TabIndex = 0
        '
        'LblBranch
        '
        Me.LblBranch.Location = New System.Drawing.Point(124, 15)
        Me.LblBranch.Name = "LblBranch"
        Me.LblBranch.Size = New System.Drawing.Size(300, 20)
        '
        'DgvMinus
        '
        Me.DgvMinus.AllowUserToAddRows = False
        Me.DgvMinus.AllowUserToDeleteRows = False
        Me.DgvMinus.BackgroundColor = System.Drawing.Color.White
        Me.DgvMinus.Location = New System.Drawing.Point(12, 40)
        Me.DgvMinus.Name = "DgvMinus"
        Me.DgvMinus.Size = New System.Drawing.Size(600, 300)
        Me.DgvMinus.RowHeadersVisible = False
        Me.DgvMinus.TabIndex = 1
        '
        'BtnAdjust
        '
        Me.BtnAdjust.Location = New System.Drawing.Point(456, 348)
        Me.BtnAdjust.Name = "BtnAdjust"
        Me.BtnAdjust.Size = New System.Drawing.Size(75, 28)
        Me.BtnAdjust.Text = "&Adjust"
        Me.BtnAdjust.TabIndex = 2
        Me.BtnAdjust.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(537, 348)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(75, 28)
        Me.BtnClose.Text = "&Close"
        Me.BtnClose.TabIndex = 3
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Minus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 386)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.BtnAdjust)
        Me.Controls.Add(Me.DgvMinus)
        Me.Controls.Add(Me.LblBranch)
        Me.Controls.Add(Me.txtBranch)
        Me.Controls.Add(Me.LblBranchCap)
        Me.KeyPreview = True
        Me.Name = "Minus"
        Me.Text = "Minus Adjustment"
        CType(Me.DgvMinus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblBranchCap As System.Windows.Forms.Label
    Friend WithEvents txtBranch As System.Windows.Forms.TextBox
    Friend WithEvents LblBranch As System.Windows.Forms.Label
    Friend WithEvents DgvMinus As System.Windows.Forms.DataGridView
    Friend WithEvents BtnAdjust As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
End Class
End Namespace
