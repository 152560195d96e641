Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EINVUpload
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EINVUpload))
        Me.PanelMain = New System.Windows.Forms.Panel()
        Me.RptView = New System.Windows.Forms.DataGridView()
        Me.PanelBottom = New System.Windows.Forms.Panel()
        Me.BtnUpload = New System.Windows.Forms.Button()
        Me.BtnNextSrch = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Txtsrch = New System.Windows.Forms.TextBox()
        Me.btnexit = New System.Windows.Forms.Button()
        Me.BtnGenerate = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.DtpFr = New System.Windows.Forms.DateTimePicker()
        Me.CmbFirm = New System.Windows.Forms.ComboBox()
        Me.LblBc = New System.Windows.Forms.Label()
        Me.txtBc = New System.Windows.Forms.TextBox()
        Me.lblbr = New System.Windows.Forms.Label()
        Me.PanelMain.SuspendLayout()
        CType(Me.RptView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelMain
        '
        Me.PanelMain.Controls.Add(Me.RptView)
        Me.PanelMain.Controls.Add(Me.PanelBottom)
        Me.PanelMain.Location = New System.Drawing.Point(49, 171)
        Me.PanelMain.Name = "PanelMain"
        Me.PanelMain.Size = New System.Drawing.Size(1183, 246)
        Me.PanelMain.TabIndex = 299
        '
        'RptView
        '
        Me.RptView.AllowDrop = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RptView.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.RptView.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RptView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.RptView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.RptView.DefaultCellStyle = DataGridViewCellStyle3
        Me.RptView.Location = New System.Drawing.Point(9, 17)
        Me.RptView.Name = "RptView"
        Me.RptView.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RptView.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.RptView.RowHeadersVisible = False
        Me.RptView.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RptView.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.RptView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.RptView.Size = New System.Drawing.Size(888, 112)
        Me.RptView.TabIndex = 293
        Me.RptView.TabStop = False
        '
        'PanelBottom
        '
        Me.PanelBottom.Controls.Add(Me.BtnUpload)
        Me.PanelBottom.Controls.Add(Me.BtnNextSrch)
        Me.PanelBottom.Controls.Add(Me.Button1)
        Me.PanelBottom.Controls.Add(Me.Txtsrch)
        Me.PanelBottom.Controls.Add(Me.btnexit)
        Me.PanelBottom.Controls.Add(Me.BtnGenerate)
        Me.PanelBottom.Location = New System.Drawing.Point(9, 185)
        Me.PanelBottom.Name = "PanelBottom"
        Me.PanelBottom.Size = New System.Drawing.Size(1164, 58)
        Me.PanelBottom.TabIndex = 292
        '
        'BtnUpload
        '
        Me.BtnUpload.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnUpload.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnUpload.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUpload.ForeColor = System.Drawing.Color.White
        Me.BtnUpload.Image = My.Resources.Resources.APPTL
        Me.BtnUpload.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnUpload.Location = New System.Drawing.Point(411, 7)
        Me.BtnUpload.Name = "BtnUpload"
        Me.BtnUpload.Size = New System.Drawing.Size(88, 45)
        Me.BtnUpload.TabIndex = 301
        Me.BtnUpload.Text = "Upload"
        Me.BtnUpload.UseVisualStyleBackColor = False
        '
        'BtnNextSrch
        '
        Me.BtnNextSrch.BackColor = System.Drawing.Color.Transparent
        Me.BtnNextSrch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnNextSrch.CausesValidation = False
        Me.BtnNextSrch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnNextSrch.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BtnNextSrch.ForeColor = System.Drawing.Color.DimGray
        Me.BtnNextSrch.Image = My.Resources.Resources.zoom
        Me.BtnNextSrch.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnNextSrch.Location = New System.Drawing.Point(794, 16)
        Me.BtnNextSrch.Name = "BtnNextSrch"
        Me.BtnNextSrch.Size = New System.Drawing.Size(112, 24)
        Me.BtnNextSrch.TabIndex = 299
        Me.BtnNextSrch.TabStop = False
        Me.BtnNextSrch.Text = "Find Next"
        Me.BtnNextSrch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnNextSrch.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.CausesValidation = False
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = My.Resources.Resources.zoom
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(739, 18)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(32, 24)
        Me.Button1.TabIndex = 298
        Me.Button1.TabStop = False
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Txtsrch
        '
        Me.Txtsrch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtsrch.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtsrch.Location = New System.Drawing.Point(599, 18)
        Me.Txtsrch.MaxLength = 0
        Me.Txtsrch.Name = "Txtsrch"
        Me.Txtsrch.Size = New System.Drawing.Size(136, 23)
        Me.Txtsrch.TabIndex = 297
        Me.Txtsrch.TabStop = False
        '
        'btnexit
        '
        Me.btnexit.BackColor = System.Drawing.Color.SteelBlue
        Me.btnexit.CausesValidation = False
        Me.btnexit.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnexit.ForeColor = System.Drawing.Color.White
        Me.btnexit.Image = CType(resources.GetObject("btnexit.Image"), System.Drawing.Image)
        Me.btnexit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnexit.Location = New System.Drawing.Point(505, 6)
        Me.btnexit.Name = "btnexit"
        Me.btnexit.Size = New System.Drawing.Size(88, 45)
        Me.btnexit.TabIndex = 292
        Me.btnexit.Text = "&Close"
        Me.btnexit.UseVisualStyleBackColor = False
        '
        'BtnGenerate
        '
        Me.BtnGenerate.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnGenerate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnGenerate.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnGenerate.ForeColor = System.Drawing.Color.White
        Me.BtnGenerate.Image = My.Resources.Resources.check
        Me.BtnGenerate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnGenerate.Location = New System.Drawing.Point(223, 8)
        Me.BtnGenerate.Name = "BtnGenerate"
        Me.BtnGenerate.Size = New System.Drawing.Size(88, 45)
        Me.BtnGenerate.TabIndex = 293
        Me.BtnGenerate.Text = "&Ok"
        Me.BtnGenerate.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.DimGray
        Me.Label10.Location = New System.Drawing.Point(524, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(74, 16)
        Me.Label10.TabIndex = 296
        Me.Label10.Text = "Date"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DtpFr
        '
        Me.DtpFr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.DtpFr.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpFr.Location = New System.Drawing.Point(640, 21)
        Me.DtpFr.Name = "DtpFr"
        Me.DtpFr.Size = New System.Drawing.Size(110, 20)
        Me.DtpFr.TabIndex = 1
        '
        'CmbFirm
        '
        Me.CmbFirm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFirm.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbFirm.FormattingEnabled = True
        Me.CmbFirm.Location = New System.Drawing.Point(8, 20)
        Me.CmbFirm.Name = "CmbFirm"
        Me.CmbFirm.Size = New System.Drawing.Size(279, 21)
        Me.CmbFirm.TabIndex = 0
        Me.CmbFirm.TabStop = False
        Me.CmbFirm.Visible = False
        '
        'LblBc
        '
        Me.LblBc.BackColor = System.Drawing.Color.AliceBlue
        Me.LblBc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblBc.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBc.Location = New System.Drawing.Point(426, 22)
        Me.LblBc.Name = "LblBc"
        Me.LblBc.Size = New System.Drawing.Size(172, 20)
        Me.LblBc.TabIndex = 392
        Me.LblBc.Visible = False
        '
        'txtBc
        '
        Me.txtBc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBc.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBc.Location = New System.Drawing.Point(345, 21)
        Me.txtBc.MaxLength = 3
        Me.txtBc.Name = "txtBc"
        Me.txtBc.Size = New System.Drawing.Size(75, 23)
        Me.txtBc.TabIndex = 1
        Me.txtBc.Visible = False
        '
        'lblbr
        '
        Me.lblbr.AutoSize = True
        Me.lblbr.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblbr.ForeColor = System.Drawing.Color.Black
        Me.lblbr.Location = New System.Drawing.Point(297, 24)
        Me.lblbr.Name = "lblbr"
        Me.lblbr.Size = New System.Drawing.Size(53, 16)
        Me.lblbr.TabIndex = 393
        Me.lblbr.Text = "Branch:"
        Me.lblbr.Visible = False
        '
        'EINVUpload
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1234, 537)
        Me.Controls.Add(Me.LblBc)
        Me.Controls.Add(Me.txtBc)
        Me.Controls.Add(Me.lblbr)
        Me.Controls.Add(Me.CmbFirm)
        Me.Controls.Add(Me.PanelMain)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.DtpFr)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "EINVUpload"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "E-Invoice Upload"
        Me.PanelMain.ResumeLayout(False)
        CType(Me.RptView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelBottom.ResumeLayout(False)
        Me.PanelBottom.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Friend WithEvents RptView As System.Windows.Forms.DataGridView
    Friend WithEvents PanelBottom As System.Windows.Forms.Panel
    Friend WithEvents BtnNextSrch As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Txtsrch As System.Windows.Forms.TextBox
    Friend WithEvents btnexit As System.Windows.Forms.Button
    Friend WithEvents BtnGenerate As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents DtpFr As System.Windows.Forms.DateTimePicker
    Friend WithEvents BtnUpload As System.Windows.Forms.Button
    Friend WithEvents CmbFirm As System.Windows.Forms.ComboBox
    Friend WithEvents LblBc As System.Windows.Forms.Label
    Friend WithEvents txtBc As System.Windows.Forms.TextBox
    Friend WithEvents lblbr As System.Windows.Forms.Label
End Class
End Namespace
