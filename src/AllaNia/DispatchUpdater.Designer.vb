Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DispatchUpdater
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnUPdate = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.PnlHeader = New System.Windows.Forms.Panel()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.BtnMx = New System.Windows.Forms.Button()
        Me.TxtDespby = New System.Windows.Forms.TextBox()
        Me.TxtDmCod = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DtpDtf = New System.Windows.Forms.DateTimePicker()
        Me.DtpTo = New System.Windows.Forms.DateTimePicker()
        Me.RdALL = New System.Windows.Forms.RadioButton()
        Me.RdPeding = New System.Windows.Forms.RadioButton()
        Me.RdUpdated = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LblBranchCap = New System.Windows.Forms.Label()
        Me.LblBranch = New System.Windows.Forms.TextBox()
        Me.txtBranch = New System.Windows.Forms.TextBox()
        Me.BtnGenerate = New System.Windows.Forms.Button()
        Me.Dgvdis = New System.Windows.Forms.DataGridView()
        Me.DbService1 = New allaNia.DBService.DBService()
        Me.PnlHeader.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.Dgvdis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(70, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 16)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Dispatch Update"
        '
        'BtnUPdate
        '
        Me.BtnUPdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnUPdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnUPdate.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUPdate.ForeColor = System.Drawing.Color.White
        Me.BtnUPdate.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnUPdate.Location = New System.Drawing.Point(621, 428)
        Me.BtnUPdate.Name = "BtnUPdate"
        Me.BtnUPdate.Size = New System.Drawing.Size(109, 33)
        Me.BtnUPdate.TabIndex = 21
        Me.BtnUPdate.Text = "Update"
        Me.BtnUPdate.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExit.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExit.ForeColor = System.Drawing.Color.White
        Me.BtnExit.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnExit.Location = New System.Drawing.Point(735, 428)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(109, 33)
        Me.BtnExit.TabIndex = 22
        Me.BtnExit.TabStop = False
        Me.BtnExit.Text = "&Close"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'PnlHeader
        '
        Me.PnlHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PnlHeader.Controls.Add(Me.Button5)
        Me.PnlHeader.Controls.Add(Me.Button6)
        Me.PnlHeader.Controls.Add(Me.BtnMx)
        Me.PnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.PnlHeader.Name = "PnlHeader"
        Me.PnlHeader.Size = New System.Drawing.Size(1006, 19)
        Me.PnlHeader.TabIndex = 40
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Maroon
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.Black
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Button5.Location = New System.Drawing.Point(964, 2)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(22, 14)
        Me.Button5.TabIndex = 33
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Olive
        Me.Button6.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.White
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Button6.Location = New System.Drawing.Point(940, 2)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(22, 14)
        Me.Button6.TabIndex = 32
        Me.Button6.UseVisualStyleBackColor = False
        '
        'BtnMx
        '
        Me.BtnMx.BackColor = System.Drawing.Color.Teal
        Me.BtnMx.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnMx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnMx.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMx.ForeColor = System.Drawing.Color.White
        Me.BtnMx.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnMx.Location = New System.Drawing.Point(914, 2)
        Me.BtnMx.Name = "BtnMx"
        Me.BtnMx.Size = New System.Drawing.Size(22, 14)
        Me.BtnMx.TabIndex = 32
        Me.BtnMx.UseVisualStyleBackColor = False
        '
        'TxtDespby
        '
        Me.TxtDespby.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtDespby.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDespby.ForeColor = System.Drawing.Color.Black
        Me.TxtDespby.Location = New System.Drawing.Point(218, 432)
        Me.TxtDespby.Name = "TxtDespby"
        Me.TxtDespby.Size = New System.Drawing.Size(391, 23)
        Me.TxtDespby.TabIndex = 20
        Me.TxtDespby.TabStop = False
        '
        'TxtDmCod
        '
        Me.TxtDmCod.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TxtDmCod.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDmCod.ForeColor = System.Drawing.Color.Black
        Me.TxtDmCod.Location = New System.Drawing.Point(218, 461)
        Me.TxtDmCod.Name = "TxtDmCod"
        Me.TxtDmCod.Size = New System.Drawing.Size(118, 23)
        Me.TxtDmCod.TabIndex = 1
        Me.TxtDmCod.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(361, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 17)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Date from"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(118, 433)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(94, 17)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Dispatched By"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(595, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 17)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "Date to"
        '
        'DtpDtf
        '
        Me.DtpDtf.CalendarFont = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpDtf.CalendarForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DtpDtf.CalendarMonthBackground = System.Drawing.Color.WhiteSmoke
        Me.DtpDtf.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.DtpDtf.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpDtf.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DtpDtf.Location = New System.Drawing.Point(436, 19)
        Me.DtpDtf.Name = "DtpDtf"
        Me.DtpDtf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DtpDtf.Size = New System.Drawing.Size(129, 23)
        Me.DtpDtf.TabIndex = 1
        '
        'DtpTo
        '
        Me.DtpTo.CalendarFont = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpTo.CalendarForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DtpTo.CalendarMonthBackground = System.Drawing.Color.WhiteSmoke
        Me.DtpTo.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.DtpTo.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DtpTo.Location = New System.Drawing.Point(670, 14)
        Me.DtpTo.Name = "DtpTo"
        Me.DtpTo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DtpTo.Size = New System.Drawing.Size(129, 23)
        Me.DtpTo.TabIndex = 2
        '
        'RdALL
        '
        Me.RdALL.AutoSize = True
        Me.RdALL.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RdALL.Location = New System.Drawing.Point(274, 48)
        Me.RdALL.Name = "RdALL"
        Me.RdALL.Size = New System.Drawing.Size(41, 21)
        Me.RdALL.TabIndex = 10
        Me.RdALL.TabStop = True
        Me.RdALL.Text = "All"
        Me.RdALL.UseVisualStyleBackColor = True
        '
        'RdPeding
        '
        Me.RdPeding.AutoSize = True
        Me.RdPeding.Checked = True
        Me.RdPeding.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RdPeding.Location = New System.Drawing.Point(358, 48)
        Me.RdPeding.Name = "RdPeding"
        Me.RdPeding.Size = New System.Drawing.Size(76, 21)
        Me.RdPeding.TabIndex = 11
        Me.RdPeding.TabStop = True
        Me.RdPeding.Text = "Pending"
        Me.RdPeding.UseVisualStyleBackColor = True
        '
        'RdUpdated
        '
        Me.RdUpdated.AutoSize = True
        Me.RdUpdated.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RdUpdated.Location = New System.Drawing.Point(461, 48)
        Me.RdUpdated.Name = "RdUpdated"
        Me.RdUpdated.Size = New System.Drawing.Size(78, 21)
        Me.RdUpdated.TabIndex = 12
        Me.RdUpdated.TabStop = True
        Me.RdUpdated.Text = "Updated"
        Me.RdUpdated.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.LblBranchCap)
        Me.Panel1.Controls.Add(Me.LblBranch)
        Me.Panel1.Controls.Add(Me.txtBranch)
        Me.Panel1.Controls.Add(Me.BtnGenerate)
        Me.Panel1.Controls.Add(Me.BtnExit)
        Me.Panel1.Controls.Add(Me.BtnUPdate)
        Me.Panel1.Controls.Add(Me.Dgvdis)
        Me.Panel1.Controls.Add(Me.RdUpdated)
        Me.Panel1.Controls.Add(Me.RdPeding)
        Me.Panel1.Controls.Add(Me.RdALL)
        Me.Panel1.Controls.Add(Me.DtpTo)
        Me.Panel1.Controls.Add(Me.DtpDtf)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.TxtDmCod)
        Me.Panel1.Controls.Add(Me.TxtDespby)
        Me.Panel1.Location = New System.Drawing.Point(6, 70)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(988, 532)
        Me.Panel1.TabIndex = 33
        '
        'LblBranchCap
        '
        Me.LblBranchCap.AutoSize = True
        Me.LblBranchCap.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBranchCap.ForeColor = System.Drawing.Color.Black
        Me.LblBranchCap.Location = New System.Drawing.Point(27, 19)
        Me.LblBranchCap.Name = "LblBranchCap"
        Me.LblBranchCap.Size = New System.Drawing.Size(42, 17)
        Me.LblBranchCap.TabIndex = 46
        Me.LblBranchCap.Text = "Brach"
        Me.LblBranchCap.Visible = False
        '
        'LblBranch
        '
        Me.LblBranch.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblBranch.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBranch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblBranch.Location = New System.Drawing.Point(145, 16)
        Me.LblBranch.Name = "LblBranch"
        Me.LblBranch.ReadOnly = True
        Me.LblBranch.Size = New System.Drawing.Size(216, 23)
        Me.LblBranch.TabIndex = 45
        Me.LblBranch.TabStop = False
        Me.LblBranch.Visible = False
        '
        'txtBranch
        '
        Me.txtBranch.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBranch.ForeColor = System.Drawing.Color.Black
        Me.txtBranch.Location = New System.Drawing.Point(75, 16)
        Me.txtBranch.MaxLength = 3
        Me.txtBranch.Name = "txtBranch"
        Me.txtBranch.Size = New System.Drawing.Size(64, 23)
        Me.txtBranch.TabIndex = 0
        Me.txtBranch.Visible = False
        '
        'BtnGenerate
        '
        Me.BtnGenerate.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnGenerate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnGenerate.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnGenerate.ForeColor = System.Drawing.Color.White
        Me.BtnGenerate.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnGenerate.Location = New System.Drawing.Point(690, 48)
        Me.BtnGenerate.Name = "BtnGenerate"
        Me.BtnGenerate.Size = New System.Drawing.Size(109, 33)
        Me.BtnGenerate.TabIndex = 15
        Me.BtnGenerate.Text = "&Generate"
        Me.BtnGenerate.UseVisualStyleBackColor = False
        '
        'Dgvdis
        '
        Me.Dgvdis.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dgvdis.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Dgvdis.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Dgvdis.DefaultCellStyle = DataGridViewCellStyle2
        Me.Dgvdis.Location = New System.Drawing.Point(37, 95)
        Me.Dgvdis.Name = "Dgvdis"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dgvdis.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Dgvdis.Size = New System.Drawing.Size(929, 322)
        Me.Dgvdis.TabIndex = 25
        '
        'DbService1
        '
        Me.DbService1.Url = "http://localhost:64461/WebService.asmx"
        Me.DbService1.UseDefaultCredentials = True
        '
        'DispatchUpdater
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1006, 608)
        Me.Controls.Add(Me.PnlHeader)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "DispatchUpdater"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dispatch Update"
        Me.PnlHeader.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Dgvdis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnUPdate As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents PnlHeader As System.Windows.Forms.Panel
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents BtnMx As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents TxtDespby As System.Windows.Forms.TextBox
    Friend WithEvents TxtDmCod As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DtpDtf As System.Windows.Forms.DateTimePicker
    Friend WithEvents DtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents RdALL As System.Windows.Forms.RadioButton
    Friend WithEvents RdPeding As System.Windows.Forms.RadioButton
    Friend WithEvents RdUpdated As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Dgvdis As System.Windows.Forms.DataGridView
    Friend WithEvents BtnGenerate As System.Windows.Forms.Button
    Friend WithEvents LblBranchCap As System.Windows.Forms.Label
    Friend WithEvents LblBranch As System.Windows.Forms.TextBox
    Friend WithEvents txtBranch As System.Windows.Forms.TextBox
    Friend WithEvents DbService1 As allaNia.DBService.DBService
End Class
End Namespace
