Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ENTRYPERIOD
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ENTRYPERIOD))
        Me.DtpAcEndDate = New System.Windows.Forms.DateTimePicker()
        Me.DtpAcStartDate = New System.Windows.Forms.DateTimePicker()
        Me.Lbl = New System.Windows.Forms.Label()
        Me.Lblstartingdate = New System.Windows.Forms.Label()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.DbService1 = New allaNia.DBService.DBService()
        Me.SuspendLayout()
        '
        'DtpAcEndDate
        '
        Me.DtpAcEndDate.Font = New System.Drawing.Font("Book Antiqua", 10.0!)
        Me.DtpAcEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpAcEndDate.Location = New System.Drawing.Point(196, 136)
        Me.DtpAcEndDate.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.DtpAcEndDate.Name = "DtpAcEndDate"
        Me.DtpAcEndDate.Size = New System.Drawing.Size(133, 24)
        Me.DtpAcEndDate.TabIndex = 6
        '
        'DtpAcStartDate
        '
        Me.DtpAcStartDate.Font = New System.Drawing.Font("Book Antiqua", 10.0!)
        Me.DtpAcStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpAcStartDate.Location = New System.Drawing.Point(196, 94)
        Me.DtpAcStartDate.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.DtpAcStartDate.MinDate = New Date(2004, 4, 1, 0, 0, 0, 0)
        Me.DtpAcStartDate.Name = "DtpAcStartDate"
        Me.DtpAcStartDate.Size = New System.Drawing.Size(132, 24)
        Me.DtpAcStartDate.TabIndex = 5
        '
        'Lbl
        '
        Me.Lbl.AutoSize = True
        Me.Lbl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl.ForeColor = System.Drawing.Color.Black
        Me.Lbl.Location = New System.Drawing.Point(41, 140)
        Me.Lbl.Name = "Lbl"
        Me.Lbl.Size = New System.Drawing.Size(114, 16)
        Me.Lbl.TabIndex = 4
        Me.Lbl.Text = "Entry Ending Date"
        '
        'Lblstartingdate
        '
        Me.Lblstartingdate.AutoSize = True
        Me.Lblstartingdate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblstartingdate.ForeColor = System.Drawing.Color.Black
        Me.Lblstartingdate.Location = New System.Drawing.Point(41, 100)
        Me.Lblstartingdate.Name = "Lblstartingdate"
        Me.Lblstartingdate.Size = New System.Drawing.Size(119, 16)
        Me.Lblstartingdate.TabIndex = 3
        Me.Lblstartingdate.Text = "Entry Starting Date"
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.SteelBlue
        Me.cmdExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdExit.CausesValidation = False
        Me.cmdExit.Font = New System.Drawing.Font("Book Antiqua", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.cmdExit.ForeColor = System.Drawing.Color.White
        Me.cmdExit.Image = CType(resources.GetObject("cmdExit.Image"), System.Drawing.Image)
        Me.cmdExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdExit.Location = New System.Drawing.Point(245, 186)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(83, 41)
        Me.cmdExit.TabIndex = 8
        Me.cmdExit.Text = "&Close"
        Me.cmdExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'CmdSave
        '
        Me.CmdSave.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdSave.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.CmdSave.Font = New System.Drawing.Font("Book Antiqua", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.CmdSave.ForeColor = System.Drawing.Color.White
        Me.CmdSave.Image = CType(resources.GetObject("CmdSave.Image"), System.Drawing.Image)
        Me.CmdSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdSave.Location = New System.Drawing.Point(156, 186)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(83, 42)
        Me.CmdSave.TabIndex = 7
        Me.CmdSave.Text = "&Save"
        Me.CmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'DbService1
        '
        Me.DbService1.Url = "http://localhost:64461/WebService.asmx"
        Me.DbService1.UseDefaultCredentials = True
        '
        'ENTRYPERIOD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(507, 261)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.CmdSave)
        Me.Controls.Add(Me.DtpAcEndDate)
        Me.Controls.Add(Me.DtpAcStartDate)
        Me.Controls.Add(Me.Lbl)
        Me.Controls.Add(Me.Lblstartingdate)
        Me.Name = "ENTRYPERIOD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Entry Period Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DtpAcEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents DtpAcStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl As System.Windows.Forms.Label
    Friend WithEvents Lblstartingdate As System.Windows.Forms.Label
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents DbService1 As DBService.DBService
End Class
End Namespace
