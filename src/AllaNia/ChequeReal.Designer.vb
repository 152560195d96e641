Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChequeReal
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
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Framain = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtCode = New System.Windows.Forms.TextBox()
        Me.LblAcnm = New System.Windows.Forms.TextBox()
        Me.LblBr = New System.Windows.Forms.Label()
        Me.TxtBc = New System.Windows.Forms.TextBox()
        Me.LblBc = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtpTo = New System.Windows.Forms.DateTimePicker()
        Me.CmbOpt = New System.Windows.Forms.ComboBox()
        Me.CmdShow = New System.Windows.Forms.Button()
        Me.DgvChq = New System.Windows.Forms.DataGridView()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LblBookBal = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LblBankBal = New System.Windows.Forms.TextBox()
        Me.Frasave = New System.Windows.Forms.Panel()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.PnlHeader = New System.Windows.Forms.Panel()
        Me.BtnHeaderClose = New System.Windows.Forms.Button()
        Me.BtnHeaderMax = New System.Windows.Forms.Button()
        Me.BtnHeaderMin = New System.Windows.Forms.Button()
        Me.DbService1 = New allaNia.DBService.DBService()
        Me.Framain.SuspendLayout()
        CType(Me.DgvChq, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frasave.SuspendLayout()
        Me.PnlHeader.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(31, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Cheque Clearing Entry"
        '
        'Framain
        '
        Me.Framain.BackColor = System.Drawing.Color.White
        Me.Framain.Controls.Add(Me.Label2)
        Me.Framain.Controls.Add(Me.TxtCode)
        Me.Framain.Controls.Add(Me.LblAcnm)
        Me.Framain.Controls.Add(Me.LblBr)
        Me.Framain.Controls.Add(Me.TxtBc)
        Me.Framain.Controls.Add(Me.LblBc)
        Me.Framain.Controls.Add(Me.Label3)
        Me.Framain.Controls.Add(Me.dtpFrom)
        Me.Framain.Controls.Add(Me.Label4)
        Me.Framain.Controls.Add(Me.dtpTo)
        Me.Framain.Controls.Add(Me.CmbOpt)
        Me.Framain.Controls.Add(Me.CmdShow)
        Me.Framain.Controls.Add(Me.DgvChq)
        Me.Framain.Controls.Add(Me.Label5)
        Me.Framain.Controls.Add(Me.LblBookBal)
        Me.Framain.Controls.Add(Me.Label6)
        Me.Framain.Controls.Add(Me.LblBankBal)
        Me.Framain.Controls.Add(Me.Frasave)
        Me.Framain.Location = New System.Drawing.Point(6, 53)
        Me.Framain.Name = "Framain"
        Me.Framain.Size = New System.Drawing.Size(1065, 541)
        Me.Framain.TabIndex = 35
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(20, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Bank"
        '
        'TxtCode
        '
        Me.TxtCode.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtCode.Location = New System.Drawing.Point(90, 12)
        Me.TxtCode.Name = "TxtCode"
        Me.TxtCode.Size = New System.Drawing.Size(115, 23)
        Me.TxtCode.TabIndex = 0
        Me.TxtCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCode.MaxLength = 15
        '
        'LblAcnm
        '
        Me.LblAcnm.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAcnm.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblAcnm.Location = New System.Drawing.Point(211, 12)
        Me.LblAcnm.Name = "LblAcnm"
        Me.LblAcnm.Size = New System.Drawing.Size(300, 23)
        Me.LblAcnm.TabIndex = 40
        Me.LblAcnm.ReadOnly = True
        Me.LblAcnm.TabStop = False
        '
        'LblBr
        '
        Me.LblBr.AutoSize = True
        Me.LblBr.BackColor = System.Drawing.Color.White
        Me.LblBr.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBr.ForeColor = System.Drawing.Color.Black
        Me.LblBr.Location = New System.Drawing.Point(540, 15)
        Me.LblBr.Name = "LblBr"
        Me.LblBr.TabIndex = 29
        Me.LblBr.Text = "Branch"
        '
        'TxtBc
        '
        Me.TxtBc.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtBc.Location = New System.Drawing.Point(600, 12)
        Me.TxtBc.Name = "TxtBc"
        Me.TxtBc.Size = New System.Drawing.Size(95, 23)
        Me.TxtBc.TabIndex = 1
        Me.TxtBc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBc.MaxLength = 3
        '
        'LblBc
        '
        Me.LblBc.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblBc.Location = New System.Drawing.Point(701, 12)
        Me.LblBc.Name = "LblBc"
        Me.LblBc.Size = New System.Drawing.Size(244, 23)
        Me.LblBc.TabIndex = 41
        Me.LblBc.ReadOnly = True
        Me.LblBc.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(20, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "From"
        '
        'dtpFrom
        '
        Me.dtpFrom.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFrom.Location = New System.Drawing.Point(90, 47)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(115, 23)
        Me.dtpFrom.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(225, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "To"
        '
        'dtpTo
        '
        Me.dtpTo.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTo.Location = New System.Drawing.Point(260, 47)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(115, 23)
        Me.dtpTo.TabIndex = 3
        '
        'CmbOpt
        '
        Me.CmbOpt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbOpt.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbOpt.Items.AddRange(New Object() {"Uncleared", "All"})
        Me.CmbOpt.Location = New System.Drawing.Point(400, 47)
        Me.CmbOpt.Name = "CmbOpt"
        Me.CmbOpt.Size = New System.Drawing.Size(130, 23)
        Me.CmbOpt.TabIndex = 4
        '
        'CmdShow
        '
        Me.CmdShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.CmdShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdShow.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdShow.ForeColor = System.Drawing.Color.White
        Me.CmdShow.Location = New System.Drawing.Point(550, 38)
        Me.CmdShow.Name = "CmdShow"
        Me.CmdShow.Size = New System.Drawing.Size(105, 42)
        Me.CmdShow.TabIndex = 5
        Me.CmdShow.Text = "S&how"
        Me.CmdShow.UseVisualStyleBackColor = False
        '
        'DgvChq
        '
        Me.DgvChq.AllowUserToAddRows = False
        Me.DgvChq.AllowUserToDeleteRows = False
        Me.DgvChq.BackgroundColor = System.Drawing.Color.GhostWhite
        Me.DgvChq.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvChq.Location = New System.Drawing.Point(20, 90)
        Me.DgvChq.Name = "DgvChq"
        Me.DgvChq.RowHeadersVisible = False
        Me.DgvChq.Size = New System.Drawing.Size(1030, 340)
        Me.DgvChq.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(20, 445)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "Balance as per Books"
        '
        'LblBookBal
        '
        Me.LblBookBal.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBookBal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblBookBal.Location = New System.Drawing.Point(180, 442)
        Me.LblBookBal.Name = "LblBookBal"
        Me.LblBookBal.Size = New System.Drawing.Size(153, 23)
        Me.LblBookBal.TabIndex = 42
        Me.LblBookBal.ReadOnly = True
        Me.LblBookBal.TabStop = False
        Me.LblBookBal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(350, 445)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "Balance as per Bank"
        '
        'LblBankBal
        '
        Me.LblBankBal.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBankBal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblBankBal.Location = New System.Drawing.Point(510, 442)
        Me.LblBankBal.Name = "LblBankBal"
        Me.LblBankBal.Size = New System.Drawing.Size(153, 23)
        Me.LblBankBal.TabIndex = 43
        Me.LblBankBal.ReadOnly = True
        Me.LblBankBal.TabStop = False
        Me.LblBankBal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Frasave
        '
        Me.Frasave.BackColor = System.Drawing.Color.White
        Me.Frasave.Controls.Add(Me.CmdExit)
        Me.Frasave.Controls.Add(Me.CmdSave)
        Me.Frasave.Location = New System.Drawing.Point(800, 478)
        Me.Frasave.Name = "Frasave"
        Me.Frasave.Size = New System.Drawing.Size(250, 53)
        Me.Frasave.TabIndex = 268
        '
        'CmdSave
        '
        Me.CmdSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSave.ForeColor = System.Drawing.Color.White
        Me.CmdSave.Location = New System.Drawing.Point(10, 6)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(105, 42)
        Me.CmdSave.TabIndex = 7
        Me.CmdSave.Text = "&Save"
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdExit.ForeColor = System.Drawing.Color.White
        Me.CmdExit.Location = New System.Drawing.Point(130, 6)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(105, 42)
        Me.CmdExit.TabIndex = 8
        Me.CmdExit.Text = "&Close"
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'DbService1
        '
        Me.DbService1.Url = "http://localhost:64461/WebService.asmx"
        Me.DbService1.UseDefaultCredentials = True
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
        Me.PnlHeader.Size = New System.Drawing.Size(1076, 19)
        Me.PnlHeader.TabIndex = 270
        '
        'BtnHeaderClose
        '
        Me.BtnHeaderClose.BackColor = System.Drawing.Color.Maroon
        Me.BtnHeaderClose.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnHeaderClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHeaderClose.Location = New System.Drawing.Point(1048, 2)
        Me.BtnHeaderClose.Name = "BtnHeaderClose"
        Me.BtnHeaderClose.Size = New System.Drawing.Size(23, 14)
        Me.BtnHeaderClose.TabIndex = 33
        Me.BtnHeaderClose.TabStop = False
        Me.BtnHeaderClose.UseVisualStyleBackColor = False
        '
        'BtnHeaderMax
        '
        Me.BtnHeaderMax.BackColor = System.Drawing.Color.Olive
        Me.BtnHeaderMax.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnHeaderMax.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHeaderMax.Location = New System.Drawing.Point(1019, 2)
        Me.BtnHeaderMax.Name = "BtnHeaderMax"
        Me.BtnHeaderMax.Size = New System.Drawing.Size(23, 14)
        Me.BtnHeaderMax.TabIndex = 32
        Me.BtnHeaderMax.TabStop = False
        Me.BtnHeaderMax.UseVisualStyleBackColor = False
        '
        'BtnHeaderMin
        '
        Me.BtnHeaderMin.BackColor = System.Drawing.Color.Teal
        Me.BtnHeaderMin.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnHeaderMin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHeaderMin.Location = New System.Drawing.Point(990, 2)
        Me.BtnHeaderMin.Name = "BtnHeaderMin"
        Me.BtnHeaderMin.Size = New System.Drawing.Size(23, 14)
        Me.BtnHeaderMin.TabIndex = 32
        Me.BtnHeaderMin.TabStop = False
        Me.BtnHeaderMin.UseVisualStyleBackColor = False
        '
        'ChequeReal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1076, 599)
        Me.Controls.Add(Me.PnlHeader)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Framain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "ChequeReal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cheque Clearing Entry"
        Me.Framain.ResumeLayout(False)
        Me.Framain.PerformLayout()
        CType(Me.DgvChq, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frasave.ResumeLayout(False)
        Me.PnlHeader.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Framain As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtCode As System.Windows.Forms.TextBox
    Friend WithEvents LblAcnm As System.Windows.Forms.TextBox
    Friend WithEvents LblBr As System.Windows.Forms.Label
    Friend WithEvents TxtBc As System.Windows.Forms.TextBox
    Friend WithEvents LblBc As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents CmbOpt As System.Windows.Forms.ComboBox
    Friend WithEvents CmdShow As System.Windows.Forms.Button
    Friend WithEvents DgvChq As System.Windows.Forms.DataGridView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LblBookBal As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LblBankBal As System.Windows.Forms.TextBox
    Friend WithEvents Frasave As System.Windows.Forms.Panel
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents PnlHeader As System.Windows.Forms.Panel
    Friend WithEvents BtnHeaderClose As System.Windows.Forms.Button
    Friend WithEvents BtnHeaderMax As System.Windows.Forms.Button
    Friend WithEvents BtnHeaderMin As System.Windows.Forms.Button
    Friend WithEvents DbService1 As allaNia.DBService.DBService
End Class
End Namespace
