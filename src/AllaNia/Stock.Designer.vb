Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Stock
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
        Me.LblProd = New System.Windows.Forms.Label()
        Me.DgvStock = New System.Windows.Forms.DataGridView()
        Me.BtnClose = New System.Windows.Forms.Button()
        CType(Me.DgvStock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblProd
        '
        Me.LblProd.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LblProd.ForeColor = System.Drawing.Color.SteelBlue
        Me.LblProd.Location = New System.Drawing.Point(12, 9)
        Me.LblProd.Name = "LblProd"
        Me.LblProd.Size = New System.Drawing.Size(560, 23)
        Me.LblProd.TabIndex = 0
        '
        'DgvStock
        '
        Me.DgvStock.AllowUserToAddRows = False
        Me.DgvStock.AllowUserToDeleteRows = False
        Me.DgvStock.BackgroundColor = System.Drawing.Color.White
        Me.DgvStock.Location = New System.Drawing.Point(12, 38)
        Me.DgvStock.Name = "DgvStock"
        Me.DgvStock.ReadOnly = True
        Me.DgvStock.RowHeadersVisible = False
        Me.DgvStock.Size = New System.Drawing.Size(560, 280)
        Me.DgvStock.TabIndex = 1
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(497, 326)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(75, 28)
        Me.BtnClose.TabIndex = 2
        Me.BtnClose.Text = "&Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Stock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 362)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.DgvStock)
        Me.Controls.Add(Me.LblProd)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Stock"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stock"
        CType(Me.DgvStock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LblProd As System.Windows.Forms.Label
    Friend WithEvents DgvStock As System.Windows.Forms.DataGridView
    Friend WithEvents BtnClose As System.Windows.Forms.Button
End Class
End Namespace
