Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PtaxMaster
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
        Me.txtDesc = New System.Windows.Forms.TextBox()
        Me.txtTaxPercentage = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtSalesCode = New System.Windows.Forms.TextBox()
        Me.lblSales = New System.Windows.Forms.Label()
        Me.lblSalesTax = New System.Windows.Forms.Label()
        Me.txtSalesTaxCode = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblSalesRtn = New System.Windows.Forms.Label()
        Me.txtSalesRtnCode = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Lblsrtaxigstac = New System.Windows.Forms.Label()
        Me.TxtSrTxIgstac = New System.Windows.Forms.TextBox()
        Me.Lblsrigstac = New System.Windows.Forms.Label()
        Me.TxtSrIgstac = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Lblsatxigstac = New System.Windows.Forms.Label()
        Me.TxtSaTxIgstac = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Lblsaigstac = New System.Windows.Forms.Label()
        Me.TxtSaIgstac = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Lblprtaxigstac = New System.Windows.Forms.Label()
        Me.TxtPrTaxIgstac = New System.Windows.Forms.TextBox()
        Me.Lblprigstac = New System.Windows.Forms.Label()
        Me.TxtPrIgstac = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.lblptaxigstac = New System.Windows.Forms.Label()
        Me.TxtPutxIgstac = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Lblpuigstac = New System.Windows.Forms.Label()
        Me.TxtPUIgstac = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Lblsrttaxcgstac = New System.Windows.Forms.Label()
        Me.TxtSrTxCgstac = New System.Windows.Forms.TextBox()
        Me.Lblsataxcgstac = New System.Windows.Forms.Label()
        Me.TxtSaTxCgstac = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblPrtaxcgstac = New System.Windows.Forms.Label()
        Me.TxtPrTxcgstac = New System.Windows.Forms.TextBox()
        Me.LblPutxcgstac = New System.Windows.Forms.Label()
        Me.TxtPuTxCgstac = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.LblPrtaxaccod = New System.Windows.Forms.Label()
        Me.TxtPrtaxaccod = New System.Windows.Forms.TextBox()
        Me.LblPraccod = New System.Windows.Forms.Label()
        Me.TxtPrAccod = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblPutaxaccod = New System.Windows.Forms.Label()
        Me.TxtPuTaxaccod = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LblPuaccod = New System.Windows.Forms.Label()
        Me.TxtPuAccod = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LblSrstcod = New System.Windows.Forms.Label()
        Me.TxtSrstcod = New System.Windows.Forms.TextBox()
        Me.DbService1 = New allaNia.DBService.DBService()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtDesc
        '
        Me.txtDesc.ForeColor = System.Drawing.Color.DarkBlue
        Me.txtDesc.Location = New System.Drawing.Point(96, 36)
        Me.txtDesc.MaxLength = 25
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.Size = New System.Drawing.Size(258, 22)
        Me.txtDesc.TabIndex = 1
        '
        'txtTaxPercentage
        '
        Me.txtTaxPercentage.ForeColor = System.Drawing.Color.DarkBlue
        Me.txtTaxPercentage.Location = New System.Drawing.Point(6, 36)
        Me.txtTaxPercentage.MaxLength = 6
        Me.txtTaxPercentage.Name = "txtTaxPercentage"
        Me.txtTaxPercentage.Size = New System.Drawing.Size(89, 22)
        Me.txtTaxPercentage.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.Label3.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(96, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(258, 15)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Description"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.Label4.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(6, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 15)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Tax %"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.SteelBlue
        Me.cmdExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmdExit.CausesValidation = False
        Me.cmdExit.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.Color.White
        Me.cmdExit.Location = New System.Drawing.Point(809, 440)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(80, 39)
        Me.cmdExit.TabIndex = 28
        Me.cmdExit.Text = "&Close"
        Me.cmdExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdDelete
        '
        Me.cmdDelete.BackColor = System.Drawing.Color.SteelBlue
        Me.cmdDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmdDelete.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.ForeColor = System.Drawing.Color.White
        Me.cmdDelete.Location = New System.Drawing.Point(729, 440)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(80, 39)
        Me.cmdDelete.TabIndex = 27
        Me.cmdDelete.TabStop = False
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdDelete.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.SteelBlue
        Me.cmdSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmdSave.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.Color.White
        Me.cmdSave.Location = New System.Drawing.Point(650, 440)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(80, 39)
        Me.cmdSave.TabIndex = 26
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.SteelBlue
        Me.Label9.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(360, 61)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(275, 15)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "Sales A/c Code"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSalesCode
        '
        Me.txtSalesCode.ForeColor = System.Drawing.Color.DarkBlue
        Me.txtSalesCode.Location = New System.Drawing.Point(360, 79)
        Me.txtSalesCode.MaxLength = 15
        Me.txtSalesCode.Name = "txtSalesCode"
        Me.txtSalesCode.Size = New System.Drawing.Size(76, 22)
        Me.txtSalesCode.TabIndex = 10
        '
        'lblSales
        '
        Me.lblSales.BackColor = System.Drawing.Color.AliceBlue
        Me.lblSales.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSales.Location = New System.Drawing.Point(439, 79)
        Me.lblSales.Name = "lblSales"
        Me.lblSales.Size = New System.Drawing.Size(196, 22)
        Me.lblSales.TabIndex = 13
        '
        'lblSalesTax
        '
        Me.lblSalesTax.BackColor = System.Drawing.Color.AliceBlue
        Me.lblSalesTax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSalesTax.Location = New System.Drawing.Point(439, 124)
        Me.lblSalesTax.Name = "lblSalesTax"
        Me.lblSalesTax.Size = New System.Drawing.Size(196, 22)
        Me.lblSalesTax.TabIndex = 14
        '
        'txtSalesTaxCode
        '
        Me.txtSalesTaxCode.ForeColor = System.Drawing.Color.DarkBlue
        Me.txtSalesTaxCode.Location = New System.Drawing.Point(360, 124)
        Me.txtSalesTaxCode.MaxLength = 15
        Me.txtSalesTaxCode.Name = "txtSalesTaxCode"
        Me.txtSalesTaxCode.Size = New System.Drawing.Size(76, 22)
        Me.txtSalesTaxCode.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.SteelBlue
        Me.Label12.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(357, 106)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(275, 15)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "Sales Tax A/c Code(SGST)"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSalesRtn
        '
        Me.lblSalesRtn.BackColor = System.Drawing.Color.AliceBlue
        Me.lblSalesRtn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSalesRtn.Location = New System.Drawing.Point(439, 167)
        Me.lblSalesRtn.Name = "lblSalesRtn"
        Me.lblSalesRtn.Size = New System.Drawing.Size(196, 22)
        Me.lblSalesRtn.TabIndex = 15
        '
        'txtSalesRtnCode
        '
        Me.txtSalesRtnCode.ForeColor = System.Drawing.Color.DarkBlue
        Me.txtSalesRtnCode.Location = New System.Drawing.Point(360, 167)
        Me.txtSalesRtnCode.MaxLength = 15
        Me.txtSalesRtnCode.Name = "txtSalesRtnCode"
        Me.txtSalesRtnCode.Size = New System.Drawing.Size(76, 22)
        Me.txtSalesRtnCode.TabIndex = 12
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.SteelBlue
        Me.Label14.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(360, 149)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(275, 15)
        Me.Label14.TabIndex = 25
        Me.Label14.Text = "Sales Return A/c Code"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.cmdExit)
        Me.GroupBox1.Controls.Add(Me.cmdDelete)
        Me.GroupBox1.Controls.Add(Me.cmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(944, 485)
        Me.GroupBox1.TabIndex = 38
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.Lblsrtaxigstac)
        Me.GroupBox2.Controls.Add(Me.TxtSrTxIgstac)
        Me.GroupBox2.Controls.Add(Me.Lblsrigstac)
        Me.GroupBox2.Controls.Add(Me.TxtSrIgstac)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.Lblsatxigstac)
        Me.GroupBox2.Controls.Add(Me.TxtSaTxIgstac)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.Lblsaigstac)
        Me.GroupBox2.Controls.Add(Me.TxtSaIgstac)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.Label35)
        Me.GroupBox2.Controls.Add(Me.Lblprtaxigstac)
        Me.GroupBox2.Controls.Add(Me.TxtPrTaxIgstac)
        Me.GroupBox2.Controls.Add(Me.Lblprigstac)
        Me.GroupBox2.Controls.Add(Me.TxtPrIgstac)
        Me.GroupBox2.Controls.Add(Me.Label38)
        Me.GroupBox2.Controls.Add(Me.lblptaxigstac)
        Me.GroupBox2.Controls.Add(Me.TxtPutxIgstac)
        Me.GroupBox2.Controls.Add(Me.Label40)
        Me.GroupBox2.Controls.Add(Me.Lblpuigstac)
        Me.GroupBox2.Controls.Add(Me.TxtPUIgstac)
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Lblsrttaxcgstac)
        Me.GroupBox2.Controls.Add(Me.TxtSrTxCgstac)
        Me.GroupBox2.Controls.Add(Me.Lblsataxcgstac)
        Me.GroupBox2.Controls.Add(Me.TxtSaTxCgstac)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.LblPrtaxcgstac)
        Me.GroupBox2.Controls.Add(Me.TxtPrTxcgstac)
        Me.GroupBox2.Controls.Add(Me.LblPutxcgstac)
        Me.GroupBox2.Controls.Add(Me.TxtPuTxCgstac)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.LblPrtaxaccod)
        Me.GroupBox2.Controls.Add(Me.TxtPrtaxaccod)
        Me.GroupBox2.Controls.Add(Me.LblPraccod)
        Me.GroupBox2.Controls.Add(Me.TxtPrAccod)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.lblPutaxaccod)
        Me.GroupBox2.Controls.Add(Me.TxtPuTaxaccod)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.LblPuaccod)
        Me.GroupBox2.Controls.Add(Me.TxtPuAccod)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.LblSrstcod)
        Me.GroupBox2.Controls.Add(Me.TxtSrstcod)
        Me.GroupBox2.Controls.Add(Me.lblSalesRtn)
        Me.GroupBox2.Controls.Add(Me.txtSalesRtnCode)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.lblSalesTax)
        Me.GroupBox2.Controls.Add(Me.txtSalesTaxCode)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.lblSales)
        Me.GroupBox2.Controls.Add(Me.txtSalesCode)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtTaxPercentage)
        Me.GroupBox2.Controls.Add(Me.txtDesc)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(937, 427)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.SteelBlue
        Me.Label27.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(644, 371)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(275, 15)
        Me.Label27.TabIndex = 91
        Me.Label27.Text = "Sales Tax Return A/c Code(IGST)"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lblsrtaxigstac
        '
        Me.Lblsrtaxigstac.BackColor = System.Drawing.Color.AliceBlue
        Me.Lblsrtaxigstac.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lblsrtaxigstac.Location = New System.Drawing.Point(720, 389)
        Me.Lblsrtaxigstac.Name = "Lblsrtaxigstac"
        Me.Lblsrtaxigstac.Size = New System.Drawing.Size(196, 22)
        Me.Lblsrtaxigstac.TabIndex = 90
        '
        'TxtSrTxIgstac
        '
        Me.TxtSrTxIgstac.ForeColor = System.Drawing.Color.DarkBlue
        Me.TxtSrTxIgstac.Location = New System.Drawing.Point(644, 389)
        Me.TxtSrTxIgstac.MaxLength = 15
        Me.TxtSrTxIgstac.Name = "TxtSrTxIgstac"
        Me.TxtSrTxIgstac.Size = New System.Drawing.Size(76, 22)
        Me.TxtSrTxIgstac.TabIndex = 25
        '
        'Lblsrigstac
        '
        Me.Lblsrigstac.BackColor = System.Drawing.Color.AliceBlue
        Me.Lblsrigstac.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lblsrigstac.Location = New System.Drawing.Point(720, 346)
        Me.Lblsrigstac.Name = "Lblsrigstac"
        Me.Lblsrigstac.Size = New System.Drawing.Size(196, 22)
        Me.Lblsrigstac.TabIndex = 86
        '
        'TxtSrIgstac
        '
        Me.TxtSrIgstac.ForeColor = System.Drawing.Color.DarkBlue
        Me.TxtSrIgstac.Location = New System.Drawing.Point(644, 346)
        Me.TxtSrIgstac.MaxLength = 15
        Me.TxtSrIgstac.Name = "TxtSrIgstac"
        Me.TxtSrIgstac.Size = New System.Drawing.Size(76, 22)
        Me.TxtSrIgstac.TabIndex = 24
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.SteelBlue
        Me.Label30.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(644, 328)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(275, 15)
        Me.Label30.TabIndex = 89
        Me.Label30.Text = "Sales Return A/c Code(IGST)"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lblsatxigstac
        '
        Me.Lblsatxigstac.BackColor = System.Drawing.Color.AliceBlue
        Me.Lblsatxigstac.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lblsatxigstac.Location = New System.Drawing.Point(720, 303)
        Me.Lblsatxigstac.Name = "Lblsatxigstac"
        Me.Lblsatxigstac.Size = New System.Drawing.Size(196, 22)
        Me.Lblsatxigstac.TabIndex = 85
        '
        'TxtSaTxIgstac
        '
        Me.TxtSaTxIgstac.ForeColor = System.Drawing.Color.DarkBlue
        Me.TxtSaTxIgstac.Location = New System.Drawing.Point(644, 303)
        Me.TxtSaTxIgstac.MaxLength = 15
        Me.TxtSaTxIgstac.Name = "TxtSaTxIgstac"
        Me.TxtSaTxIgstac.Size = New System.Drawing.Size(76, 22)
        Me.TxtSaTxIgstac.TabIndex = 23
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.SteelBlue
        Me.Label32.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Location = New System.Drawing.Point(641, 285)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(275, 15)
        Me.Label32.TabIndex = 88
        Me.Label32.Text = "Sales Tax A/c Code(IGST)"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lblsaigstac
        '
        Me.Lblsaigstac.BackColor = System.Drawing.Color.AliceBlue
        Me.Lblsaigstac.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lblsaigstac.Location = New System.Drawing.Point(720, 259)
        Me.Lblsaigstac.Name = "Lblsaigstac"
        Me.Lblsaigstac.Size = New System.Drawing.Size(196, 22)
        Me.Lblsaigstac.TabIndex = 84
        '
        'TxtSaIgstac
        '
        Me.TxtSaIgstac.ForeColor = System.Drawing.Color.DarkBlue
        Me.TxtSaIgstac.Location = New System.Drawing.Point(644, 258)
        Me.TxtSaIgstac.MaxLength = 15
        Me.TxtSaIgstac.Name = "TxtSaIgstac"
        Me.TxtSaIgstac.Size = New System.Drawing.Size(76, 22)
        Me.TxtSaIgstac.TabIndex = 22
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.SteelBlue
        Me.Label34.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(644, 240)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(274, 15)
        Me.Label34.TabIndex = 87
        Me.Label34.Text = "Sales A/c Code(IGST)"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.SteelBlue
        Me.Label35.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(641, 192)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(275, 15)
        Me.Label35.TabIndex = 79
        Me.Label35.Text = "Purchasae Tax Return A/c Code(IGST)"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lblprtaxigstac
        '
        Me.Lblprtaxigstac.BackColor = System.Drawing.Color.AliceBlue
        Me.Lblprtaxigstac.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lblprtaxigstac.Location = New System.Drawing.Point(720, 210)
        Me.Lblprtaxigstac.Name = "Lblprtaxigstac"
        Me.Lblprtaxigstac.Size = New System.Drawing.Size(196, 22)
        Me.Lblprtaxigstac.TabIndex = 78
        '
        'TxtPrTaxIgstac
        '
        Me.TxtPrTaxIgstac.ForeColor = System.Drawing.Color.DarkBlue
        Me.TxtPrTaxIgstac.Location = New System.Drawing.Point(641, 210)
        Me.TxtPrTaxIgstac.MaxLength = 15
        Me.TxtPrTaxIgstac.Name = "TxtPrTaxIgstac"
        Me.TxtPrTaxIgstac.Size = New System.Drawing.Size(76, 22)
        Me.TxtPrTaxIgstac.TabIndex = 21
        '
        'Lblprigstac
        '
        Me.Lblprigstac.BackColor = System.Drawing.Color.AliceBlue
        Me.Lblprigstac.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lblprigstac.Location = New System.Drawing.Point(720, 167)
        Me.Lblprigstac.Name = "Lblprigstac"
        Me.Lblprigstac.Size = New System.Drawing.Size(196, 22)
        Me.Lblprigstac.TabIndex = 74
        '
        'TxtPrIgstac
        '
        Me.TxtPrIgstac.ForeColor = System.Drawing.Color.DarkBlue
        Me.TxtPrIgstac.Location = New System.Drawing.Point(641, 167)
        Me.TxtPrIgstac.MaxLength = 15
        Me.TxtPrIgstac.Name = "TxtPrIgstac"
        Me.TxtPrIgstac.Size = New System.Drawing.Size(76, 22)
        Me.TxtPrIgstac.TabIndex = 20
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.SteelBlue
        Me.Label38.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.White
        Me.Label38.Location = New System.Drawing.Point(641, 149)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(275, 15)
        Me.Label38.TabIndex = 77
        Me.Label38.Text = "Purchase Return A/c Code(IGST)"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblptaxigstac
        '
        Me.lblptaxigstac.BackColor = System.Drawing.Color.AliceBlue
        Me.lblptaxigstac.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblptaxigstac.Location = New System.Drawing.Point(720, 124)
        Me.lblptaxigstac.Name = "lblptaxigstac"
        Me.lblptaxigstac.Size = New System.Drawing.Size(196, 22)
        Me.lblptaxigstac.TabIndex = 73
        '
        'TxtPutxIgstac
        '
        Me.TxtPutxIgstac.ForeColor = System.Drawing.Color.DarkBlue
        Me.TxtPutxIgstac.Location = New System.Drawing.Point(641, 124)
        Me.TxtPutxIgstac.MaxLength = 15
        Me.TxtPutxIgstac.Name = "TxtPutxIgstac"
        Me.TxtPutxIgstac.Size = New System.Drawing.Size(76, 22)
        Me.TxtPutxIgstac.TabIndex = 19
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.SteelBlue
        Me.Label40.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.White
        Me.Label40.Location = New System.Drawing.Point(638, 106)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(275, 15)
        Me.Label40.TabIndex = 76
        Me.Label40.Text = "Purchase  Tax A/c Code(IGST)"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lblpuigstac
        '
        Me.Lblpuigstac.BackColor = System.Drawing.Color.AliceBlue
        Me.Lblpuigstac.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lblpuigstac.Location = New System.Drawing.Point(720, 79)
        Me.Lblpuigstac.Name = "Lblpuigstac"
        Me.Lblpuigstac.Size = New System.Drawing.Size(196, 22)
        Me.Lblpuigstac.TabIndex = 72
        '
        'TxtPUIgstac
        '
        Me.TxtPUIgstac.ForeColor = System.Drawing.Color.DarkBlue
        Me.TxtPUIgstac.Location = New System.Drawing.Point(641, 79)
        Me.TxtPUIgstac.MaxLength = 15
        Me.TxtPUIgstac.Name = "TxtPUIgstac"
        Me.TxtPUIgstac.Size = New System.Drawing.Size(76, 22)
        Me.TxtPUIgstac.TabIndex = 18
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.SteelBlue
        Me.Label42.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.White
        Me.Label42.Location = New System.Drawing.Point(641, 61)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(275, 15)
        Me.Label42.TabIndex = 75
        Me.Label42.Text = "Purchase A/c Code(IGST)"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.Label1.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(363, 371)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(275, 15)
        Me.Label1.TabIndex = 67
        Me.Label1.Text = "Sales Tax Return A/c Code(CGST)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lblsrttaxcgstac
        '
        Me.Lblsrttaxcgstac.BackColor = System.Drawing.Color.AliceBlue
        Me.Lblsrttaxcgstac.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lblsrttaxcgstac.Location = New System.Drawing.Point(439, 389)
        Me.Lblsrttaxcgstac.Name = "Lblsrttaxcgstac"
        Me.Lblsrttaxcgstac.Size = New System.Drawing.Size(196, 22)
        Me.Lblsrttaxcgstac.TabIndex = 66
        '
        'TxtSrTxCgstac
        '
        Me.TxtSrTxCgstac.ForeColor = System.Drawing.Color.DarkBlue
        Me.TxtSrTxCgstac.Location = New System.Drawing.Point(363, 389)
        Me.TxtSrTxCgstac.MaxLength = 15
        Me.TxtSrTxCgstac.Name = "TxtSrTxCgstac"
        Me.TxtSrTxCgstac.Size = New System.Drawing.Size(76, 22)
        Me.TxtSrTxCgstac.TabIndex = 17
        '
        'Lblsataxcgstac
        '
        Me.Lblsataxcgstac.BackColor = System.Drawing.Color.AliceBlue
        Me.Lblsataxcgstac.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lblsataxcgstac.Location = New System.Drawing.Point(439, 303)
        Me.Lblsataxcgstac.Name = "Lblsataxcgstac"
        Me.Lblsataxcgstac.Size = New System.Drawing.Size(196, 22)
        Me.Lblsataxcgstac.TabIndex = 61
        '
        'TxtSaTxCgstac
        '
        Me.TxtSaTxCgstac.ForeColor = System.Drawing.Color.DarkBlue
        Me.TxtSaTxCgstac.Location = New System.Drawing.Point(363, 303)
        Me.TxtSaTxCgstac.MaxLength = 15
        Me.TxtSaTxCgstac.Name = "TxtSaTxCgstac"
        Me.TxtSaTxCgstac.Size = New System.Drawing.Size(76, 22)
        Me.TxtSaTxCgstac.TabIndex = 15
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.SteelBlue
        Me.Label24.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(360, 285)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(275, 15)
        Me.Label24.TabIndex = 64
        Me.Label24.Text = "Sales Tax A/c Code(CGST)"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.SteelBlue
        Me.Label2.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(6, 371)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(348, 15)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = "Purchase Tax Return A/c Code(CGST)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPrtaxcgstac
        '
        Me.LblPrtaxcgstac.BackColor = System.Drawing.Color.AliceBlue
        Me.LblPrtaxcgstac.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblPrtaxcgstac.Location = New System.Drawing.Point(99, 389)
        Me.LblPrtaxcgstac.Name = "LblPrtaxcgstac"
        Me.LblPrtaxcgstac.Size = New System.Drawing.Size(255, 22)
        Me.LblPrtaxcgstac.TabIndex = 54
        Me.LblPrtaxcgstac.Text = "."
        '
        'TxtPrTxcgstac
        '
        Me.TxtPrTxcgstac.ForeColor = System.Drawing.Color.DarkBlue
        Me.TxtPrTxcgstac.Location = New System.Drawing.Point(6, 389)
        Me.TxtPrTxcgstac.MaxLength = 15
        Me.TxtPrTxcgstac.Name = "TxtPrTxcgstac"
        Me.TxtPrTxcgstac.Size = New System.Drawing.Size(90, 22)
        Me.TxtPrTxcgstac.TabIndex = 9
        '
        'LblPutxcgstac
        '
        Me.LblPutxcgstac.BackColor = System.Drawing.Color.AliceBlue
        Me.LblPutxcgstac.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblPutxcgstac.Location = New System.Drawing.Point(99, 302)
        Me.LblPutxcgstac.Name = "LblPutxcgstac"
        Me.LblPutxcgstac.Size = New System.Drawing.Size(255, 22)
        Me.LblPutxcgstac.TabIndex = 49
        '
        'TxtPuTxCgstac
        '
        Me.TxtPuTxCgstac.AcceptsTab = True
        Me.TxtPuTxCgstac.ForeColor = System.Drawing.Color.DarkBlue
        Me.TxtPuTxCgstac.Location = New System.Drawing.Point(6, 302)
        Me.TxtPuTxCgstac.MaxLength = 15
        Me.TxtPuTxCgstac.Name = "TxtPuTxCgstac"
        Me.TxtPuTxCgstac.Size = New System.Drawing.Size(90, 22)
        Me.TxtPuTxCgstac.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.SteelBlue
        Me.Label10.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(6, 284)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(348, 15)
        Me.Label10.TabIndex = 52
        Me.Label10.Text = "Purchase Tax A/c Code(CGST)"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.SteelBlue
        Me.Label20.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(6, 193)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(348, 15)
        Me.Label20.TabIndex = 43
        Me.Label20.Text = "Purchase Tax Return A/c Code(SGST)"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPrtaxaccod
        '
        Me.LblPrtaxaccod.BackColor = System.Drawing.Color.AliceBlue
        Me.LblPrtaxaccod.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblPrtaxaccod.Location = New System.Drawing.Point(99, 210)
        Me.LblPrtaxaccod.Name = "LblPrtaxaccod"
        Me.LblPrtaxaccod.Size = New System.Drawing.Size(255, 22)
        Me.LblPrtaxaccod.TabIndex = 42
        '
        'TxtPrtaxaccod
        '
        Me.TxtPrtaxaccod.ForeColor = System.Drawing.Color.DarkBlue
        Me.TxtPrtaxaccod.Location = New System.Drawing.Point(6, 210)
        Me.TxtPrtaxaccod.MaxLength = 15
        Me.TxtPrtaxaccod.Name = "TxtPrtaxaccod"
        Me.TxtPrtaxaccod.Size = New System.Drawing.Size(90, 22)
        Me.TxtPrtaxaccod.TabIndex = 5
        '
        'LblPraccod
        '
        Me.LblPraccod.BackColor = System.Drawing.Color.AliceBlue
        Me.LblPraccod.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblPraccod.Location = New System.Drawing.Point(99, 167)
        Me.LblPraccod.Name = "LblPraccod"
        Me.LblPraccod.Size = New System.Drawing.Size(255, 22)
        Me.LblPraccod.TabIndex = 38
        '
        'TxtPrAccod
        '
        Me.TxtPrAccod.ForeColor = System.Drawing.Color.DarkBlue
        Me.TxtPrAccod.Location = New System.Drawing.Point(6, 167)
        Me.TxtPrAccod.MaxLength = 15
        Me.TxtPrAccod.Name = "TxtPrAccod"
        Me.TxtPrAccod.Size = New System.Drawing.Size(90, 22)
        Me.TxtPrAccod.TabIndex = 4
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.SteelBlue
        Me.Label13.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(6, 149)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(348, 15)
        Me.Label13.TabIndex = 41
        Me.Label13.Text = "Purchase Return A/c Code"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPutaxaccod
        '
        Me.lblPutaxaccod.BackColor = System.Drawing.Color.AliceBlue
        Me.lblPutaxaccod.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPutaxaccod.Location = New System.Drawing.Point(99, 124)
        Me.lblPutaxaccod.Name = "lblPutaxaccod"
        Me.lblPutaxaccod.Size = New System.Drawing.Size(255, 22)
        Me.lblPutaxaccod.TabIndex = 37
        '
        'TxtPuTaxaccod
        '
        Me.TxtPuTaxaccod.ForeColor = System.Drawing.Color.DarkBlue
        Me.TxtPuTaxaccod.Location = New System.Drawing.Point(6, 124)
        Me.TxtPuTaxaccod.MaxLength = 15
        Me.TxtPuTaxaccod.Name = "TxtPuTaxaccod"
        Me.TxtPuTaxaccod.Size = New System.Drawing.Size(90, 22)
        Me.TxtPuTaxaccod.TabIndex = 3
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.SteelBlue
        Me.Label16.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(6, 106)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(348, 15)
        Me.Label16.TabIndex = 40
        Me.Label16.Text = "Purchase Tax A/c Code (SGST)"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPuaccod
        '
        Me.LblPuaccod.BackColor = System.Drawing.Color.AliceBlue
        Me.LblPuaccod.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblPuaccod.Location = New System.Drawing.Point(99, 79)
        Me.LblPuaccod.Name = "LblPuaccod"
        Me.LblPuaccod.Size = New System.Drawing.Size(255, 22)
        Me.LblPuaccod.TabIndex = 36
        '
        'TxtPuAccod
        '
        Me.TxtPuAccod.ForeColor = System.Drawing.Color.DarkBlue
        Me.TxtPuAccod.Location = New System.Drawing.Point(6, 79)
        Me.TxtPuAccod.MaxLength = 15
        Me.TxtPuAccod.Name = "TxtPuAccod"
        Me.TxtPuAccod.Size = New System.Drawing.Size(90, 22)
        Me.TxtPuAccod.TabIndex = 2
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.SteelBlue
        Me.Label19.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(6, 61)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(348, 15)
        Me.Label19.TabIndex = 39
        Me.Label19.Text = "Purchase A/c Code"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.SteelBlue
        Me.Label11.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(360, 192)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(275, 15)
        Me.Label11.TabIndex = 31
        Me.Label11.Text = "Sales Tax Return A/c Code(SGST)"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblSrstcod
        '
        Me.LblSrstcod.BackColor = System.Drawing.Color.AliceBlue
        Me.LblSrstcod.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblSrstcod.Location = New System.Drawing.Point(439, 210)
        Me.LblSrstcod.Name = "LblSrstcod"
        Me.LblSrstcod.Size = New System.Drawing.Size(196, 22)
        Me.LblSrstcod.TabIndex = 30
        '
        'TxtSrstcod
        '
        Me.TxtSrstcod.ForeColor = System.Drawing.Color.DarkBlue
        Me.TxtSrstcod.Location = New System.Drawing.Point(360, 210)
        Me.TxtSrstcod.MaxLength = 15
        Me.TxtSrstcod.Name = "TxtSrstcod"
        Me.TxtSrstcod.Size = New System.Drawing.Size(76, 22)
        Me.TxtSrstcod.TabIndex = 13
        '
        'DbService1
        '
        Me.DbService1.Url = "http://localhost:64461/WebService.asmx"
        Me.DbService1.UseDefaultCredentials = True
        '
        'PtaxMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(956, 498)
        Me.Controls.Add(Me.GroupBox1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "PtaxMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tax  File"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents txtDesc As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxPercentage As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtSalesCode As System.Windows.Forms.TextBox
    Friend WithEvents lblSales As System.Windows.Forms.Label
    Friend WithEvents lblSalesTax As System.Windows.Forms.Label
    Friend WithEvents txtSalesTaxCode As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblSalesRtn As System.Windows.Forms.Label
    Friend WithEvents txtSalesRtnCode As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LblSrstcod As System.Windows.Forms.Label
    Friend WithEvents TxtSrstcod As System.Windows.Forms.TextBox
    Friend WithEvents LblPrtaxaccod As System.Windows.Forms.Label
    Friend WithEvents TxtPrtaxaccod As System.Windows.Forms.TextBox
    Friend WithEvents LblPraccod As System.Windows.Forms.Label
    Friend WithEvents TxtPrAccod As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblPutaxaccod As System.Windows.Forms.Label
    Friend WithEvents TxtPuTaxaccod As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents LblPuaccod As System.Windows.Forms.Label
    Friend WithEvents TxtPuAccod As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblPrtaxcgstac As System.Windows.Forms.Label
    Friend WithEvents TxtPrTxcgstac As System.Windows.Forms.TextBox
    Friend WithEvents LblPutxcgstac As System.Windows.Forms.Label
    Friend WithEvents TxtPuTxCgstac As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Lblsrttaxcgstac As System.Windows.Forms.Label
    Friend WithEvents TxtSrTxCgstac As System.Windows.Forms.TextBox
    Friend WithEvents Lblsataxcgstac As System.Windows.Forms.Label
    Friend WithEvents TxtSaTxCgstac As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Lblsrtaxigstac As System.Windows.Forms.Label
    Friend WithEvents TxtSrTxIgstac As System.Windows.Forms.TextBox
    Friend WithEvents Lblsrigstac As System.Windows.Forms.Label
    Friend WithEvents TxtSrIgstac As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Lblsatxigstac As System.Windows.Forms.Label
    Friend WithEvents TxtSaTxIgstac As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Lblsaigstac As System.Windows.Forms.Label
    Friend WithEvents TxtSaIgstac As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Lblprtaxigstac As System.Windows.Forms.Label
    Friend WithEvents TxtPrTaxIgstac As System.Windows.Forms.TextBox
    Friend WithEvents Lblprigstac As System.Windows.Forms.Label
    Friend WithEvents TxtPrIgstac As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents lblptaxigstac As System.Windows.Forms.Label
    Friend WithEvents TxtPutxIgstac As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Lblpuigstac As System.Windows.Forms.Label
    Friend WithEvents TxtPUIgstac As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents DbService1 As allaNia.DBService.DBService
End Class
End Namespace
