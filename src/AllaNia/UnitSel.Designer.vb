Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UnitSel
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
        Me.DgvVehicle = New System.Windows.Forms.DataGridView()
        Me.DgvYear = New System.Windows.Forms.DataGridView()
        Me.FraFirm = New System.Windows.Forms.GroupBox()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.FraYear = New System.Windows.Forms.GroupBox()
        Me.CmdYok = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.DbService1 = New allaNia.DBService.DBService()
        CType(Me.DgvVehicle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraFirm.SuspendLayout()
        Me.FraYear.SuspendLayout()
        Me.SuspendLayout()
        '
        'DgvVehicle
        '
        Me.DgvVehicle.AllowUserToAddRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LemonChiffon
        Me.DgvVehicle.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvVehicle.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvVehicle.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DgvVehicle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DgvVehicle.Location = New System.Drawing.Point(13, 16)
        Me.DgvVehicle.Margin = New System.Windows.Forms.Padding(4)
        Me.DgvVehicle.Name = "DgvVehicle"
        Me.DgvVehicle.RowHeadersVisible = False
        Me.DgvVehicle.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DgvVehicle.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.DgvVehicle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DgvVehicle.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgvVehicle.Size = New System.Drawing.Size(238, 163)
        Me.DgvVehicle.TabIndex = 0
        '
        'DgvYear
        '
        Me.DgvYear.AllowUserToAddRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.LemonChiffon
        Me.DgvYear.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DgvYear.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvYear.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DgvYear.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DgvYear.Location = New System.Drawing.Point(31, 15)
        Me.DgvYear.Margin = New System.Windows.Forms.Padding(4)
        Me.DgvYear.Name = "DgvYear"
        Me.DgvYear.RowHeadersVisible = False
        Me.DgvYear.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DgvYear.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.DgvYear.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgvYear.Size = New System.Drawing.Size(130, 99)
        Me.DgvYear.TabIndex = 11
        '
        'FraFirm
        '
        Me.FraFirm.Controls.Add(Me.cmdSave)
        Me.FraFirm.Controls.Add(Me.cmdExit)
        Me.FraFirm.Controls.Add(Me.DgvVehicle)
        Me.FraFirm.ForeColor = System.Drawing.Color.MidnightBlue
        Me.FraFirm.Location = New System.Drawing.Point(11, 13)
        Me.FraFirm.Margin = New System.Windows.Forms.Padding(4)
        Me.FraFirm.Name = "FraFirm"
        Me.FraFirm.Padding = New System.Windows.Forms.Padding(4)
        Me.FraFirm.Size = New System.Drawing.Size(261, 389)
        Me.FraFirm.TabIndex = 0
        Me.FraFirm.TabStop = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.SteelBlue
        Me.cmdSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdSave.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.Color.White
        Me.cmdSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSave.Location = New System.Drawing.Point(45, 346)
        Me.cmdSave.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(85, 33)
        Me.cmdSave.TabIndex = 14
        Me.cmdSave.Text = "&Ok"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.SteelBlue
        Me.cmdExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdExit.CausesValidation = False
        Me.cmdExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdExit.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.Color.White
        Me.cmdExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdExit.Location = New System.Drawing.Point(153, 346)
        Me.cmdExit.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(85, 33)
        Me.cmdExit.TabIndex = 13
        Me.cmdExit.Text = "   &Close"
        Me.cmdExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'FraYear
        '
        Me.FraYear.Controls.Add(Me.CmdYok)
        Me.FraYear.Controls.Add(Me.Button2)
        Me.FraYear.Controls.Add(Me.DgvYear)
        Me.FraYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FraYear.ForeColor = System.Drawing.Color.MidnightBlue
        Me.FraYear.Location = New System.Drawing.Point(48, 190)
        Me.FraYear.Margin = New System.Windows.Forms.Padding(4)
        Me.FraYear.Name = "FraYear"
        Me.FraYear.Padding = New System.Windows.Forms.Padding(4)
        Me.FraYear.Size = New System.Drawing.Size(190, 159)
        Me.FraYear.TabIndex = 13
        Me.FraYear.TabStop = False
        Me.FraYear.Visible = False
        '
        'CmdYok
        '
        Me.CmdYok.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdYok.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdYok.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdYok.ForeColor = System.Drawing.Color.White
        Me.CmdYok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdYok.Location = New System.Drawing.Point(8, 122)
        Me.CmdYok.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdYok.Name = "CmdYok"
        Me.CmdYok.Size = New System.Drawing.Size(85, 33)
        Me.CmdYok.TabIndex = 16
        Me.CmdYok.Text = "&Ok"
        Me.CmdYok.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.SteelBlue
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.CausesValidation = False
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button2.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(101, 122)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(83, 33)
        Me.Button2.TabIndex = 15
        Me.Button2.Text = "   &Close"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = False
        '
        'DbService1
        '
        Me.DbService1.Url = "http://localhost:64461/WebService.asmx"
        Me.DbService1.UseDefaultCredentials = True
        '
        'UnitSel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(279, 411)
        Me.Controls.Add(Me.FraYear)
        Me.Controls.Add(Me.FraFirm)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "UnitSel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select Unit"
        CType(Me.DgvVehicle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraFirm.ResumeLayout(False)
        Me.FraYear.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DgvVehicle As System.Windows.Forms.DataGridView
    Friend WithEvents DgvYear As System.Windows.Forms.DataGridView
    Friend WithEvents FraFirm As System.Windows.Forms.GroupBox
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents FraYear As System.Windows.Forms.GroupBox
    Friend WithEvents CmdYok As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents DbService1 As DBService.DBService
End Class
End Namespace
