Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GRNCancel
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
        Me.LblGrnCap = New System.Windows.Forms.Label()
        Me.TxtGrn = New System.Windows.Forms.TextBox()
        Me.LblSupplierCap = New System.Windows.Forms.Label()
        Me.LblSupplier = New System.Windows.Forms.Label()
        Me.LblBillNoCap = New System.Windows.Forms.Label()
        Me.LblBillNo = New System.Windows.Forms.Label()
        Me.LblBillDateCap = New System.Windows.Forms.Label()
        Me.LblBillDate = New System.Windows.Forms.Label()
        Me.LblAmountCap = New System.Windows.Forms.Label()
        Me.LblAmount = New System.Windows.Forms.Label()
        Me.BtnCancelGrn = New System.Windows.Forms.Button()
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
        'LblGrnCap
        '
        Me.LblGrnCap.Location = New System.Drawing.Point(12, 43)
        Me.LblGrnCap.Name = "LblGrnCap"
        Me.LblGrnCap.Size = New System.Drawing.Size(80, 20)
        Me.LblGrnCap.Text = "Grn No."
        '
        'TxtGrn
        '
        Me.TxtGrn.Location = New System.Drawing.Point(98, 40)
        Me.TxtGrn.Name = "TxtGrn"
        Me.TxtGrn.Size = New System.Drawing.Size(100, 20)
        Me.TxtGrn.TabIndex = 1
        '
        'LblSupplierCap
        '
        Me.LblSupplierCap.Location = New System.Drawing.Point(12, 71)
        Me.LblSupplierCap.Name = "LblSupplierCap"
        Me.LblSupplierCap.Size = New System.Drawing.Size(80, 20)
        Me.LblSupplierCap.Text = "Supplier"
        '
        'LblSupplier
        '
        Me.LblSupplier.Location = New System.Drawing.Point(98, 71)
        Me.LblSupplier.Name = "LblSupplier"
        Me.LblSupplier.Size = New System.Drawing.Size(306, 20)
        '
        'LblBillNoCap
        '
        Me.LblBillNoCap.Location = New System.Drawing.Point(12, 96)
        Me.LblBillNoCap.Name = "LblBillNoCap"
        Me.LblBillNoCap.Size = New System.Drawing.Size(80, 20)
        Me.LblBillNoCap.Text = "Bill No."
        '
        'LblBillNo
        '
        Me.LblBillNo.Location = New System.Drawing.Point(98, 96)
        Me.LblBillNo.Name = "LblBillNo"
        Me.LblBillNo.Size = New System.Drawing.Size(120, 20)
        '
        'LblBillDateCap
        '
        Me.LblBillDateCap.Location = New System.Drawing.Point(224, 96)
        Me.LblBillDateCap.Name = "LblBillDateCap"
        Me.LblBillDateCap.Size = New System.Drawing.Size(70, 20)
        Me.LblBillDateCap.Text = "Bill Date"
        '
        'LblBillDate
        '
        Me.LblBillDate.Location = New System.Drawing.Point(300, 96)
        Me.LblBillDate.Name = "LblBillDate"
        Me.LblBillDate.Size = New System.Drawing.Size(104, 20)
        '
        'LblAmountCap
        '
        Me.LblAmountCap.Location = New System.Drawing.Point(12, 121)
        Me.LblAmountCap.Name = "LblAmountCap"
        Me.LblAmountCap.Size = New System.Drawing.Size(80, 20)
        Me.LblAmountCap.Text = "Amount"
        '
        'LblAmount
        '
        Me.LblAmount.Location = New System.Drawing.Point(98, 121)
        Me.LblAmount.Name = "LblAmount"
        Me.LblAmount.Size = New System.Drawing.Size(120, 20)
        '
        'BtnCancelGrn
        '
        Me.BtnCancelGrn.Location = New System.Drawing.Point(248, 150)
        Me.BtnCancelGrn.Name = "BtnCancelGrn"
        Me.BtnCancelGrn.Size = New System.Drawing.Size(75, 28)
        Me.BtnCancelGrn.Text = "C&ancel"
        Me.BtnCancelGrn.TabIndex = 2
        Me.BtnCancelGrn.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(329, 150)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(75, 28)
        Me.BtnClose.Text = "&Close"
        Me.BtnClose.TabIndex = 3
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'GRNCancel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(416, 190)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.BtnCancelGrn)
        Me.Controls.Add(Me.LblAmount)
        Me.Controls.Add(Me.LblAmountCap)
        Me.Controls.Add(Me.LblBillDate)
        Me.Controls.Add(Me.LblBillDateCap)
        Me.Controls.Add(Me.LblBillNo)
        Me.Controls.Add(Me.LblBillNoCap)
        Me.Controls.Add(Me.LblSupplier)
        Me.Controls.Add(Me.LblSupplierCap)
        Me.Controls.Add(Me.TxtGrn)
        Me.Controls.Add(Me.LblGrnCap)
        Me.Controls.Add(Me.LblBranch)
        Me.Controls.Add(Me.txtBranch)
        Me.Controls.Add(Me.LblBranchCap)
        Me.KeyPreview = True
        Me.Name = "GRNCancel"
        Me.Text = "Grn Cancel"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblBranchCap As System.Windows.Forms.Label
    Friend WithEvents txtBranch As System.Windows.Forms.TextBox
    Friend WithEvents LblBranch As System.Windows.Forms.Label
    Friend WithEvents LblGrnCap As System.Windows.Forms.Label
    Friend WithEvents TxtGrn As System.Windows.Forms.TextBox
    Friend WithEvents LblSupplierCap As System.Windows.Forms.Label
    Friend WithEvents LblSupplier As System.Windows.Forms.Label
    Friend WithEvents LblBillNoCap As System.Windows.Forms.Label
    Friend WithEvents LblBillNo As System.Windows.Forms.Label
    Friend WithEvents LblBillDateCap As System.Windows.Forms.Label
    Friend WithEvents LblBillDate As System.Windows.Forms.Label
    Friend WithEvents LblAmountCap As System.Windows.Forms.Label
    Friend WithEvents LblAmount As System.Windows.Forms.Label
    Friend WithEvents BtnCancelGrn As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
End Class
End Namespace
