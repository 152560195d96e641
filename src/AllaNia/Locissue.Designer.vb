Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Locissue
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PnlHeader = New System.Windows.Forms.Panel()
        Me.BtnHeaderClose = New System.Windows.Forms.Button()
        Me.BtnHeaderMax = New System.Windows.Forms.Button()
        Me.BtnHeaderMin = New System.Windows.Forms.Button()
        Me.DbService1 = New allaNia.DBService.DBService()
        Me.DtlPanel = New System.Windows.Forms.Panel()
        Me.DtpOrdt = New System.Windows.Forms.DateTimePicker()
        Me.TxtRc = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LblBranchCap = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblBranch = New System.Windows.Forms.TextBox()
        Me.LblRc = New System.Windows.Forms.TextBox()
        Me.LblCrcode = New System.Windows.Forms.TextBox()
        Me.txtBranch = New System.Windows.Forms.TextBox()
        Me.TxtCrCode = New System.Windows.Forms.TextBox()
        Me.TxtVno = New System.Windows.Forms.TextBox()
        Me.btnexit = New System.Windows.Forms.Button()
        Me.BtnUpdate = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.PanelMain = New System.Windows.Forms.Panel()
        Me.DgvItems = New System.Windows.Forms.DataGridView()
        Me.PnlHeader.SuspendLayout()
        Me.DtlPanel.SuspendLayout()
        Me.PanelMain.SuspendLayout()
        CType(Me.DgvItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(42, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 16)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Location Issue"
        '
        'PnlHeader
        '
        Me.PnlHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PnlHeader.Controls.Add(Me.BtnHeaderClose)
        Me.PnlHeader.Controls.Add(Me.BtnHeaderMax)
        Me.PnlHeader.Controls.Add(Me.BtnHeaderMin)
        Me.PnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.PnlHeader.Name = "PnlHeader"
        Me.PnlHeader.Size = New System.Drawing.Size(1014, 19)
        Me.PnlHeader.TabIndex = 41
        '
        'BtnHeaderClose
        '
        Me.BtnHeaderClose.BackColor = System.Drawing.Color.Maroon
        Me.BtnHeaderClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHeaderClose.Location = New System.Drawing.Point(984, 5)
        Me.BtnHeaderClose.Name = "BtnHeaderClose"
        Me.BtnHeaderClose.Size = New System.Drawing.Size(23, 14)
        Me.BtnHeaderClose.TabIndex = 33
        Me.BtnHeaderClose.TabStop = False
        Me.BtnHeaderClose.UseVisualStyleBackColor = False
        '
        'BtnHeaderMax
        '
        Me.BtnHeaderMax.BackColor = System.Drawing.Color.Olive
        Me.BtnHeaderMax.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHeaderMax.Location = New System.Drawing.Point(957, 5)
        Me.BtnHeaderMax.Name = "BtnHeaderMax"
        Me.BtnHeaderMax.Size = New System.Drawing.Size(23, 14)
        Me.BtnHeaderMax.TabIndex = 32
        Me.BtnHeaderMax.TabStop = False
        Me.BtnHeaderMax.UseVisualStyleBackColor = False
        '
        'BtnHeaderMin
        '
        Me.BtnHeaderMin.BackColor = System.Drawing.Color.Teal
        Me.BtnHeaderMin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHeaderMin.Location = New System.Drawing.Point(931, 5)
        Me.BtnHeaderMin.Name = "BtnHeaderMin"
        Me.BtnHeaderMin.Size = New System.Drawing.Size(23, 14)
        Me.BtnHeaderMin.TabIndex = 32
        Me.BtnHeaderMin.TabStop = False
        Me.BtnHeaderMin.UseVisualStyleBackColor = False
        '
        'DbService1
        '
        Me.DbService1.Url = "http://localhost:26060/WebService.asmx"
        Me.DbService1.UseDefaultCredentials = True
        '
        'DtlPanel
        '
        Me.DtlPanel.Controls.Add(Me.DtpOrdt)
        Me.DtlPanel.Controls.Add(Me.TxtRc)
        Me.DtlPanel.Controls.Add(Me.Label13)
        Me.DtlPanel.Controls.Add(Me.Label8)
        Me.DtlPanel.Controls.Add(Me.LblBranchCap)
        Me.DtlPanel.Controls.Add(Me.Label2)
        Me.DtlPanel.Controls.Add(Me.Label3)
        Me.DtlPanel.Controls.Add(Me.LblBranch)
        Me.DtlPanel.Controls.Add(Me.LblRc)
        Me.DtlPanel.Controls.Add(Me.LblCrcode)
        Me.DtlPanel.Controls.Add(Me.txtBranch)
        Me.DtlPanel.Controls.Add(Me.TxtCrCode)
        Me.DtlPanel.Controls.Add(Me.TxtVno)
        Me.DtlPanel.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtlPanel.Location = New System.Drawing.Point(0, 0)
        Me.DtlPanel.Name = "DtlPanel"
        Me.DtlPanel.Size = New System.Drawing.Size(839, 137)
        Me.DtlPanel.TabIndex = 0
        '
        'LblBranchCap
        '
        Me.LblBranchCap.AutoSize = True
        Me.LblBranchCap.Location = New System.Drawing.Point(36, 15)
        Me.LblBranchCap.Name = "LblBranchCap"
        Me.LblBranchCap.Size = New System.Drawing.Size(50, 17)
        Me.LblBranchCap.TabIndex = 32
        Me.LblBranchCap.Text = "Branch"
        Me.LblBranchCap.Visible = False
        '
        'txtBranch
        '
        Me.txtBranch.Location = New System.Drawing.Point(92, 12)
        Me.txtBranch.MaxLength = 3
        Me.txtBranch.Name = "txtBranch"
        Me.txtBranch.Size = New System.Drawing.Size(128, 23)
        Me.txtBranch.TabIndex = 0
        Me.txtBranch.Visible = False
        '
        'LblBranch
        '
        Me.LblBranch.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblBranch.Location = New System.Drawing.Point(227, 12)
        Me.LblBranch.Name = "LblBranch"
        Me.LblBranch.ReadOnly = True
        Me.LblBranch.Size = New System.Drawing.Size(256, 23)
        Me.LblBranch.TabIndex = 1
        Me.LblBranch.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(520, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 17)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Voucher No."
        '
        'TxtVno
        '
        Me.TxtVno.Location = New System.Drawing.Point(610, 12)
        Me.TxtVno.Name = "TxtVno"
        Me.TxtVno.Size = New System.Drawing.Size(100, 23)
        Me.TxtVno.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 17)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "Location"
        '
        'TxtCrCode
        '
        Me.TxtCrCode.Location = New System.Drawing.Point(92, 42)
        Me.TxtCrCode.Name = "TxtCrCode"
        Me.TxtCrCode.Size = New System.Drawing.Size(124, 23)
        Me.TxtCrCode.TabIndex = 2
        '
        'LblCrcode
        '
        Me.LblCrcode.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblCrcode.Location = New System.Drawing.Point(227, 41)
        Me.LblCrcode.Name = "LblCrcode"
        Me.LblCrcode.ReadOnly = True
        Me.LblCrcode.Size = New System.Drawing.Size(256, 23)
        Me.LblCrcode.TabIndex = 3
        Me.LblCrcode.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(50, 73)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(36, 17)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "Date"
        '
        'DtpOrdt
        '
        Me.DtpOrdt.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DtpOrdt.Location = New System.Drawing.Point(92, 71)
        Me.DtpOrdt.Name = "DtpOrdt"
        Me.DtpOrdt.Size = New System.Drawing.Size(121, 23)
        Me.DtpOrdt.TabIndex = 4
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(21, 100)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 17)
        Me.Label13.TabIndex = 31
        Me.Label13.Text = "Sales Rep"
        '
        'TxtRc
        '
        Me.TxtRc.Location = New System.Drawing.Point(92, 95)
        Me.TxtRc.Name = "TxtRc"
        Me.TxtRc.Size = New System.Drawing.Size(123, 23)
        Me.TxtRc.TabIndex = 5
        '
        'LblRc
        '
        Me.LblRc.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblRc.Location = New System.Drawing.Point(227, 94)
        Me.LblRc.Name = "LblRc"
        Me.LblRc.ReadOnly = True
        Me.LblRc.Size = New System.Drawing.Size(256, 23)
        Me.LblRc.TabIndex = 6
        Me.LblRc.TabStop = False
        '
        'DgvItems
        '
        Me.DgvItems.BackgroundColor = System.Drawing.Color.White
        Me.DgvItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DgvItems.Location = New System.Drawing.Point(7, 147)
        Me.DgvItems.Name = "DgvItems"
        Me.DgvItems.RowHeadersVisible = False
        Me.DgvItems.Size = New System.Drawing.Size(964, 359)
        Me.DgvItems.TabIndex = 7
        '
        'BtnSave
        '
        Me.BtnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.ForeColor = System.Drawing.Color.White
        Me.BtnSave.Location = New System.Drawing.Point(158, 521)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(121, 47)
        Me.BtnSave.TabIndex = 8
        Me.BtnSave.Text = "Save"
        Me.BtnSave.UseVisualStyleBackColor = False
        '
        'BtnUpdate
        '
        Me.BtnUpdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnUpdate.ForeColor = System.Drawing.Color.White
        Me.BtnUpdate.Location = New System.Drawing.Point(285, 521)
        Me.BtnUpdate.Name = "BtnUpdate"
        Me.BtnUpdate.Size = New System.Drawing.Size(121, 47)
        Me.BtnUpdate.TabIndex = 9
        Me.BtnUpdate.Text = "Update"
        Me.BtnUpdate.UseVisualStyleBackColor = False
        '
        'btnexit
        '
        Me.btnexit.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.btnexit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnexit.ForeColor = System.Drawing.Color.White
        Me.btnexit.Location = New System.Drawing.Point(412, 521)
        Me.btnexit.Name = "btnexit"
        Me.btnexit.Size = New System.Drawing.Size(121, 47)
        Me.btnexit.TabIndex = 10
        Me.btnexit.TabStop = False
        Me.btnexit.Text = "Close"
        Me.btnexit.UseVisualStyleBackColor = False
        '
        'PanelMain
        '
        Me.PanelMain.BackColor = System.Drawing.Color.White
        Me.PanelMain.Controls.Add(Me.DgvItems)
        Me.PanelMain.Controls.Add(Me.BtnSave)
        Me.PanelMain.Controls.Add(Me.BtnUpdate)
        Me.PanelMain.Controls.Add(Me.btnexit)
        Me.PanelMain.Controls.Add(Me.DtlPanel)
        Me.PanelMain.Location = New System.Drawing.Point(8, 54)
        Me.PanelMain.Name = "PanelMain"
        Me.PanelMain.Size = New System.Drawing.Size(994, 571)
        Me.PanelMain.TabIndex = 40
        '
        'Locissue
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 628)
        Me.Controls.Add(Me.PnlHeader)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PanelMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "Locissue"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Location Issue"
        Me.PnlHeader.ResumeLayout(False)
        Me.DtlPanel.ResumeLayout(False)
        Me.DtlPanel.PerformLayout()
        Me.PanelMain.ResumeLayout(False)
        CType(Me.DgvItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PnlHeader As System.Windows.Forms.Panel
    Friend WithEvents BtnHeaderMax As System.Windows.Forms.Button
    Friend WithEvents BtnHeaderMin As System.Windows.Forms.Button
    Friend WithEvents BtnHeaderClose As System.Windows.Forms.Button
    Friend WithEvents DbService1 As allaNia.DBService.DBService
    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnexit As System.Windows.Forms.Button
    Friend WithEvents DtlPanel As System.Windows.Forms.Panel
    Friend WithEvents DtpOrdt As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtRc As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LblBranchCap As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LblBranch As System.Windows.Forms.TextBox
    Friend WithEvents LblRc As System.Windows.Forms.TextBox
    Friend WithEvents LblCrcode As System.Windows.Forms.TextBox
    Friend WithEvents txtBranch As System.Windows.Forms.TextBox
    Friend WithEvents TxtCrCode As System.Windows.Forms.TextBox
    Friend WithEvents TxtVno As System.Windows.Forms.TextBox
    Friend WithEvents DgvItems As System.Windows.Forms.DataGridView
End Class
End Namespace
