Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GlobalStock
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
        Me.LblPcCap = New System.Windows.Forms.Label()
        Me.TxtPc = New System.Windows.Forms.TextBox()
        Me.LblProduct = New System.Windows.Forms.Label()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.DgvStock = New System.Windows.Forms.DataGridView()
        Me.LblTotalCap = New System.Windows.Forms.Label()
        Me.LblTotal = New System.Windows.Forms.Label()
        Me.BtnClose = New System.Windows.Forms.Button()
        CType(Me.DgvStock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblPcCap
        '
        Me.LblPcCap.Location = New System.Drawing.Point(12, 15)
        Me.LblPcCap.Name = "LblPcCap"
        Me.LblPcCap.Size = New System.Drawing.Size(60, 20)
        Me.LblPcCap.Text = "Product"
        '
        'TxtPc
        '
        Me.TxtPc.Location = New System.Drawing.Point(78, 12)
        Me.TxtPc.Name = "TxtPc"
        Me.TxtPc.Size = New System.Drawing.Size(100, 20)
        Me.TxtPc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPc.TabIndex = 0
        '
        'LblProduct
        '
        Me.LblProduct.Location = New System.Drawing.Point(184, 15)
        Me.LblProduct.Name = "LblProduct"
        Me.LblProduct.Size = New System.Drawing.Size(300, 20)
        '
        'BtnOk
        '
        Me.BtnOk.Location = New System.Drawing.Point(537, 9)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(75, 26)
        Me.BtnOk.Text = "&Show"
        Me.BtnOk.TabIndex = 1
        Me.BtnOk.UseVisualStyleBackColor = True
        '
        'DgvStock
        '
        Me.DgvStock.AllowUserToAddRows = False
        Me.DgvStock.AllowUserToDeleteRows = False
        Me.DgvStock.BackgroundColor = System.Drawing.Color.White
        Me.DgvStock.Location = New System.Drawing.Point(12, 42)
        Me.DgvStock.Name = "DgvStock"
        Me.DgvStock.Size = New System.Drawing.Size(600, 300)
        Me.DgvStock.ReadOnly = True
        Me.DgvStock.RowHeadersVisible = False
        Me.DgvStock.TabIndex = 2
        '
        'LblTotalCap
        '
        Me.LblTotalCap.Location = New System.Drawing.Point(12, 354)
        Me.LblTotalCap.Name = "LblTotalCap"
        Me.LblTotalCap.Size = New System.Drawing.Size(60, 20)
        Me.LblTotalCap.Text = "Total"
        '
        'LblTotal
        '
        Me.LblTotal.Location = New System.Drawing.Point(78, 354)
        Me.LblTotal.Name = "LblTotal"
        Me.LblTotal.Size = New System.Drawing.Size(120, 20)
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
        'GlobalStock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 386)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.LblTotal)
        Me.Controls.Add(Me.LblTotalCap)
        Me.Controls.Add(Me.DgvStock)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.LblProduct)
        Me.Controls.Add(Me.TxtPc)
        Me.Controls.Add(Me.LblPcCap)
        Me.KeyPreview = True
        Me.Name = "GlobalStock"
        Me.Text = "Firmwise Stock"
        CType(Me.DgvStock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblPcCap As System.Windows.Forms.Label
    Friend WithEvents TxtPc As System.Windows.Forms.TextBox
    Friend WithEvents LblProduct As System.Windows.Forms.Label
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents DgvStock As System.Windows.Forms.DataGridView
    Friend WithEvents LblTotalCap As System.Windows.Forms.Label
    Friend WithEvents LblTotal As System.Windows.Forms.Label
    Friend WithEvents BtnClose As System.Windows.Forms.Button
End Class
End Namespace
