Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClosingVoucher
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Txtvou = New System.Windows.Forms.TextBox()
        Me.LblBc = New System.Windows.Forms.TextBox()
        Me.TxtNar = New System.Windows.Forms.TextBox()
        Me.LblCrTotal = New System.Windows.Forms.TextBox()
        Me.Framain = New System.Windows.Forms.Panel()
        Me.LblDrtotal = New System.Windows.Forms.TextBox()
        Me.KtFlex1 = New AxProject1.AxKtFlex()
        Me.Frasave = New System.Windows.Forms.Panel()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.LblError = New System.Windows.Forms.Label()
        Me.LblBr = New System.Windows.Forms.Label()
        Me.dtpdt = New System.Windows.Forms.DateTimePicker()
        Me.TxtBc = New System.Windows.Forms.TextBox()
        Me.Lblseqno = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ErrMsg = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.DbService1 = New allaNia.DBService.DBService()
        Me.PnlHeader = New System.Windows.Forms.Panel()
        Me.BtnHeaderClose = New System.Windows.Forms.Button()
        Me.BtnHeaderMax = New System.Windows.Forms.Button()
        Me.BtnHeaderMin = New System.Windows.Forms.Button()
        Me.NumUpdown = New System.Windows.Forms.NumericUpDown()
        Me.Framain.SuspendLayout()
        CType(Me.KtFlex1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frasave.SuspendLayout()
        CType(Me.ErrMsg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlHeader.SuspendLayout()
        CType(Me.NumUpdown, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Label1.Size = New System.Drawing.Size(113, 16)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Closing Stock Entry"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(39, 76)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 17)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Vou No."
        '
        'Txtvou
        '
        Me.Txtvou.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtvou.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Txtvou.Location = New System.Drawing.Point(89, 22)
        Me.Txtvou.Name = "Txtvou"
        Me.Txtvou.Size = New System.Drawing.Size(115, 23)
        Me.Txtvou.TabIndex = 0
        '
        'LblBc
        '
        Me.LblBc.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblBc.Location = New System.Drawing.Point(409, 22)
        Me.LblBc.Name = "LblBc"
        Me.LblBc.ReadOnly = True
        Me.LblBc.Size = New System.Drawing.Size(244, 23)
        Me.LblBc.TabIndex = 2
        Me.LblBc.TabStop = False
        Me.LblBc.Visible = False
        '
        'TxtNar
        '
        Me.TxtNar.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtNar.Location = New System.Drawing.Point(629, 382)
        Me.TxtNar.MaxLength = 100
        Me.TxtNar.Multiline = True
        Me.TxtNar.Name = "TxtNar"
        Me.TxtNar.Size = New System.Drawing.Size(409, 75)
        Me.TxtNar.TabIndex = 30
        '
        'LblCrTotal
        '
        Me.LblCrTotal.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCrTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblCrTotal.Location = New System.Drawing.Point(763, 316)
        Me.LblCrTotal.Name = "LblCrTotal"
        Me.LblCrTotal.ReadOnly = True
        Me.LblCrTotal.Size = New System.Drawing.Size(153, 27)
        Me.LblCrTotal.TabIndex = 50
        Me.LblCrTotal.TabStop = False
        Me.LblCrTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Framain
        '
        Me.Framain.BackColor = System.Drawing.Color.White
        Me.Framain.Controls.Add(Me.NumUpdown)
        Me.Framain.Controls.Add(Me.LblDrtotal)
        Me.Framain.Controls.Add(Me.KtFlex1)
        Me.Framain.Controls.Add(Me.Frasave)
        Me.Framain.Controls.Add(Me.LblError)
        Me.Framain.Controls.Add(Me.LblBr)
        Me.Framain.Controls.Add(Me.dtpdt)
        Me.Framain.Controls.Add(Me.LblCrTotal)
        Me.Framain.Controls.Add(Me.TxtNar)
        Me.Framain.Controls.Add(Me.TxtBc)
        Me.Framain.Controls.Add(Me.LblBc)
        Me.Framain.Controls.Add(Me.Lblseqno)
        Me.Framain.Controls.Add(Me.Label5)
        Me.Framain.Controls.Add(Me.Label3)
        Me.Framain.Controls.Add(Me.Txtvou)
        Me.Framain.Location = New System.Drawing.Point(6, 53)
        Me.Framain.Name = "Framain"
        Me.Framain.Size = New System.Drawing.Size(1065, 541)
        Me.Framain.TabIndex = 35
        '
        'LblDrtotal
        '
        Me.LblDrtotal.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDrtotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblDrtotal.Location = New System.Drawing.Point(604, 316)
        Me.LblDrtotal.Name = "LblDrtotal"
        Me.LblDrtotal.ReadOnly = True
        Me.LblDrtotal.Size = New System.Drawing.Size(153, 27)
        Me.LblDrtotal.TabIndex = 271
        Me.LblDrtotal.TabStop = False
        Me.LblDrtotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KtFlex1
        '
        Me.KtFlex1.Enabled = True
        Me.KtFlex1.Location = New System.Drawing.Point(36, 55)
        Me.KtFlex1.Name = "KtFlex1"
        Me.KtFlex1.Size = New System.Drawing.Size(1016, 255)
        Me.KtFlex1.TabIndex = 30
        '
        'Frasave
        '
        Me.Frasave.BackColor = System.Drawing.Color.White
        Me.Frasave.Controls.Add(Me.CmdExit)
        Me.Frasave.Controls.Add(Me.CmdSave)
        Me.Frasave.Location = New System.Drawing.Point(582, 478)
        Me.Frasave.Name = "Frasave"
        Me.Frasave.Size = New System.Drawing.Size(476, 53)
        Me.Frasave.TabIndex = 268
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdExit.ForeColor = System.Drawing.Color.White
        Me.CmdExit.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.CmdExit.Location = New System.Drawing.Point(353, 6)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(105, 42)
        Me.CmdExit.TabIndex = 67
        Me.CmdExit.Text = "&Close"
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'CmdSave
        '
        Me.CmdSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSave.ForeColor = System.Drawing.Color.White
        Me.CmdSave.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.CmdSave.Location = New System.Drawing.Point(22, 6)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(105, 42)
        Me.CmdSave.TabIndex = 64
        Me.CmdSave.Text = "&Save"
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'LblError
        '
        Me.LblError.AutoSize = True
        Me.LblError.Font = New System.Drawing.Font("Times New Roman", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblError.ForeColor = System.Drawing.Color.Red
        Me.ErrMsg.SetIconAlignment(Me.LblError, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.LblError.Location = New System.Drawing.Point(532, 261)
        Me.LblError.Name = "LblError"
        Me.LblError.Size = New System.Drawing.Size(0, 19)
        Me.LblError.TabIndex = 267
        Me.LblError.Visible = False
        '
        'LblBr
        '
        Me.LblBr.AutoSize = True
        Me.LblBr.BackColor = System.Drawing.Color.White
        Me.LblBr.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBr.ForeColor = System.Drawing.Color.Black
        Me.LblBr.Location = New System.Drawing.Point(252, 25)
        Me.LblBr.Name = "LblBr"
        Me.LblBr.Size = New System.Drawing.Size(50, 17)
        Me.LblBr.TabIndex = 29
        Me.LblBr.Text = "Branch"
        Me.LblBr.Visible = False
        '
        'dtpdt
        '
        Me.dtpdt.CalendarFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpdt.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.dtpdt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpdt.Location = New System.Drawing.Point(715, 19)
        Me.dtpdt.Name = "dtpdt"
        Me.dtpdt.Size = New System.Drawing.Size(115, 23)
        Me.dtpdt.TabIndex = 3
        '
        'TxtBc
        '
        Me.TxtBc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBc.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtBc.Location = New System.Drawing.Point(308, 22)
        Me.TxtBc.MaxLength = 3
        Me.TxtBc.Name = "TxtBc"
        Me.TxtBc.Size = New System.Drawing.Size(95, 23)
        Me.TxtBc.TabIndex = 1
        Me.TxtBc.Visible = False
        '
        'Lblseqno
        '
        Me.Lblseqno.AutoSize = True
        Me.Lblseqno.BackColor = System.Drawing.Color.White
        Me.Lblseqno.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblseqno.ForeColor = System.Drawing.Color.Black
        Me.Lblseqno.Location = New System.Drawing.Point(561, 316)
        Me.Lblseqno.Name = "Lblseqno"
        Me.Lblseqno.Size = New System.Drawing.Size(37, 17)
        Me.Lblseqno.TabIndex = 29
        Me.Lblseqno.Text = "Total"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(624, 352)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 17)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "Narration"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(659, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 17)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Date"
        '
        'ErrMsg
        '
        Me.ErrMsg.ContainerControl = Me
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
        Me.BtnHeaderClose.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnHeaderClose.ForeColor = System.Drawing.Color.Black
        Me.BtnHeaderClose.ImageAlign = System.Drawing.ContentAlignment.BottomRight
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
        Me.BtnHeaderMax.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnHeaderMax.ForeColor = System.Drawing.Color.White
        Me.BtnHeaderMax.ImageAlign = System.Drawing.ContentAlignment.BottomRight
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
        Me.BtnHeaderMin.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnHeaderMin.ForeColor = System.Drawing.Color.White
        Me.BtnHeaderMin.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnHeaderMin.Location = New System.Drawing.Point(990, 2)
        Me.BtnHeaderMin.Name = "BtnHeaderMin"
        Me.BtnHeaderMin.Size = New System.Drawing.Size(23, 14)
        Me.BtnHeaderMin.TabIndex = 32
        Me.BtnHeaderMin.TabStop = False
        Me.BtnHeaderMin.UseVisualStyleBackColor = False
        '
        'NumUpdown
        '
        Me.NumUpdown.Location = New System.Drawing.Point(210, 24)
        Me.NumUpdown.Maximum = New Decimal(New Integer() {1215752191, 23, 0, 0})
        Me.NumUpdown.Name = "NumUpdown"
        Me.NumUpdown.Size = New System.Drawing.Size(20, 20)
        Me.NumUpdown.TabIndex = 291
        '
        'ClosingVoucher
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1076, 599)
        Me.Controls.Add(Me.PnlHeader)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Framain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "ClosingVoucher"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Closing Stock Entry"
        Me.Framain.ResumeLayout(False)
        Me.Framain.PerformLayout()
        CType(Me.KtFlex1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frasave.ResumeLayout(False)
        CType(Me.ErrMsg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlHeader.ResumeLayout(False)
        CType(Me.NumUpdown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Txtvou As System.Windows.Forms.TextBox
    Friend WithEvents LblBc As System.Windows.Forms.TextBox
    Friend WithEvents TxtNar As System.Windows.Forms.TextBox
    Friend WithEvents LblCrTotal As System.Windows.Forms.TextBox
    Friend WithEvents Framain As System.Windows.Forms.Panel
    Friend WithEvents TxtBc As System.Windows.Forms.TextBox
    Friend WithEvents dtpdt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LblBr As System.Windows.Forms.Label
    Friend WithEvents Lblseqno As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DbService1 As allaNia.DBService.DBService
    Friend WithEvents ErrMsg As System.Windows.Forms.ErrorProvider
    Friend WithEvents LblError As System.Windows.Forms.Label
    Friend WithEvents Frasave As System.Windows.Forms.Panel
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents KtFlex1 As AxProject1.AxKtFlex
    Friend WithEvents PnlHeader As System.Windows.Forms.Panel
    Friend WithEvents BtnHeaderClose As System.Windows.Forms.Button
    Friend WithEvents BtnHeaderMax As System.Windows.Forms.Button
    Friend WithEvents BtnHeaderMin As System.Windows.Forms.Button
    Friend WithEvents LblDrtotal As System.Windows.Forms.TextBox
    Friend WithEvents NumUpdown As System.Windows.Forms.NumericUpDown
End Class
End Namespace
