Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataLoader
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
        Me.DgvData = New System.Windows.Forms.DataGridView()
        Me.BtnPaste = New System.Windows.Forms.Button()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.btnexit = New System.Windows.Forms.Button()
        Me.LblCount = New System.Windows.Forms.Label()
        CType(Me.DgvData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DgvData
        '
        Me.DgvData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DgvData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvData.Location = New System.Drawing.Point(8, 8)
        Me.DgvData.Name = "DgvData"
        Me.DgvData.Size = New System.Drawing.Size(684, 380)
        Me.DgvData.TabIndex = 0
        '
        'LblCount
        '
        Me.LblCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblCount.Location = New System.Drawing.Point(8, 402)
        Me.LblCount.Name = "LblCount"
        Me.LblCount.Size = New System.Drawing.Size(300, 20)
        '
        'BtnPaste
        '
        Me.BtnPaste.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPaste.Location = New System.Drawing.Point(418, 396)
        Me.BtnPaste.Name = "BtnPaste"
        Me.BtnPaste.Size = New System.Drawing.Size(86, 28)
        Me.BtnPaste.TabIndex = 1
        Me.BtnPaste.Text = "&Paste"
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOk.Location = New System.Drawing.Point(512, 396)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(86, 28)
        Me.BtnOk.TabIndex = 2
        Me.BtnOk.Text = "&Load"
        '
        'btnexit
        '
        Me.btnexit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnexit.Location = New System.Drawing.Point(606, 396)
        Me.btnexit.Name = "btnexit"
        Me.btnexit.Size = New System.Drawing.Size(86, 28)
        Me.btnexit.TabIndex = 3
        Me.btnexit.Text = "E&xit"
        '
        'DataLoader
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 432)
        Me.Controls.Add(Me.DgvData)
        Me.Controls.Add(Me.LblCount)
        Me.Controls.Add(Me.BtnPaste)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.btnexit)
        Me.KeyPreview = True
        Me.Name = "DataLoader"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Data Loader"
        CType(Me.DgvData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DgvData As System.Windows.Forms.DataGridView
    Friend WithEvents BtnPaste As System.Windows.Forms.Button
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents btnexit As System.Windows.Forms.Button
    Friend WithEvents LblCount As System.Windows.Forms.Label
End Class
End Namespace
