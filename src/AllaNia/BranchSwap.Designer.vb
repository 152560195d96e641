Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BranchSwap
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BranchSwap))
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.TxtBranch = New System.Windows.Forms.TextBox()
        Me.LblBranch = New System.Windows.Forms.Label()
        Me.BtnOk = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(12, 69)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Branch"
        '
        'TxtBranch
        '
        Me.TxtBranch.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBranch.Location = New System.Drawing.Point(51, 66)
        Me.TxtBranch.MaxLength = 3
        Me.TxtBranch.Name = "TxtBranch"
        Me.TxtBranch.Size = New System.Drawing.Size(100, 21)
        Me.TxtBranch.TabIndex = 1
        '
        'LblBranch
        '
        Me.LblBranch.BackColor = System.Drawing.Color.White
        Me.LblBranch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblBranch.Location = New System.Drawing.Point(158, 66)
        Me.LblBranch.Name = "LblBranch"
        Me.LblBranch.Size = New System.Drawing.Size(275, 20)
        Me.LblBranch.TabIndex = 3
        '
        'BtnOk
        '
        Me.BtnOk.ImageOptions.Image = CType(resources.GetObject("BtnOk.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnOk.Location = New System.Drawing.Point(137, 146)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(83, 38)
        Me.BtnOk.TabIndex = 2
        Me.BtnOk.Text = "Ok"
        '
        'BranchSwap
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(445, 261)
        Me.Controls.Add(Me.LblBranch)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.TxtBranch)
        Me.Controls.Add(Me.LabelControl1)
        Me.Name = "BranchSwap"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BranchSwap"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TxtBranch As System.Windows.Forms.TextBox
    Friend WithEvents BtnOk As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LblBranch As Label
End Class
End Namespace
