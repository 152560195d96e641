Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Tracking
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
        Me.LblFrCap = New System.Windows.Forms.Label()
        Me.DtpFr = New System.Windows.Forms.DateTimePicker()
        Me.LblToCap = New System.Windows.Forms.Label()
        Me.DtPto = New System.Windows.Forms.DateTimePicker()
        Me.CmbOpt = New System.Windows.Forms.ComboBox()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.DgvGrn = New System.Windows.Forms.DataGridView()
        Me.BtnVerify = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        CType(Me.DgvGrn, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.LblBranch.Size = New System.Drawing.Size(200, 20)
        '
        'LblFrCap
        '
        Me.LblFrCap.Location = New System.Drawing.Point(12, 43)
        Me.LblFrCap.Name = "LblFrCap"
        Me.LblFrCap.Size = New System.Drawing.Size(50, 20)
        Me.LblFrCap.Text = "From"
        '
        'DtpFr
        '
        Me.DtpFr.Location = New System.Drawing.Point(68, 40)
        Me.DtpFr.Name = "DtpFr"
        Me.DtpFr.Size = New System.Drawing.Size(110, 20)
        Me.DtpFr.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpFr.TabIndex = 1
        '
        'LblToCap
        '
        Me.LblToCap.Location = New System.Drawing.Point(184, 43)
        Me.LblToCap.Name = "LblToCap"
        Me.LblToCap.Size = New System.Drawing.Size(30, 20)
        Me.LblToCap.Text = "To"
        '
        'DtPto
        '
        Me.DtPto.Location = New System.Drawing.Point(220, 40)
        Me.DtPto.Name = "DtPto"
        Me.DtPto.Size = New System.Drawing.Size(110, 20)
        Me.DtPto.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtPto.TabIndex = 2
        '
        'CmbOpt
        '
        Me.CmbOpt.Location = New System.Drawing.Point(336, 40)
        Me.CmbOpt.Name = "CmbOpt"
        Me.CmbOpt.Size = New System.Drawing.Size(110, 21)
        Me.CmbOpt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbOpt.Items.AddRange(New Object() {"Pending", "Verified", "All"})
        Me.CmbOpt.TabIndex = 3
        '
        'BtnOk
        '
        Me.BtnOk.Location = New System.Drawing.Point(452, 37)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(75, 26)
        Me.BtnOk.Text = "&Show"
        Me.BtnOk.TabIndex = 4
        Me.BtnOk.UseVisualStyleBackColor = True
        '
        'DgvGrn
        '
        Me.DgvGrn.AllowUserToAddRows = False
        Me.DgvGrn.AllowUserToDeleteRows = False
        Me.DgvGrn.BackgroundColor = System.Drawing.Color.White
        Me.DgvGrn.Location = New System.Drawing.Point(12, 70)
        Me.DgvGrn.Name = "DgvGrn"
        Me.DgvGrn.Size = New System.Drawing.Size(700, 300)
        Me.DgvGrn.RowHeadersVisible = False
        Me.DgvGrn.TabIndex = 5
        '
        'BtnVerify
        '
        Me.BtnVerify.Location = New System.Drawing.Point(556, 378)
        Me.BtnVerify.Name = "BtnVerify"
        Me.BtnVerify.Size = New System.Drawing.Size(75, 28)
        Me.BtnVerify.Text = "&Verify"
        Me.BtnVerify.TabIndex = 6
        Me.BtnVerify.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(637, 378)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(75, 28)
        Me.BtnClose.Text = "&Close"
        Me.BtnClose.TabIndex = 7
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Tracking
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(724, 416)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.BtnVerify)
        Me.Controls.Add(Me.DgvGrn)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.CmbOpt)
        Me.Controls.Add(Me.DtPto)
        Me.Controls.Add(Me.LblToCap)
        Me.Controls.Add(Me.DtpFr)
        Me.Controls.Add(Me.LblFrCap)
        Me.Controls.Add(Me.LblBranch)
        Me.Controls.Add(Me.txtBranch)
        Me.Controls.Add(Me.LblBranchCap)
        Me.KeyPreview = True
        Me.Name = "Tracking"
        Me.Text = "Invoice Verification"
        CType(Me.DgvGrn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblBranchCap As System.Windows.Forms.Label
    Friend WithEvents txtBranch As System.Windows.Forms.TextBox
    Friend WithEvents LblBranch As System.Windows.Forms.Label
    Friend WithEvents LblFrCap As System.Windows.Forms.Label
    Friend WithEvents DtpFr As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblToCap As System.Windows.Forms.Label
    Friend WithEvents DtPto As System.Windows.Forms.DateTimePicker
    Friend WithEvents CmbOpt As System.Windows.Forms.ComboBox
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents DgvGrn As System.Windows.Forms.DataGridView
    Friend WithEvents BtnVerify As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
End Class
End Namespace
