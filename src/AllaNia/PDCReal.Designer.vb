Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PDCReal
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
        Me.LblBr = New System.Windows.Forms.Label()
        Me.TxtBc = New System.Windows.Forms.TextBox()
        Me.LblBc = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtpdt = New System.Windows.Forms.DateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtBank = New System.Windows.Forms.TextBox()
        Me.LblBank = New System.Windows.Forms.TextBox()
        Me.OptIn = New System.Windows.Forms.RadioButton()
        Me.OptOut = New System.Windows.Forms.RadioButton()
        Me.LblDtf = New System.Windows.Forms.Label()
        Me.MskDtf = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.MskDtt = New System.Windows.Forms.DateTimePicker()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.DgvPdc = New System.Windows.Forms.DataGridView()
        Me.Lblseqno = New System.Windows.Forms.Label()
        Me.LblTotal = New System.Windows.Forms.TextBox()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.DbService1 = New allaNia.DBService.DBService()
        Me.Framain.SuspendLayout()
        CType(Me.DgvPdc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 16)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "PDC Realisation"
        '
        'Framain
        '
        Me.Framain.BackColor = System.Drawing.Color.White
        Me.Framain.Controls.Add(Me.LblBr)
        Me.Framain.Controls.Add(Me.TxtBc)
        Me.Framain.Controls.Add(Me.LblBc)
        Me.Framain.Controls.Add(Me.Label3)
        Me.Framain.Controls.Add(Me.dtpdt)
        Me.Framain.Controls.Add(Me.Label13)
        Me.Framain.Controls.Add(Me.TxtBank)
        Me.Framain.Controls.Add(Me.LblBank)
        Me.Framain.Controls.Add(Me.OptIn)
        Me.Framain.Controls.Add(Me.OptOut)
        Me.Framain.Controls.Add(Me.LblDtf)
        Me.Framain.Controls.Add(Me.MskDtf)
        Me.Framain.Controls.Add(Me.Label2)
        Me.Framain.Controls.Add(Me.MskDtt)
        Me.Framain.Controls.Add(Me.BtnOk)
        Me.Framain.Controls.Add(Me.DgvPdc)
        Me.Framain.Controls.Add(Me.Lblseqno)
        Me.Framain.Controls.Add(Me.LblTotal)
        Me.Framain.Controls.Add(Me.CmdSave)
        Me.Framain.Controls.Add(Me.CmdExit)
        Me.Framain.Location = New System.Drawing.Point(6, 33)
        Me.Framain.Name = "Framain"
        Me.Framain.Size = New System.Drawing.Size(900, 540)
        Me.Framain.TabIndex = 0
        '
        'LblBr
        '
        Me.LblBr.AutoSize = True
        Me.LblBr.BackColor = System.Drawing.Color.White
        Me.LblBr.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBr.ForeColor = System.Drawing.Color.Black
        Me.LblBr.Location = New System.Drawing.Point(20, 20)
        Me.LblBr.Name = "LblBr"
        Me.LblBr.Size = New System.Drawing.Size(50, 17)
        Me.LblBr.TabIndex = 21
        Me.LblBr.Text = "Branch"
        '
        'TxtBc
        '
        Me.TxtBc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBc.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtBc.Location = New System.Drawing.Point(130, 17)
        Me.TxtBc.MaxLength = 3
        Me.TxtBc.Name = "TxtBc"
        Me.TxtBc.Size = New System.Drawing.Size(95, 23)
        Me.TxtBc.TabIndex = 0
        '
        'LblBc
        '
        Me.LblBc.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblBc.Location = New System.Drawing.Point(230, 17)
        Me.LblBc.Name = "LblBc"
        Me.LblBc.ReadOnly = true
        Me.LblBc.Size = New System.Drawing.Size(244, 23)
        Me.LblBc.TabIndex = 22
        Me.LblBc.TabStop = false
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(560, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 17)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Date"
        '
        'dtpdt
        '
        Me.dtpdt.CalendarFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpdt.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.dtpdt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpdt.Location = New System.Drawing.Point(640, 17)
        Me.dtpdt.Name = "dtpdt"
        Me.dtpdt.Size = New System.Drawing.Size(115, 23)
        Me.dtpdt.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(20, 55)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(38, 17)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "Bank"
        '
        'TxtBank
        '
        Me.TxtBank.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBank.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBank.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtBank.Location = New System.Drawing.Point(130, 52)
        Me.TxtBank.MaxLength = 15
        Me.TxtBank.Name = "TxtBank"
        Me.TxtBank.Size = New System.Drawing.Size(95, 23)
        Me.TxtBank.TabIndex = 2
        '
        'LblBank
        '
        Me.LblBank.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBank.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblBank.Location = New System.Drawing.Point(230, 52)
        Me.LblBank.Name = "LblBank"
        Me.LblBank.ReadOnly = true
        Me.LblBank.Size = New System.Drawing.Size(244, 23)
        Me.LblBank.TabIndex = 25
        Me.LblBank.TabStop = false
        '
        'OptIn
        '
        Me.OptIn.AutoSize = True
        Me.OptIn.BackColor = System.Drawing.Color.White
        Me.OptIn.Checked = true
        Me.OptIn.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptIn.Location = New System.Drawing.Point(560, 54)
        Me.OptIn.Name = "OptIn"
        Me.OptIn.Size = New System.Drawing.Size(66, 19)
        Me.OptIn.TabIndex = 3
        Me.OptIn.TabStop = true
        Me.OptIn.Text = "PDC In"
        Me.OptIn.UseVisualStyleBackColor = false
        '
        'OptOut
        '
        Me.OptOut.AutoSize = True
        Me.OptOut.BackColor = System.Drawing.Color.White
        Me.OptOut.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptOut.Location = New System.Drawing.Point(660, 54)
        Me.OptOut.Name = "OptOut"
        Me.OptOut.Size = New System.Drawing.Size(74, 19)
        Me.OptOut.TabIndex = 4
        Me.OptOut.Text = "PDC Out"
        Me.OptOut.UseVisualStyleBackColor = false
        '
        'LblDtf
        '
        Me.LblDtf.AutoSize = True
        Me.LblDtf.BackColor = System.Drawing.Color.White
        Me.LblDtf.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDtf.ForeColor = System.Drawing.Color.Black
        Me.LblDtf.Location = New System.Drawing.Point(20, 90)
        Me.LblDtf.Name = "LblDtf"
        Me.LblDtf.Size = New System.Drawing.Size(96, 17)
        Me.LblDtf.TabIndex = 26
        Me.LblDtf.Text = "Chq.Date From"
        '
        'MskDtf
        '
        Me.MskDtf.CalendarFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskDtf.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.MskDtf.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.MskDtf.Location = New System.Drawing.Point(130, 87)
        Me.MskDtf.Name = "MskDtf"
        Me.MskDtf.Size = New System.Drawing.Size(115, 23)
        Me.MskDtf.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(260, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 17)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "To"
        '
        'MskDtt
        '
        Me.MskDtt.CalendarFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskDtt.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.MskDtt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.MskDtt.Location = New System.Drawing.Point(290, 87)
        Me.MskDtt.Name = "MskDtt"
        Me.MskDtt.Size = New System.Drawing.Size(115, 23)
        Me.MskDtt.TabIndex = 6
        '
        'BtnOk
        '
        Me.BtnOk.BackColor = System.Drawing.Color.SlateGray
        Me.BtnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnOk.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOk.ForeColor = System.Drawing.Color.White
        Me.BtnOk.Location = New System.Drawing.Point(420, 80)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(86, 42)
        Me.BtnOk.TabIndex = 7
        Me.BtnOk.Text = "S&how"
        Me.BtnOk.UseVisualStyleBackColor = false
        '
        'DgvPdc
        '
        Me.DgvPdc.AllowUserToAddRows = false
        Me.DgvPdc.AllowUserToDeleteRows = false
        Me.DgvPdc.BackgroundColor = System.Drawing.Color.White
        Me.DgvPdc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvPdc.Location = New System.Drawing.Point(20, 130)
        Me.DgvPdc.Name = "DgvPdc"
        Me.DgvPdc.RowHeadersVisible = false
        Me.DgvPdc.Size = New System.Drawing.Size(860, 330)
        Me.DgvPdc.TabIndex = 8
        '
        'Lblseqno
        '
        Me.Lblseqno.AutoSize = True
        Me.Lblseqno.BackColor = System.Drawing.Color.White
        Me.Lblseqno.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblseqno.ForeColor = System.Drawing.Color.Black
        Me.Lblseqno.Location = New System.Drawing.Point(20, 478)
        Me.Lblseqno.Name = "Lblseqno"
        Me.Lblseqno.Size = New System.Drawing.Size(37, 17)
        Me.Lblseqno.TabIndex = 28
        Me.Lblseqno.Text = "Total"
        '
        'LblTotal
        '
        Me.LblTotal.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblTotal.Location = New System.Drawing.Point(70, 475)
        Me.LblTotal.Name = "LblTotal"
        Me.LblTotal.ReadOnly = true
        Me.LblTotal.Size = New System.Drawing.Size(214, 23)
        Me.LblTotal.TabIndex = 29
        Me.LblTotal.TabStop = false
        '
        'CmdSave
        '
        Me.CmdSave.BackColor = System.Drawing.Color.SlateGray
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSave.ForeColor = System.Drawing.Color.White
        Me.CmdSave.Location = New System.Drawing.Point(700, 475)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(86, 42)
        Me.CmdSave.TabIndex = 9
        Me.CmdSave.Text = "&Save"
        Me.CmdSave.UseVisualStyleBackColor = false
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.Color.SlateGray
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdExit.ForeColor = System.Drawing.Color.White
        Me.CmdExit.Location = New System.Drawing.Point(794, 475)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(86, 42)
        Me.CmdExit.TabIndex = 10
        Me.CmdExit.Text = "&Close"
        Me.CmdExit.UseVisualStyleBackColor = false
        '
        'PDCReal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SlateGray
        Me.ClientSize = New System.Drawing.Size(912, 579)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Framain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = true
        Me.MaximizeBox = false
        Me.Name = "PDCReal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PDC Realisation"
        Me.Framain.ResumeLayout(false)
        Me.Framain.PerformLayout
        CType(Me.DgvPdc, System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Framain As System.Windows.Forms.Panel
    Friend WithEvents LblBr As System.Windows.Forms.Label
    Friend WithEvents TxtBc As System.Windows.Forms.TextBox
    Friend WithEvents LblBc As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpdt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtBank As System.Windows.Forms.TextBox
    Friend WithEvents LblBank As System.Windows.Forms.TextBox
    Friend WithEvents OptIn As System.Windows.Forms.RadioButton
    Friend WithEvents OptOut As System.Windows.Forms.RadioButton
    Friend WithEvents LblDtf As System.Windows.Forms.Label
    Friend WithEvents MskDtf As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MskDtt As System.Windows.Forms.DateTimePicker
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents DgvPdc As System.Windows.Forms.DataGridView
    Friend WithEvents Lblseqno As System.Windows.Forms.Label
    Friend WithEvents LblTotal As System.Windows.Forms.TextBox
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents DbService1 As allaNia.DBService.DBService
End Class
End Namespace
