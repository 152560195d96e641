Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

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
        Me.CyvivioPanel6 = New allaNia.CyvivioPanel()
        Me.CyvivioPanel5 = New allaNia.CyvivioPanel()
        Me.CyvivioPanel4 = New allaNia.CyvivioPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CyvivioPanel3 = New allaNia.CyvivioPanel()
        Me.CyvivioPanel2 = New allaNia.CyvivioPanel()
        Me.CyvivioPanel1 = New allaNia.CyvivioPanel()
        Me.CyvivioPanel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'CyvivioPanel6
        '
        Me.CyvivioPanel6.BackColor = System.Drawing.Color.Brown
        Me.CyvivioPanel6.BackColor2 = System.Drawing.Color.GreenYellow
        Me.CyvivioPanel6.BorderBottom = System.Drawing.Color.GreenYellow
        Me.CyvivioPanel6.BorderLeft = System.Drawing.Color.GreenYellow
        Me.CyvivioPanel6.BorderRight = System.Drawing.Color.GreenYellow
        Me.CyvivioPanel6.BorderTop = System.Drawing.Color.GreenYellow
        Me.CyvivioPanel6.LinearGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.CyvivioPanel6.Location = New System.Drawing.Point(357, 23)
        Me.CyvivioPanel6.Name = "CyvivioPanel6"
        Me.CyvivioPanel6.Size = New System.Drawing.Size(72, 130)
        Me.CyvivioPanel6.TabIndex = 5
        '
        'CyvivioPanel5
        '
        Me.CyvivioPanel5.BackColor = System.Drawing.SystemColors.Window
        Me.CyvivioPanel5.BackColor2 = System.Drawing.Color.Firebrick
        Me.CyvivioPanel5.BorderBottom = System.Drawing.Color.Black
        Me.CyvivioPanel5.BorderLeft = System.Drawing.Color.Black
        Me.CyvivioPanel5.BorderRight = System.Drawing.Color.Black
        Me.CyvivioPanel5.BorderTop = System.Drawing.Color.Black
        Me.CyvivioPanel5.LinearGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.CyvivioPanel5.Location = New System.Drawing.Point(276, 23)
        Me.CyvivioPanel5.Name = "CyvivioPanel5"
        Me.CyvivioPanel5.Size = New System.Drawing.Size(72, 130)
        Me.CyvivioPanel5.TabIndex = 4
        '
        'CyvivioPanel4
        '
        Me.CyvivioPanel4.BackColor = System.Drawing.Color.OldLace
        Me.CyvivioPanel4.BackColor2 = System.Drawing.Color.DarkMagenta
        Me.CyvivioPanel4.BorderBottom = System.Drawing.SystemColors.ActiveCaption
        Me.CyvivioPanel4.BorderLeft = System.Drawing.SystemColors.ActiveCaption
        Me.CyvivioPanel4.BorderRight = System.Drawing.Color.SeaShell
        Me.CyvivioPanel4.BorderTop = System.Drawing.Color.Black
        Me.CyvivioPanel4.Controls.Add(Me.Label1)
        Me.CyvivioPanel4.LinearGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.CyvivioPanel4.Location = New System.Drawing.Point(24, 159)
        Me.CyvivioPanel4.Name = "CyvivioPanel4"
        Me.CyvivioPanel4.Size = New System.Drawing.Size(405, 70)
        Me.CyvivioPanel4.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(89, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(248, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "You can use transparent labels..."
        '
        'CyvivioPanel3
        '
        Me.CyvivioPanel3.BackColor = System.Drawing.Color.White
        Me.CyvivioPanel3.BackColor2 = System.Drawing.Color.DimGray
        Me.CyvivioPanel3.BorderBottom = System.Drawing.Color.Black
        Me.CyvivioPanel3.BorderLeft = System.Drawing.Color.Black
        Me.CyvivioPanel3.BorderRight = System.Drawing.Color.Black
        Me.CyvivioPanel3.BorderTop = System.Drawing.Color.White
        Me.CyvivioPanel3.LinearGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.CyvivioPanel3.Location = New System.Drawing.Point(198, 23)
        Me.CyvivioPanel3.Name = "CyvivioPanel3"
        Me.CyvivioPanel3.Size = New System.Drawing.Size(72, 130)
        Me.CyvivioPanel3.TabIndex = 2
        '
        'CyvivioPanel2
        '
        Me.CyvivioPanel2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.CyvivioPanel2.BackColor2 = System.Drawing.SystemColors.InactiveCaptionText
        Me.CyvivioPanel2.BorderBottom = System.Drawing.Color.Black
        Me.CyvivioPanel2.BorderLeft = System.Drawing.Color.Black
        Me.CyvivioPanel2.BorderRight = System.Drawing.Color.Gold
        Me.CyvivioPanel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CyvivioPanel2.BorderTop = System.Drawing.Color.Black
        Me.CyvivioPanel2.LinearGradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.CyvivioPanel2.Location = New System.Drawing.Point(116, 23)
        Me.CyvivioPanel2.Name = "CyvivioPanel2"
        Me.CyvivioPanel2.Size = New System.Drawing.Size(76, 130)
        Me.CyvivioPanel2.TabIndex = 1
        '
        'CyvivioPanel1
        '
        Me.CyvivioPanel1.BackColor = System.Drawing.Color.Gold
        Me.CyvivioPanel1.BackColor2 = System.Drawing.Color.Red
        Me.CyvivioPanel1.BorderBottom = System.Drawing.Color.Black
        Me.CyvivioPanel1.BorderLeft = System.Drawing.Color.Black
        Me.CyvivioPanel1.BorderRight = System.Drawing.Color.Gold
        Me.CyvivioPanel1.BorderTop = System.Drawing.Color.Black
        Me.CyvivioPanel1.LinearGradientMode = System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal
        Me.CyvivioPanel1.Location = New System.Drawing.Point(24, 23)
        Me.CyvivioPanel1.Name = "CyvivioPanel1"
        Me.CyvivioPanel1.Size = New System.Drawing.Size(83, 130)
        Me.CyvivioPanel1.TabIndex = 0
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(469, 258)
        Me.Controls.Add(Me.CyvivioPanel6)
        Me.Controls.Add(Me.CyvivioPanel5)
        Me.Controls.Add(Me.CyvivioPanel4)
        Me.Controls.Add(Me.CyvivioPanel3)
        Me.Controls.Add(Me.CyvivioPanel2)
        Me.Controls.Add(Me.CyvivioPanel1)
        Me.DoubleBuffered = True
        Me.Name = "Form1"
        Me.Text = "Testing AltePanel"
        Me.CyvivioPanel4.ResumeLayout(False)
        Me.CyvivioPanel4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CyvivioPanel1 As allaNia.CyvivioPanel
    Friend WithEvents CyvivioPanel2 As allaNia.CyvivioPanel
    Friend WithEvents CyvivioPanel3 As allaNia.CyvivioPanel
    Friend WithEvents CyvivioPanel4 As allaNia.CyvivioPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CyvivioPanel5 As allaNia.CyvivioPanel
    Friend WithEvents CyvivioPanel6 As allaNia.CyvivioPanel
End Class
End Namespace
