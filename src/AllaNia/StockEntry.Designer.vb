Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StockEntry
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
        Me.LblVouNoCap = New System.Windows.Forms.Label()
        Me.txtVouNo = New System.Windows.Forms.TextBox()
        Me.LblDtCap = New System.Windows.Forms.Label()
        Me.DtpDt = New System.Windows.Forms.DateTimePicker()
        Me.DgvItem = New System.Windows.Forms.DataGridView()
        Me.DgvUn = New System.Windows.Forms.DataGridView()
        Me.BtnLoad = New System.Windows.Forms.Button()
        Me.BtnDiff = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnUpdate = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        CType(Me.DgvItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvUn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblBranchCap
        '
        Me.LblBranchCap.Location = New System.Drawing.Point(12, 15)
        Me.LblBranchCap.Name = "LblBranchCap"
        Me.LblBranchCap.Size = New System.Drawing.Size(60, 20)
        Me.LblBranchCap.Text = "Branch"
        '
        'txtBranch
        '
        Me.txtBranch.Location = New System.Drawing.Point(78, 12)
        Me.txtBranch.Name = "txtBranch"
        Me.txtBranch.Size = New System.Drawing.Size(50, 20)
        Me.txtBranch.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBranch.MaxLength = 3
        Me.txtBranch.TabIndex = 0
        '
        'LblBranch
        '
        Me.LblBranch.Location = New System.Drawing.Point(134, 15)
        Me.LblBranch.Name = "LblBranch"
        Me.LblBranch.Size = New System.Drawing.Size(220, 20)
        '
        'LblVouNoCap
        '
        Me.LblVouNoCap.Location = New System.Drawing.Point(360, 15)
        Me.LblVouNoCap.Name = "LblVouNoCap"
        Me.LblVouNoCap.Size = New System.Drawing.Size(40, 20)
        Me.LblVouNoCap.Text = "No."
        '
        'txtVouNo
        '
        Me.txtVouNo.Location = New System.Drawing.Point(406, 12)
        Me.txtVouNo.Name = "txtVouNo"
        Me.txtVouNo.Size = New System.Drawing.Size(70, 20)
        Me.txtVouNo.TabIndex = 1
        '
        'LblDtCap
        '
        Me.LblDtCap.Location = New System.Drawing.Point(490, 15)
        Me.LblDtCap.Name = "LblDtCap"
        Me.LblDtCap.Size = New System.Drawing.Size(40, 20)
        Me.LblDtCap.Text = "Date"
        '
        'DtpDt
        '
        Me.DtpDt.Location = New System.Drawing.Point(536, 12)
        Me.DtpDt.Name = "DtpDt"
        Me.DtpDt.Size = New System.Drawing.Size(110, 20)
        Me.DtpDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpDt.TabIndex = 2
        '
        'DgvItem
        '
        Me.DgvItem.AllowUserToAddRows = False
        Me.DgvItem.AllowUserToDeleteRows = False
        Me.DgvItem.BackgroundColor = System.Drawing.Color.White
        Me.DgvItem.Location = New System.Drawing.Point(12, 42)
        Me.DgvItem.Name = "DgvItem"
        Me.DgvItem.Size = New System.Drawing.Size(500, 330)
        Me.DgvItem.RowHeadersVisible = False
        Me.DgvItem.TabIndex = 3
        '
        'DgvUn
        '
        Me.DgvUn.AllowUserToAddRows = False
        Me.DgvUn.AllowUserToDeleteRows = False
        Me.DgvUn.BackgroundColor = System.Drawing.Color.White
        Me.DgvUn.Location = New System.Drawing.Point(518, 42)
        Me.DgvUn.Name = "DgvUn"
        Me.DgvUn.Size = New System.Drawing.Size(160, 330)
        Me.DgvUn.ReadOnly = True
        Me.DgvUn.RowHeadersVisible = False
        Me.DgvUn.TabIndex = 4
        '
        'BtnLoad
        '
        Me.BtnLoad.Location = New System.Drawing.Point(198, 380)
        Me.BtnLoad.Name = "BtnLoad"
        Me.BtnLoad.Size = New System.Drawing.Size(75, 28)
        Me.BtnLoad.Text = "&Load"
        Me.BtnLoad.TabIndex = 5
        Me.BtnLoad.UseVisualStyleBackColor = True
        '
        'BtnDiff
        '
        Me.BtnDiff.Location = New System.Drawing.Point(279, 380)
        Me.BtnDiff.Name = "BtnDiff"
        Me.BtnDiff.Size = New System.Drawing.Size(75, 28)
        Me.BtnDiff.Text = "&Difference"
        Me.BtnDiff.TabIndex = 6
        Me.BtnDiff.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(360, 380)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(75, 28)
        Me.BtnSave.Text = "&Save"
        Me.BtnSave.TabIndex = 7
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnUpdate
        '
        Me.BtnUpdate.Location = New System.Drawing.Point(441, 380)
        Me.BtnUpdate.Name = "BtnUpdate"
        Me.BtnUpdate.Size = New System.Drawing.Size(75, 28)
        Me.BtnUpdate.Text = "&Update"
        Me.BtnUpdate.TabIndex = 8
        Me.BtnUpdate.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(603, 380)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(75, 28)
        Me.BtnClose.Text = "&Close"
        Me.BtnClose.TabIndex = 9
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'StockEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(690, 420)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.BtnUpdate)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnDiff)
        Me.Controls.Add(Me.BtnLoad)
        Me.Controls.Add(Me.DgvUn)
        Me.Controls.Add(Me.DgvItem)
        Me.Controls.Add(Me.DtpDt)
        Me.Controls.Add(Me.LblDtCap)
        Me.Controls.Add(Me.txtVouNo)
        Me.Controls.Add(Me.LblVouNoCap)
        Me.Controls.Add(Me.LblBranch)
        Me.Controls.Add(Me.txtBranch)
        Me.Controls.Add(Me.LblBranchCap)
        Me.KeyPreview = True
        Me.Name = "StockEntry"
        Me.Text = "PDT Conversion"
        CType(Me.DgvItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvUn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblBranchCap As System.Windows.Forms.Label
    Friend WithEvents txtBranch As System.Windows.Forms.TextBox
    Friend WithEvents LblBranch As System.Windows.Forms.Label
    Friend WithEvents LblVouNoCap As System.Windows.Forms.Label
    Friend WithEvents txtVouNo As System.Windows.Forms.TextBox
    Friend WithEvents LblDtCap As System.Windows.Forms.Label
    Friend WithEvents DtpDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents DgvItem As System.Windows.Forms.DataGridView
    Friend WithEvents DgvUn As System.Windows.Forms.DataGridView
    Friend WithEvents BtnLoad As System.Windows.Forms.Button
    Friend WithEvents BtnDiff As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnUpdate As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
End Class
End Namespace
