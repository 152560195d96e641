Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Display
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
        Me.DgvDisp = New System.Windows.Forms.DataGridView()
        Me.PanelBot = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblNet = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Lblpaid = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblBalance = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LblOffer = New System.Windows.Forms.Label()
        Me.PicNext = New System.Windows.Forms.PictureBox()
        CType(Me.DgvDisp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelBot.SuspendLayout()
        CType(Me.PicNext, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DgvDisp
        '
        Me.DgvDisp.AllowUserToAddRows = False
        Me.DgvDisp.AllowUserToDeleteRows = False
        Me.DgvDisp.ReadOnly = True
        Me.DgvDisp.RowHeadersVisible = False
        Me.DgvDisp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvDisp.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.DgvDisp.Name = "DgvDisp"
        Me.DgvDisp.TabIndex = 0
        '
        'PanelBot
        '
        Me.PanelBot.BackColor = System.Drawing.Color.SteelBlue
        Me.PanelBot.Controls.Add(Me.Label1)
        Me.PanelBot.Controls.Add(Me.LblNet)
        Me.PanelBot.Controls.Add(Me.Label2)
        Me.PanelBot.Controls.Add(Me.Lblpaid)
        Me.PanelBot.Controls.Add(Me.Label3)
        Me.PanelBot.Controls.Add(Me.LblBalance)
        Me.PanelBot.Controls.Add(Me.Label4)
        Me.PanelBot.Controls.Add(Me.LblOffer)
        Me.PanelBot.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBot.ForeColor = System.Drawing.Color.White
        Me.PanelBot.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold)
        Me.PanelBot.Name = "PanelBot"
        Me.PanelBot.Size = New System.Drawing.Size(640, 80)
        Me.PanelBot.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 28)
        Me.Label1.Text = "Net"
        '
        'LblNet
        '
        Me.LblNet.Location = New System.Drawing.Point(110, 8)
        Me.LblNet.Name = "LblNet"
        Me.LblNet.Size = New System.Drawing.Size(190, 28)
        Me.LblNet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(320, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 28)
        Me.Label2.Text = "Paid"
        '
        'Lblpaid
        '
        Me.Lblpaid.Location = New System.Drawing.Point(430, 8)
        Me.Lblpaid.Name = "Lblpaid"
        Me.Lblpaid.Size = New System.Drawing.Size(190, 28)
        Me.Lblpaid.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 28)
        Me.Label3.Text = "Balance"
        '
        'LblBalance
        '
        Me.LblBalance.Location = New System.Drawing.Point(110, 44)
        Me.LblBalance.Name = "LblBalance"
        Me.LblBalance.Size = New System.Drawing.Size(190, 28)
        Me.LblBalance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(320, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 28)
        Me.Label4.Text = "Saving"
        '
        'LblOffer
        '
        Me.LblOffer.Location = New System.Drawing.Point(430, 44)
        Me.LblOffer.Name = "LblOffer"
        Me.LblOffer.Size = New System.Drawing.Size(190, 28)
        Me.LblOffer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PicNext
        '
        Me.PicNext.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicNext.Name = "PicNext"
        Me.PicNext.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicNext.TabStop = False
        Me.PicNext.Visible = False
        '
        'Display
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 400)
        Me.Controls.Add(Me.DgvDisp)
        Me.Controls.Add(Me.PicNext)
        Me.Controls.Add(Me.PanelBot)
        Me.Name = "Display"
        Me.ShowInTaskbar = False
        Me.Text = "Display"
        CType(Me.DgvDisp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelBot.ResumeLayout(False)
        CType(Me.PicNext, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DgvDisp As System.Windows.Forms.DataGridView
    Friend WithEvents PanelBot As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblNet As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Lblpaid As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LblBalance As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LblOffer As System.Windows.Forms.Label
    Friend WithEvents PicNext As System.Windows.Forms.PictureBox
End Class
End Namespace
