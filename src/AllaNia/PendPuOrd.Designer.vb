Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PendPuOrd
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
        Me.DbService1 = New allaNia.DBService.DBService()
        Me.DgvOrd = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DtpFr = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DtPto = New System.Windows.Forms.DateTimePicker()
        Me.lblbr = New System.Windows.Forms.Label()
        Me.txtBc = New System.Windows.Forms.TextBox()
        Me.LblBc = New System.Windows.Forms.Label()
        Me.CmbOpt = New System.Windows.Forms.ComboBox()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        CType(Me.DgvOrd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DbService1
        '
        Me.DbService1.Url = "http://localhost:64461/WebService.asmx"
        Me.DbService1.UseDefaultCredentials = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "From"
        '
        'DtpFr
        '
        Me.DtpFr.CustomFormat = "dd/MM/yyyy"
        Me.DtpFr.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpFr.Location = New System.Drawing.Point(60, 13)
        Me.DtpFr.Name = "DtpFr"
        Me.DtpFr.Size = New System.Drawing.Size(96, 20)
        Me.DtpFr.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(168, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "To"
        '
        'DtPto
        '
        Me.DtPto.CustomFormat = "dd/MM/yyyy"
        Me.DtPto.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtPto.Location = New System.Drawing.Point(196, 13)
        Me.DtPto.Name = "DtPto"
        Me.DtPto.Size = New System.Drawing.Size(96, 20)
        Me.DtPto.TabIndex = 1
        '
        'lblbr
        '
        Me.lblbr.AutoSize = True
        Me.lblbr.Location = New System.Drawing.Point(306, 16)
        Me.lblbr.Name = "lblbr"
        Me.lblbr.Size = New System.Drawing.Size(41, 13)
        Me.lblbr.TabIndex = 22
        Me.lblbr.Text = "Branch"
        Me.lblbr.Visible = False
        '
        'txtBc
        '
        Me.txtBc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBc.Location = New System.Drawing.Point(353, 13)
        Me.txtBc.Name = "txtBc"
        Me.txtBc.Size = New System.Drawing.Size(60, 20)
        Me.txtBc.TabIndex = 2
        Me.txtBc.Visible = False
        '
        'LblBc
        '
        Me.LblBc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblBc.Location = New System.Drawing.Point(419, 13)
        Me.LblBc.Name = "LblBc"
        Me.LblBc.Size = New System.Drawing.Size(180, 20)
        Me.LblBc.TabIndex = 23
        Me.LblBc.Visible = False
        '
        'CmbOpt
        '
        Me.CmbOpt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbOpt.FormattingEnabled = True
        Me.CmbOpt.Items.AddRange(New Object() {"All", "Pending", "Approved"})
        Me.CmbOpt.Location = New System.Drawing.Point(15, 45)
        Me.CmbOpt.Name = "CmbOpt"
        Me.CmbOpt.Size = New System.Drawing.Size(121, 21)
        Me.CmbOpt.TabIndex = 3
        '
        'BtnOk
        '
        Me.BtnOk.Location = New System.Drawing.Point(620, 10)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(75, 25)
        Me.BtnOk.TabIndex = 6
        Me.BtnOk.Text = "&Show"
        Me.BtnOk.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(701, 10)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(75, 25)
        Me.BtnClose.TabIndex = 7
        Me.BtnClose.Text = "&Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'DgvOrd
        '
        Me.DgvOrd.AllowUserToAddRows = False
        Me.DgvOrd.AllowUserToDeleteRows = False
        Me.DgvOrd.BackgroundColor = System.Drawing.Color.White
        Me.DgvOrd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvOrd.Location = New System.Drawing.Point(12, 75)
        Me.DgvOrd.Name = "DgvOrd"
        Me.DgvOrd.ReadOnly = True
        Me.DgvOrd.RowHeadersVisible = False
        Me.DgvOrd.Size = New System.Drawing.Size(905, 518)
        Me.DgvOrd.TabIndex = 8
        '
        'PendPuOrd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(929, 605)
        Me.Controls.Add(Me.DgvOrd)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.CmbOpt)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.LblBc)
        Me.Controls.Add(Me.txtBc)
        Me.Controls.Add(Me.lblbr)
        Me.Controls.Add(Me.DtPto)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DtpFr)
        Me.Controls.Add(Me.Label1)
        Me.KeyPreview = True
        Me.Name = "PendPuOrd"
        Me.Text = "Pending Purchase Order"
        CType(Me.DgvOrd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DbService1 As allaNia.DBService.DBService
    Friend WithEvents DgvOrd As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DtpFr As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DtPto As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblbr As System.Windows.Forms.Label
    Friend WithEvents txtBc As System.Windows.Forms.TextBox
    Friend WithEvents LblBc As System.Windows.Forms.Label
    Friend WithEvents CmbOpt As System.Windows.Forms.ComboBox
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
End Class
End Namespace
