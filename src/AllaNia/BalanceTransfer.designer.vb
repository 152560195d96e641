Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BalanceTransfer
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
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BalanceTransfer))
        Me.DgvYear = New System.Windows.Forms.DataGridView()
        Me.FraFirm = New System.Windows.Forms.GroupBox()
        Me.txtBc = New System.Windows.Forms.TextBox()
        Me.LblBc = New System.Windows.Forms.Label()
        Me.Fragroup = New System.Windows.Forms.GroupBox()
        Me.ChkGsel = New System.Windows.Forms.CheckBox()
        Me.ListGrp = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FraSel = New System.Windows.Forms.GroupBox()
        Me.ChkSel = New System.Windows.Forms.CheckBox()
        Me.ListCom = New System.Windows.Forms.ListView()
        Me.Nm = New System.Windows.Forms.ColumnHeader()
        Me.Code = New System.Windows.Forms.ColumnHeader()
        Me.LblStock = New System.Windows.Forms.Label()
        Me.CmdYok = New System.Windows.Forms.Button()
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.MskDtt = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FraYear = New System.Windows.Forms.GroupBox()
        Me.DbService1 = New allaNia.DBService.DBService()
        Me.BtnGrp = New System.Windows.Forms.Button()
        Me.Lblbr = New System.Windows.Forms.Button()
        Me.CmdGok = New System.Windows.Forms.Button()
        Me.BtnSok = New System.Windows.Forms.Button()
        CType(Me.DgvYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraFirm.SuspendLayout()
        Me.Fragroup.SuspendLayout()
        Me.FraSel.SuspendLayout()
        Me.FraYear.SuspendLayout()
        Me.SuspendLayout()
        '
        'DgvYear
        '
        Me.DgvYear.AllowUserToAddRows = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.LemonChiffon
        Me.DgvYear.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.DgvYear.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvYear.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DgvYear.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DgvYear.Location = New System.Drawing.Point(31, 52)
        Me.DgvYear.Margin = New System.Windows.Forms.Padding(4)
        Me.DgvYear.Name = "DgvYear"
        Me.DgvYear.RowHeadersVisible = False
        Me.DgvYear.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DgvYear.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.DgvYear.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgvYear.Size = New System.Drawing.Size(130, 99)
        Me.DgvYear.TabIndex = 6
        '
        'FraFirm
        '
        Me.FraFirm.Controls.Add(Me.BtnGrp)
        Me.FraFirm.Controls.Add(Me.Lblbr)
        Me.FraFirm.Controls.Add(Me.txtBc)
        Me.FraFirm.Controls.Add(Me.LblBc)
        Me.FraFirm.Controls.Add(Me.Fragroup)
        Me.FraFirm.Controls.Add(Me.FraSel)
        Me.FraFirm.Controls.Add(Me.CmdYok)
        Me.FraFirm.Controls.Add(Me.CmdClose)
        Me.FraFirm.Controls.Add(Me.MskDtt)
        Me.FraFirm.Controls.Add(Me.Label1)
        Me.FraFirm.ForeColor = System.Drawing.Color.MidnightBlue
        Me.FraFirm.Location = New System.Drawing.Point(11, 11)
        Me.FraFirm.Margin = New System.Windows.Forms.Padding(4)
        Me.FraFirm.Name = "FraFirm"
        Me.FraFirm.Padding = New System.Windows.Forms.Padding(4)
        Me.FraFirm.Size = New System.Drawing.Size(1253, 454)
        Me.FraFirm.TabIndex = 0
        Me.FraFirm.TabStop = False
        '
        'txtBc
        '
        Me.txtBc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBc.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBc.Location = New System.Drawing.Point(115, 48)
        Me.txtBc.MaxLength = 0
        Me.txtBc.Name = "txtBc"
        Me.txtBc.Size = New System.Drawing.Size(67, 23)
        Me.txtBc.TabIndex = 3
        Me.txtBc.TabStop = False
        Me.txtBc.Visible = False
        '
        'LblBc
        '
        Me.LblBc.BackColor = System.Drawing.Color.AliceBlue
        Me.LblBc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblBc.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBc.Location = New System.Drawing.Point(188, 48)
        Me.LblBc.Name = "LblBc"
        Me.LblBc.Size = New System.Drawing.Size(218, 23)
        Me.LblBc.TabIndex = 303
        Me.LblBc.Visible = False
        '
        'Fragroup
        '
        Me.Fragroup.BackColor = System.Drawing.Color.White
        Me.Fragroup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Fragroup.Controls.Add(Me.CmdGok)
        Me.Fragroup.Controls.Add(Me.ChkGsel)
        Me.Fragroup.Controls.Add(Me.ListGrp)
        Me.Fragroup.Controls.Add(Me.Label2)
        Me.Fragroup.Location = New System.Drawing.Point(442, 5)
        Me.Fragroup.Name = "Fragroup"
        Me.Fragroup.Size = New System.Drawing.Size(399, 378)
        Me.Fragroup.TabIndex = 302
        Me.Fragroup.TabStop = False
        Me.Fragroup.Visible = False
        '
        'ChkGsel
        '
        Me.ChkGsel.AutoSize = True
        Me.ChkGsel.Location = New System.Drawing.Point(161, 340)
        Me.ChkGsel.Name = "ChkGsel"
        Me.ChkGsel.Size = New System.Drawing.Size(83, 20)
        Me.ChkGsel.TabIndex = 264
        Me.ChkGsel.Text = "Select All"
        Me.ChkGsel.UseVisualStyleBackColor = True
        '
        'ListGrp
        '
        Me.ListGrp.CheckBoxes = True
        Me.ListGrp.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.ListGrp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListGrp.FullRowSelect = True
        Me.ListGrp.GridLines = True
        Me.ListGrp.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListGrp.Location = New System.Drawing.Point(6, 3)
        Me.ListGrp.Name = "ListGrp"
        Me.ListGrp.Size = New System.Drawing.Size(387, 328)
        Me.ListGrp.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.ListGrp.TabIndex = 3
        Me.ListGrp.UseCompatibleStateImageBehavior = False
        Me.ListGrp.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 300
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Code"
        Me.ColumnHeader2.Width = 100
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.AliceBlue
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(125, 184)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(2, 21)
        Me.Label2.TabIndex = 100
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FraSel
        '
        Me.FraSel.BackColor = System.Drawing.Color.White
        Me.FraSel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FraSel.Controls.Add(Me.BtnSok)
        Me.FraSel.Controls.Add(Me.ChkSel)
        Me.FraSel.Controls.Add(Me.ListCom)
        Me.FraSel.Controls.Add(Me.LblStock)
        Me.FraSel.Location = New System.Drawing.Point(847, 5)
        Me.FraSel.Name = "FraSel"
        Me.FraSel.Size = New System.Drawing.Size(399, 378)
        Me.FraSel.TabIndex = 301
        Me.FraSel.TabStop = False
        Me.FraSel.Visible = False
        '
        'ChkSel
        '
        Me.ChkSel.AutoSize = True
        Me.ChkSel.Location = New System.Drawing.Point(161, 340)
        Me.ChkSel.Name = "ChkSel"
        Me.ChkSel.Size = New System.Drawing.Size(83, 20)
        Me.ChkSel.TabIndex = 264
        Me.ChkSel.Text = "Select All"
        Me.ChkSel.UseVisualStyleBackColor = True
        '
        'ListCom
        '
        Me.ListCom.CheckBoxes = True
        Me.ListCom.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Nm, Me.Code})
        Me.ListCom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListCom.FullRowSelect = True
        Me.ListCom.GridLines = True
        Me.ListCom.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListCom.Location = New System.Drawing.Point(6, 3)
        Me.ListCom.Name = "ListCom"
        Me.ListCom.Size = New System.Drawing.Size(387, 328)
        Me.ListCom.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.ListCom.TabIndex = 3
        Me.ListCom.UseCompatibleStateImageBehavior = False
        Me.ListCom.View = System.Windows.Forms.View.Details
        '
        'Nm
        '
        Me.Nm.Text = "Name"
        Me.Nm.Width = 300
        '
        'Code
        '
        Me.Code.Text = "Code"
        Me.Code.Width = 100
        '
        'LblStock
        '
        Me.LblStock.AutoSize = True
        Me.LblStock.BackColor = System.Drawing.Color.AliceBlue
        Me.LblStock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblStock.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStock.ForeColor = System.Drawing.Color.DimGray
        Me.LblStock.Location = New System.Drawing.Point(125, 184)
        Me.LblStock.Name = "LblStock"
        Me.LblStock.Size = New System.Drawing.Size(2, 21)
        Me.LblStock.TabIndex = 100
        Me.LblStock.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmdYok
        '
        Me.CmdYok.BackColor = System.Drawing.SystemColors.Control
        Me.CmdYok.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdYok.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdYok.ForeColor = System.Drawing.Color.Black
        Me.CmdYok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdYok.Location = New System.Drawing.Point(72, 331)
        Me.CmdYok.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdYok.Name = "CmdYok"
        Me.CmdYok.Size = New System.Drawing.Size(85, 33)
        Me.CmdYok.TabIndex = 7
        Me.CmdYok.Text = "&Ok"
        Me.CmdYok.UseVisualStyleBackColor = False
        '
        'CmdClose
        '
        Me.CmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.CmdClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdClose.CausesValidation = False
        Me.CmdClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdClose.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClose.ForeColor = System.Drawing.Color.Black
        Me.CmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdClose.Location = New System.Drawing.Point(165, 331)
        Me.CmdClose.Margin = New System.Windows.Forms.Padding(4)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(83, 33)
        Me.CmdClose.TabIndex = 8
        Me.CmdClose.Text = "   &Close"
        Me.CmdClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdClose.UseVisualStyleBackColor = False
        '
        'MskDtt
        '
        Me.MskDtt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.MskDtt.Location = New System.Drawing.Point(123, 22)
        Me.MskDtt.Name = "MskDtt"
        Me.MskDtt.Size = New System.Drawing.Size(98, 22)
        Me.MskDtt.TabIndex = 1
        Me.MskDtt.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(68, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 19)
        Me.Label1.TabIndex = 107
        Me.Label1.Text = "As On"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FraYear
        '
        Me.FraYear.Controls.Add(Me.DgvYear)
        Me.FraYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FraYear.ForeColor = System.Drawing.Color.MidnightBlue
        Me.FraYear.Location = New System.Drawing.Point(48, 148)
        Me.FraYear.Margin = New System.Windows.Forms.Padding(4)
        Me.FraYear.Name = "FraYear"
        Me.FraYear.Padding = New System.Windows.Forms.Padding(4)
        Me.FraYear.Size = New System.Drawing.Size(196, 159)
        Me.FraYear.TabIndex = 13
        Me.FraYear.TabStop = False
        Me.FraYear.Text = "Select Period From"
        '
        'DbService1
        '
        Me.DbService1.Url = "http://localhost:64461/WebService.asmx"
        Me.DbService1.UseDefaultCredentials = True
        '
        'BtnGrp
        '
        Me.BtnGrp.BackColor = System.Drawing.SystemColors.Control
        Me.BtnGrp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnGrp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BtnGrp.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnGrp.ForeColor = System.Drawing.Color.Black
        Me.BtnGrp.Image = CType(resources.GetObject("BtnGrp.Image"), System.Drawing.Image)
        Me.BtnGrp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnGrp.Location = New System.Drawing.Point(7, 90)
        Me.BtnGrp.Name = "BtnGrp"
        Me.BtnGrp.Size = New System.Drawing.Size(91, 40)
        Me.BtnGrp.TabIndex = 4
        Me.BtnGrp.TabStop = False
        Me.BtnGrp.Text = "Skip"
        Me.BtnGrp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnGrp.UseVisualStyleBackColor = False
        '
        'Lblbr
        '
        Me.Lblbr.BackColor = System.Drawing.SystemColors.Control
        Me.Lblbr.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Lblbr.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Lblbr.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblbr.ForeColor = System.Drawing.Color.Black
        Me.Lblbr.Image = CType(resources.GetObject("Lblbr.Image"), System.Drawing.Image)
        Me.Lblbr.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lblbr.Location = New System.Drawing.Point(7, 44)
        Me.Lblbr.Name = "Lblbr"
        Me.Lblbr.Size = New System.Drawing.Size(91, 40)
        Me.Lblbr.TabIndex = 2
        Me.Lblbr.TabStop = False
        Me.Lblbr.Text = "Branch"
        Me.Lblbr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Lblbr.UseVisualStyleBackColor = False
        '
        'CmdGok
        '
        Me.CmdGok.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdGok.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.CmdGok.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CmdGok.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdGok.ForeColor = System.Drawing.Color.White
        Me.CmdGok.Image = CType(resources.GetObject("CmdGok.Image"), System.Drawing.Image)
        Me.CmdGok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CmdGok.Location = New System.Drawing.Point(250, 334)
        Me.CmdGok.Name = "CmdGok"
        Me.CmdGok.Size = New System.Drawing.Size(71, 29)
        Me.CmdGok.TabIndex = 265
        Me.CmdGok.Text = "Done"
        Me.CmdGok.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CmdGok.UseVisualStyleBackColor = False
        '
        'BtnSok
        '
        Me.BtnSok.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnSok.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnSok.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BtnSok.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSok.ForeColor = System.Drawing.Color.White
        Me.BtnSok.Image = CType(resources.GetObject("BtnSok.Image"), System.Drawing.Image)
        Me.BtnSok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSok.Location = New System.Drawing.Point(250, 334)
        Me.BtnSok.Name = "BtnSok"
        Me.BtnSok.Size = New System.Drawing.Size(71, 29)
        Me.BtnSok.TabIndex = 265
        Me.BtnSok.Text = "Done"
        Me.BtnSok.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSok.UseVisualStyleBackColor = False
        '
        'BalanceTransfer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(1277, 492)
        Me.Controls.Add(Me.FraYear)
        Me.Controls.Add(Me.FraFirm)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "BalanceTransfer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Balance Transfer"
        CType(Me.DgvYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraFirm.ResumeLayout(False)
        Me.FraFirm.PerformLayout()
        Me.Fragroup.ResumeLayout(False)
        Me.Fragroup.PerformLayout()
        Me.FraSel.ResumeLayout(False)
        Me.FraSel.PerformLayout()
        Me.FraYear.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DgvYear As System.Windows.Forms.DataGridView
    Friend WithEvents FraFirm As System.Windows.Forms.GroupBox
    Friend WithEvents FraYear As System.Windows.Forms.GroupBox
    Friend WithEvents DbService1 As allaNia.DBService.DBService
    Friend WithEvents MskDtt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmdYok As System.Windows.Forms.Button
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents Fragroup As System.Windows.Forms.GroupBox
    Friend WithEvents CmdGok As System.Windows.Forms.Button
    Friend WithEvents ChkGsel As System.Windows.Forms.CheckBox
    Friend WithEvents ListGrp As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents FraSel As System.Windows.Forms.GroupBox
    Friend WithEvents BtnSok As System.Windows.Forms.Button
    Friend WithEvents ChkSel As System.Windows.Forms.CheckBox
    Friend WithEvents ListCom As System.Windows.Forms.ListView
    Friend WithEvents Nm As System.Windows.Forms.ColumnHeader
    Friend WithEvents Code As System.Windows.Forms.ColumnHeader
    Friend WithEvents LblStock As System.Windows.Forms.Label
    Friend WithEvents Lblbr As System.Windows.Forms.Button
    Friend WithEvents txtBc As System.Windows.Forms.TextBox
    Friend WithEvents LblBc As System.Windows.Forms.Label
    Friend WithEvents BtnGrp As System.Windows.Forms.Button
End Class
End Namespace
