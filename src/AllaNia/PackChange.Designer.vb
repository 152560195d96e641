Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PackChange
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
        Me.LblPcCap = New System.Windows.Forms.Label()
        Me.TxtPc = New System.Windows.Forms.TextBox()
        Me.LblProduct = New System.Windows.Forms.Label()
        Me.LblPackCap = New System.Windows.Forms.Label()
        Me.LblPack = New System.Windows.Forms.Label()
        Me.LblNewPackCap = New System.Windows.Forms.Label()
        Me.TxtNewPack = New System.Windows.Forms.TextBox()
        Me.ChkStock = New System.Windows.Forms.CheckBox()
        Me.ChkRate = New System.Windows.Forms.CheckBox()
        Me.BtnUpdate = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LblBranchCap
        '
        Me.LblBranchCap.Location = New System.Drawing.Point(12, 15)
        Me.LblBranchCap.Name = "LblBranchCap"
        Me.LblBranchCap.Size = New System.Drawing.Size(80, 20)
        Me.LblBranchCap.Text = "Branch"
        '
        'txtBranch
        '
        Me.txtBranch.Location = New System.Drawing.Point(98, 12)
        Me.txtBranch.Name = "txtBranch"
        Me.txtBranch.Size = New System.Drawing.Size(50, 20)
        Me.txtBranch.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBranch.MaxLength = 3
        Me.txtBranch.TabIndex = 0
        '
        'LblBranch
        '
        Me.LblBranch.Location = New System.Drawing.Point(154, 15)
        Me.LblBranch.Name = "LblBranch"
        Me.LblBranch.Size = New System.Drawing.Size(250, 20)
        '
        'LblPcCap
        '
        Me.LblPcCap.Location = New System.Drawing.Point(12, 43)
        Me.LblPcCap.Name = "LblPcCap"
        Me.LblPcCap.Size = New System.Drawing.Size(80, 20)
        Me.LblPcCap.Text = "Product"
        '
        'TxtPc
        '
        Me.TxtPc.Location = New System.Drawing.Point(98, 40)
        Me.TxtPc.Name = "TxtPc"
        Me.TxtPc.Size = New System.Drawing.Size(100, 20)
        Me.TxtPc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPc.TabIndex = 1
        '
        'LblProduct
        '
        Me.LblProduct.Location = New System.Drawing.Point(204, 43)
        Me.LblProduct.Name = "LblProduct"
        Me.LblProduct.Size = New System.Drawing.Size(200, 20)
        '
        'LblPackCap
        '
        Me.LblPackCap.Location = New System.Drawing.Point(12, 71)
        Me.LblPackCap.Name = "LblPackCap"
        Me.LblPackCap.Size = New System.Drawing.Size(80, 20)
        Me.LblPackCap.Text = "Pack"
        '
        'LblPack
        '
        Me.LblPack.Location = New System.Drawing.Point(98, 71)
        Me.LblPack.Name = "LblPack"
        Me.LblPack.Size = New System.Drawing.Size(100, 20)
        '
        'LblNewPackCap
        '
        Me.LblNewPackCap.Location = New System.Drawing.Point(12, 99)
        Me.LblNewPackCap.Name = "LblNewPackCap"
        Me.LblNewPackCap.Size = New System.Drawing.Size(80, 20)
        Me.LblNewPackCap.Text = "New Pack"
        '
        'TxtNewPack
        '
        Me.TxtNewPack.Location = New System.Drawing.Point(98, 96)
        Me.TxtNewPack.Name = "TxtNewPack"
        Me.TxtNewPack.Size = New System.Drawing.Size(100, 20)
        Me.TxtNewPack.TabIndex = 2
        '
        'ChkStock
        '
        Me.ChkStock.Location = New System.Drawing.Point(98, 124)
        Me.ChkStock.Name = "ChkStock"
        Me.ChkStock.Size = New System.Drawing.Size(150, 20)
        Me.ChkStock.Text = "Convert Stock"
        Me.ChkStock.TabIndex = 3
        '
        'ChkRate
        '
        Me.ChkRate.Location = New System.Drawing.Point(254, 124)
        Me.ChkRate.Name = "ChkRate"
        Me.ChkRate.Size = New System.Drawing.Size(150, 20)
        Me.ChkRate.Text = "Convert Rates"
        Me.ChkRate.TabIndex = 4
        '
        'BtnUpdate
        '
        Me.BtnUpdate.Location = New System.Drawing.Point(248, 152)
        Me.BtnUpdate.Name = "BtnUpdate"
        Me.BtnUpdate.Size = New System.Drawing.Size(75, 28)
        Me.BtnUpdate.Text = "&Update"
        Me.BtnUpdate.TabIndex = 5
        Me.BtnUpdate.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(329, 152)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(75, 28)
        Me.BtnClose.Text = "&Close"
        Me.BtnClose.TabIndex = 6
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'PackChange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(416, 192)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.BtnUpdate)
        Me.Controls.Add(Me.ChkRate)
        Me.Controls.Add(Me.ChkStock)
        Me.Controls.Add(Me.TxtNewPack)
        Me.Controls.Add(Me.LblNewPackCap)
        Me.Controls.Add(Me.LblPack)
        Me.Controls.Add(Me.LblPackCap)
        Me.Controls.Add(Me.LblProduct)
        Me.Controls.Add(Me.TxtPc)
        Me.Controls.Add(Me.LblPcCap)
        Me.Controls.Add(Me.LblBranch)
        Me.Controls.Add(Me.txtBranch)
        Me.Controls.Add(Me.LblBranchCap)
        Me.KeyPreview = True
        Me.Name = "PackChange"
        Me.Text = "Pack Change"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblBranchCap As System.Windows.Forms.Label
    Friend WithEvents txtBranch As System.Windows.Forms.TextBox
    Friend WithEvents LblBranch As System.Windows.Forms.Label
    Friend WithEvents LblPcCap As System.Windows.Forms.Label
    Friend WithEvents TxtPc As System.Windows.Forms.TextBox
    Friend WithEvents LblProduct As System.Windows.Forms.Label
    Friend WithEvents LblPackCap As System.Windows.Forms.Label
    Friend WithEvents LblPack As System.Windows.Forms.Label
    Friend WithEvents LblNewPackCap As System.Windows.Forms.Label
    Friend WithEvents TxtNewPack As System.Windows.Forms.TextBox
    Friend WithEvents ChkStock As System.Windows.Forms.CheckBox
    Friend WithEvents ChkRate As System.Windows.Forms.CheckBox
    Friend WithEvents BtnUpdate As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
End Class
End Namespace
