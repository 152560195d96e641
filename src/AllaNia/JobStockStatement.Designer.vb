Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JobStockStatement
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.DbService1 = New allaNia.DBService.DBService()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.DtpFr = New System.Windows.Forms.DateTimePicker()
        Me.LblBc = New System.Windows.Forms.Label()
        Me.txtBc = New System.Windows.Forms.TextBox()
        Me.lblbr = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DtPto = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.BtnOk = New System.Windows.Forms.Button()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GridControl1
        '
        Me.GridControl1.Location = New System.Drawing.Point(2, 2)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(699, 170)
        Me.GridControl1.TabIndex = 3
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsBehavior.ReadOnly = True
        Me.GridView1.OptionsView.ShowFooter = True
        '
        'DbService1
        '
        Me.DbService1.Url = "http://localhost:64461/WebService.asmx"
        Me.DbService1.UseDefaultCredentials = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.GridControl1)
        Me.Panel1.Location = New System.Drawing.Point(12, 47)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(905, 546)
        Me.Panel1.TabIndex = 196
        '
        'DtpFr
        '
        Me.DtpFr.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpFr.Location = New System.Drawing.Point(362, 15)
        Me.DtpFr.Name = "DtpFr"
        Me.DtpFr.Size = New System.Drawing.Size(110, 26)
        Me.DtpFr.TabIndex = 1
        '
        'LblBc
        '
        Me.LblBc.BackColor = System.Drawing.Color.AliceBlue
        Me.LblBc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblBc.Location = New System.Drawing.Point(138, 18)
        Me.LblBc.Name = "LblBc"
        Me.LblBc.Size = New System.Drawing.Size(172, 20)
        Me.LblBc.TabIndex = 202
        Me.LblBc.Visible = False
        '
        'txtBc
        '
        Me.txtBc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBc.Location = New System.Drawing.Point(57, 17)
        Me.txtBc.MaxLength = 3
        Me.txtBc.Name = "txtBc"
        Me.txtBc.Size = New System.Drawing.Size(75, 23)
        Me.txtBc.TabIndex = 0
        Me.txtBc.Visible = False
        '
        'lblbr
        '
        Me.lblbr.AutoSize = True
        Me.lblbr.Location = New System.Drawing.Point(9, 20)
        Me.lblbr.Name = "lblbr"
        Me.lblbr.Size = New System.Drawing.Size(53, 16)
        Me.lblbr.TabIndex = 203
        Me.lblbr.Text = "Branch:"
        Me.lblbr.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(478, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 19)
        Me.Label2.TabIndex = 201
        Me.Label2.Text = "To"
        '
        'DtPto
        '
        Me.DtPto.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtPto.Location = New System.Drawing.Point(509, 14)
        Me.DtPto.Name = "DtPto"
        Me.DtPto.Size = New System.Drawing.Size(110, 26)
        Me.DtPto.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(312, 19)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(44, 19)
        Me.Label10.TabIndex = 200
        Me.Label10.Text = "From"
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(719, 11)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(61, 31)
        Me.BtnClose.TabIndex = 4
        Me.BtnClose.Text = "Close"
        '
        'BtnOk
        '
        Me.BtnOk.Location = New System.Drawing.Point(652, 11)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(61, 31)
        Me.BtnOk.TabIndex = 3
        Me.BtnOk.Text = "Show"
        '
        'JobStockStatement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(1327, 487)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.DtpFr)
        Me.Controls.Add(Me.LblBc)
        Me.Controls.Add(Me.txtBc)
        Me.Controls.Add(Me.lblbr)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DtPto)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "JobStockStatement"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Job Stock Statement"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DbService1 As DBService.DBService
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents DtpFr As DateTimePicker
    Friend WithEvents LblBc As Label
    Friend WithEvents txtBc As TextBox
    Friend WithEvents lblbr As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents DtPto As DateTimePicker
    Friend WithEvents Label10 As Label
    Friend WithEvents BtnClose As Button
    Friend WithEvents BtnOk As Button
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
End Class
End Namespace
