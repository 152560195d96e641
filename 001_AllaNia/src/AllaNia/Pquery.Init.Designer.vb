Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pquery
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
        Dim DataGridViewCellStyle101 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle102 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle103 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle104 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtbarcode = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblcategory = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblgeneric = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblcompany = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblProduct = New System.Windows.Forms.Label()
        Me.BtnSearch = New System.Windows.Forms.Button()
        Me.txtcode = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PanelMain = New System.Windows.Forms.Panel()
        Me.DgvRpt = New System.Windows.Forms.DataGridView()
        Me.PanelBottom = New System.Windows.Forms.Panel()
        Me.btnexit = New System.Windows.Forms.Button()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.BtnGenerate = New System.Windows.Forms.Button()
        Me.TxtRate3 = New System.Windows.Forms.TextBox()
        Me.TxtRate2 = New System.Windows.Forms.TextBox()
        Me.LblStock3 = New System.Windows.Forms.Label()
        Me.LblStock2 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.CmbPack3 = New System.Windows.Forms.ComboBox()
        Me.CmbPacak2 = New System.Windows.Forms.ComboBox()
        Me.txtqty2 = New System.Windows.Forms.TextBox()
        Me.txtqty1 = New System.Windows.Forms.TextBox()
        Me.LblStock1 = New System.Windows.Forms.Label()
        Me.LblMrp = New System.Windows.Forms.Label()
        Me.CmbSpac1 = New System.Windows.Forms.ComboBox()
        Me.txtsalespack = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Lblstax = New System.Windows.Forms.Label()
        Me.TxtStax = New System.Windows.Forms.TextBox()
        Me.TxtPtax = New System.Windows.Forms.TextBox()
        Me.Lblptax = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmbsch = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtMaxlevel = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtMinlev = New System.Windows.Forms.TextBox()
        Me.txtorderlevel = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtMarg = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtInvRate = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtmrp = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtbyrate = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Btnsub = New System.Windows.Forms.Button()
        Me.BtnSuppliers = New System.Windows.Forms.Button()
        Me.BtnRct = New System.Windows.Forms.Button()
        Me.BtnSales = New System.Windows.Forms.Button()
        Me.BtnGp = New System.Windows.Forms.Button()
        Me.AlteaPanel3 = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.AlteaPanel4 = New System.Windows.Forms.Panel()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtCrt = New System.Windows.Forms.TextBox()
        Me.PnlTrn = New System.Windows.Forms.Panel()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.LedView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.CardView2 = New DevExpress.XtraGrid.Views.Card.CardView()
        Me.DbService1 = New DBService.DBService()
        Me.LblPack = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.FraSub = New System.Windows.Forms.GroupBox()
        Me.Btnsubexit = New System.Windows.Forms.Button()
        Me.Dgvsub = New System.Windows.Forms.DataGridView()
        Me.BtnBrstock = New System.Windows.Forms.Button()
        Me.PnlBrstock = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.BtnBrstockexit = New System.Windows.Forms.Button()
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridBrstock = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.CardView1 = New DevExpress.XtraGrid.Views.Card.CardView()
        CType(Me.DgvRpt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LedView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CardView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dgvsub, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridBrstock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CardView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelMain.SuspendLayout()
        Me.PanelBottom.SuspendLayout()
        Me.AlteaPanel3.SuspendLayout()
        Me.AlteaPanel4.SuspendLayout()
        Me.PanelControl1.SuspendLayout()
        Me.PnlTrn.SuspendLayout()
        Me.FraSub.SuspendLayout()
        Me.PnlBrstock.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtbarcode
        '
        Me.txtbarcode.Location = New System.Drawing.Point(8, 8)
        Me.txtbarcode.Name = "txtbarcode"
        Me.txtbarcode.Size = New System.Drawing.Size(120, 22)
        Me.Controls.Add(Me.txtbarcode)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(509, 14)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 17)
        Me.Label11.TabIndex = 32
        Me.Label11.Text = "Format"
        Me.Controls.Add(Me.Label11)
        '
        'lblcategory
        '
        Me.lblcategory.Location = New System.Drawing.Point(138, 8)
        Me.lblcategory.Name = "lblcategory"
        Me.lblcategory.Size = New System.Drawing.Size(100, 20)
        Me.lblcategory.Text = "category"
        Me.Controls.Add(Me.lblcategory)
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(837, 485)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(37, 17)
        Me.Label12.TabIndex = 32
        Me.Label12.Text = "Total"
        '
        'lblgeneric
        '
        Me.lblgeneric.Location = New System.Drawing.Point(268, 8)
        Me.lblgeneric.Name = "lblgeneric"
        Me.lblgeneric.Size = New System.Drawing.Size(100, 20)
        Me.lblgeneric.Text = "generic"
        Me.Controls.Add(Me.lblgeneric)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Location = New System.Drawing.Point(16, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 19)
        Me.Label4.TabIndex = 168
        Me.Label4.Text = "Scan Card"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Visible = False
        Me.Controls.Add(Me.Label4)
        '
        'lblcompany
        '
        Me.lblcompany.Location = New System.Drawing.Point(398, 8)
        Me.lblcompany.Name = "lblcompany"
        Me.lblcompany.Size = New System.Drawing.Size(100, 20)
        Me.lblcompany.Text = "company"
        Me.Controls.Add(Me.lblcompany)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(528, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 17)
        Me.Label3.TabIndex = 179
        Me.Label3.Text = "Qty"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Controls.Add(Me.Label3)
        '
        'LblProduct
        '
        Me.LblProduct.Location = New System.Drawing.Point(528, 8)
        Me.LblProduct.Name = "LblProduct"
        Me.LblProduct.Size = New System.Drawing.Size(100, 20)
        Me.LblProduct.Text = "Product"
        Me.Controls.Add(Me.LblProduct)
        '
        'BtnSearch
        '
        Me.BtnSearch.Location = New System.Drawing.Point(658, 8)
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.Size = New System.Drawing.Size(80, 30)
        Me.BtnSearch.Text = "Search"
        Me.Controls.Add(Me.BtnSearch)
        '
        'txtcode
        '
        Me.txtcode.Location = New System.Drawing.Point(8, 38)
        Me.txtcode.Name = "txtcode"
        Me.txtcode.Size = New System.Drawing.Size(120, 22)
        Me.Controls.Add(Me.txtcode)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(186, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 17)
        Me.Label1.TabIndex = 106
        Me.Label1.Text = "To"
        '
        'PanelMain
        '
        Me.PanelMain.Controls.Add(Me.Label12)
        Me.PanelMain.Controls.Add(Me.btnexit)
        Me.PanelMain.Controls.Add(Me.BtnPrint)
        Me.PanelMain.Controls.Add(Me.Label14)
        Me.PanelMain.Controls.Add(Me.Label16)
        Me.PanelMain.Location = New System.Drawing.Point(138, 38)
        Me.PanelMain.Name = "PanelMain"
        Me.PanelMain.Size = New System.Drawing.Size(400, 200)
        '
        'DgvRpt
        '
        Me.DgvRpt.Location = New System.Drawing.Point(268, 38)
        Me.DgvRpt.Name = "DgvRpt"
        Me.DgvRpt.Size = New System.Drawing.Size(400, 150)
        Me.Controls.Add(Me.DgvRpt)
        '
        'PanelBottom
        '
        Me.PanelBottom.Location = New System.Drawing.Point(398, 38)
        Me.PanelBottom.Name = "PanelBottom"
        Me.PanelBottom.Size = New System.Drawing.Size(400, 200)
        Me.PanelBottom.Visible = False
        Me.Controls.Add(Me.PanelBottom)
        '
        'btnexit
        '
        Me.btnexit.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.btnexit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnexit.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnexit.ForeColor = System.Drawing.Color.White
        Me.btnexit.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnexit.Location = New System.Drawing.Point(644, 516)
        Me.btnexit.Name = "btnexit"
        Me.btnexit.Size = New System.Drawing.Size(87, 39)
        Me.btnexit.TabIndex = 54
        Me.btnexit.TabStop = False
        Me.btnexit.Text = "Close"
        Me.btnexit.UseVisualStyleBackColor = False
        '
        'BtnPrint
        '
        Me.BtnPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPrint.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPrint.ForeColor = System.Drawing.Color.White
        Me.BtnPrint.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnPrint.Location = New System.Drawing.Point(281, 472)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(87, 39)
        Me.BtnPrint.TabIndex = 50
        Me.BtnPrint.Text = "F1 - &Save"
        Me.BtnPrint.UseVisualStyleBackColor = False
        '
        'BtnGenerate
        '
        Me.BtnGenerate.Location = New System.Drawing.Point(528, 38)
        Me.BtnGenerate.Name = "BtnGenerate"
        Me.BtnGenerate.Size = New System.Drawing.Size(80, 30)
        Me.BtnGenerate.Text = "Generate"
        Me.Controls.Add(Me.BtnGenerate)
        '
        'TxtRate3
        '
        Me.TxtRate3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRate3.Location = New System.Drawing.Point(781, 83)
        Me.TxtRate3.Name = "TxtRate3"
        Me.TxtRate3.Size = New System.Drawing.Size(84, 22)
        Me.TxtRate3.TabIndex = 28
        Me.TxtRate3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtRate3.Visible = False
        Me.Controls.Add(Me.TxtRate3)
        '
        'TxtRate2
        '
        Me.TxtRate2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRate2.Location = New System.Drawing.Point(781, 57)
        Me.TxtRate2.Name = "TxtRate2"
        Me.TxtRate2.Size = New System.Drawing.Size(84, 22)
        Me.TxtRate2.TabIndex = 25
        Me.TxtRate2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtRate2.Visible = False
        Me.Controls.Add(Me.TxtRate2)
        '
        'LblStock3
        '
        Me.LblStock3.Location = New System.Drawing.Point(658, 38)
        Me.LblStock3.Name = "LblStock3"
        Me.LblStock3.Size = New System.Drawing.Size(100, 20)
        Me.LblStock3.Text = "Stock3"
        Me.Controls.Add(Me.LblStock3)
        '
        'LblStock2
        '
        Me.LblStock2.Location = New System.Drawing.Point(8, 68)
        Me.LblStock2.Name = "LblStock2"
        Me.LblStock2.Size = New System.Drawing.Size(100, 20)
        Me.LblStock2.Text = "Stock2"
        Me.Controls.Add(Me.LblStock2)
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.SteelBlue
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(5, 3)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(1222, 19)
        Me.Label36.TabIndex = 176
        Me.Label36.Text = "Notes"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Controls.Add(Me.Label36)
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.SteelBlue
        Me.Label35.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(910, 165)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(74, 19)
        Me.Label35.TabIndex = 167
        Me.Label35.Text = "Tax"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label35.Visible = False
        '
        'CmbPack3
        '
        Me.CmbPack3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbPack3.FormattingEnabled = True
        Me.CmbPack3.Items.AddRange(New Object() {"BOX", "BTL", "INJ", "MTR", "PCS", "SACH", "STP", "TAB", "TUBE", "VIAL"})
        Me.CmbPack3.Location = New System.Drawing.Point(601, 83)
        Me.CmbPack3.Name = "CmbPack3"
        Me.CmbPack3.Size = New System.Drawing.Size(86, 22)
        Me.CmbPack3.TabIndex = 58
        Me.Controls.Add(Me.CmbPack3)
        '
        'CmbPacak2
        '
        Me.CmbPacak2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbPacak2.FormattingEnabled = True
        Me.CmbPacak2.Items.AddRange(New Object() {"BOX", "BTL", "INJ", "MTR", "PCS", "SACH", "STP", "TAB", "TUBE", "VIAL", "CASE"})
        Me.CmbPacak2.Location = New System.Drawing.Point(601, 57)
        Me.CmbPacak2.Name = "CmbPacak2"
        Me.CmbPacak2.Size = New System.Drawing.Size(86, 22)
        Me.CmbPacak2.TabIndex = 23
        Me.Controls.Add(Me.CmbPacak2)
        '
        'txtqty2
        '
        Me.txtqty2.Location = New System.Drawing.Point(138, 68)
        Me.txtqty2.Name = "txtqty2"
        Me.txtqty2.Size = New System.Drawing.Size(120, 22)
        Me.Controls.Add(Me.txtqty2)
        '
        'txtqty1
        '
        Me.txtqty1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtqty1.Location = New System.Drawing.Point(692, 57)
        Me.txtqty1.Name = "txtqty1"
        Me.txtqty1.Size = New System.Drawing.Size(77, 22)
        Me.txtqty1.TabIndex = 55
        Me.txtqty1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.txtqty1)
        '
        'LblStock1
        '
        Me.LblStock1.Location = New System.Drawing.Point(268, 68)
        Me.LblStock1.Name = "LblStock1"
        Me.LblStock1.Size = New System.Drawing.Size(100, 20)
        Me.LblStock1.Text = "Stock1"
        Me.Controls.Add(Me.LblStock1)
        '
        'LblMrp
        '
        Me.LblMrp.Location = New System.Drawing.Point(398, 68)
        Me.LblMrp.Name = "LblMrp"
        Me.LblMrp.Size = New System.Drawing.Size(100, 20)
        Me.LblMrp.Text = "Mrp"
        Me.Controls.Add(Me.LblMrp)
        '
        'CmbSpac1
        '
        Me.CmbSpac1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbSpac1.FormattingEnabled = True
        Me.CmbSpac1.Items.AddRange(New Object() {"PCS", "KGS", "BTL", "MTR", "LTR"})
        Me.CmbSpac1.Location = New System.Drawing.Point(601, 31)
        Me.CmbSpac1.Name = "CmbSpac1"
        Me.CmbSpac1.Size = New System.Drawing.Size(86, 22)
        Me.CmbSpac1.TabIndex = 50
        Me.Controls.Add(Me.CmbSpac1)
        '
        'txtsalespack
        '
        Me.txtsalespack.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtsalespack.Location = New System.Drawing.Point(692, 31)
        Me.txtsalespack.Name = "txtsalespack"
        Me.txtsalespack.Size = New System.Drawing.Size(79, 22)
        Me.txtsalespack.TabIndex = 51
        Me.txtsalespack.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.txtsalespack)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(36, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 17)
        Me.Label2.TabIndex = 181
        Me.Label2.Text = "Validity Date"
        Me.Controls.Add(Me.Label2)
        '
        'Lblstax
        '
        Me.Lblstax.Location = New System.Drawing.Point(528, 68)
        Me.Lblstax.Name = "Lblstax"
        Me.Lblstax.Size = New System.Drawing.Size(100, 20)
        Me.Lblstax.Text = "stax"
        Me.Controls.Add(Me.Lblstax)
        '
        'TxtStax
        '
        Me.TxtStax.Location = New System.Drawing.Point(658, 68)
        Me.TxtStax.Name = "TxtStax"
        Me.TxtStax.Size = New System.Drawing.Size(120, 22)
        Me.Controls.Add(Me.TxtStax)
        '
        'TxtPtax
        '
        Me.TxtPtax.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPtax.Location = New System.Drawing.Point(601, 112)
        Me.TxtPtax.Name = "TxtPtax"
        Me.TxtPtax.Size = New System.Drawing.Size(44, 22)
        Me.TxtPtax.TabIndex = 65
        Me.TxtPtax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TxtPtax)
        '
        'Lblptax
        '
        Me.Lblptax.Location = New System.Drawing.Point(8, 98)
        Me.Lblptax.Name = "Lblptax"
        Me.Lblptax.Size = New System.Drawing.Size(100, 20)
        Me.Lblptax.Text = "ptax"
        Me.Controls.Add(Me.Lblptax)
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.DimGray
        Me.Label19.Location = New System.Drawing.Point(50, 12)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(42, 19)
        Me.Label19.TabIndex = 171
        Me.Label19.Text = "Type"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Controls.Add(Me.Label19)
        '
        'cmbsch
        '
        Me.cmbsch.Location = New System.Drawing.Point(138, 98)
        Me.cmbsch.Name = "cmbsch"
        Me.cmbsch.Size = New System.Drawing.Size(120, 22)
        Me.Controls.Add(Me.cmbsch)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(776, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(36, 17)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "Date"
        Me.Controls.Add(Me.Label8)
        '
        'TxtMaxlevel
        '
        Me.TxtMaxlevel.Location = New System.Drawing.Point(268, 98)
        Me.TxtMaxlevel.Name = "TxtMaxlevel"
        Me.TxtMaxlevel.Size = New System.Drawing.Size(120, 22)
        Me.Controls.Add(Me.TxtMaxlevel)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DimGray
        Me.Label7.Location = New System.Drawing.Point(16, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(76, 19)
        Me.Label7.TabIndex = 168
        Me.Label7.Text = "Scan Card"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.Visible = False
        Me.Controls.Add(Me.Label7)
        '
        'TxtMinlev
        '
        Me.TxtMinlev.Location = New System.Drawing.Point(398, 98)
        Me.TxtMinlev.Name = "TxtMinlev"
        Me.TxtMinlev.Size = New System.Drawing.Size(120, 22)
        Me.Controls.Add(Me.TxtMinlev)
        '
        'txtorderlevel
        '
        Me.txtorderlevel.Location = New System.Drawing.Point(528, 98)
        Me.txtorderlevel.Name = "txtorderlevel"
        Me.txtorderlevel.Size = New System.Drawing.Size(120, 22)
        Me.Controls.Add(Me.txtorderlevel)
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.DimGray
        Me.Label18.Location = New System.Drawing.Point(72, 124)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(47, 19)
        Me.Label18.TabIndex = 101
        Me.Label18.Text = "Stock"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label18.Visible = False
        Me.Controls.Add(Me.Label18)
        '
        'TxtMarg
        '
        Me.TxtMarg.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMarg.Location = New System.Drawing.Point(113, 109)
        Me.TxtMarg.Name = "TxtMarg"
        Me.TxtMarg.Size = New System.Drawing.Size(98, 22)
        Me.TxtMarg.TabIndex = 33
        Me.TxtMarg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Controls.Add(Me.TxtMarg)
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(837, 512)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(61, 17)
        Me.Label14.TabIndex = 32
        Me.Label14.Text = "Discount"
        '
        'TxtInvRate
        '
        Me.TxtInvRate.Location = New System.Drawing.Point(658, 98)
        Me.TxtInvRate.Name = "TxtInvRate"
        Me.TxtInvRate.Size = New System.Drawing.Size(120, 22)
        Me.Controls.Add(Me.TxtInvRate)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DimGray
        Me.Label9.Location = New System.Drawing.Point(327, 19)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 19)
        Me.Label9.TabIndex = 128
        Me.Label9.Text = "Points"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label9.Visible = False
        '
        'txtmrp
        '
        Me.txtmrp.Location = New System.Drawing.Point(8, 128)
        Me.txtmrp.Name = "txtmrp"
        Me.txtmrp.Size = New System.Drawing.Size(120, 22)
        Me.Controls.Add(Me.txtmrp)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Location = New System.Drawing.Point(27, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 19)
        Me.Label6.TabIndex = 167
        Me.Label6.Text = "Password"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label6.Visible = False
        Me.Controls.Add(Me.Label6)
        '
        'txtbyrate
        '
        Me.txtbyrate.Location = New System.Drawing.Point(138, 128)
        Me.txtbyrate.Name = "txtbyrate"
        Me.txtbyrate.Size = New System.Drawing.Size(120, 22)
        Me.Controls.Add(Me.txtbyrate)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Location = New System.Drawing.Point(27, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 19)
        Me.Label5.TabIndex = 167
        Me.Label5.Text = "Password"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.Visible = False
        Me.Controls.Add(Me.Label5)
        '
        'Btnsub
        '
        Me.Btnsub.Location = New System.Drawing.Point(268, 128)
        Me.Btnsub.Name = "Btnsub"
        Me.Btnsub.Size = New System.Drawing.Size(80, 30)
        Me.Btnsub.Text = "sub"
        Me.Controls.Add(Me.Btnsub)
        '
        'BtnSuppliers
        '
        Me.BtnSuppliers.Location = New System.Drawing.Point(398, 128)
        Me.BtnSuppliers.Name = "BtnSuppliers"
        Me.BtnSuppliers.Size = New System.Drawing.Size(80, 30)
        Me.BtnSuppliers.Text = "Suppliers"
        Me.Controls.Add(Me.BtnSuppliers)
        '
        'BtnRct
        '
        Me.BtnRct.Location = New System.Drawing.Point(528, 128)
        Me.BtnRct.Name = "BtnRct"
        Me.BtnRct.Size = New System.Drawing.Size(80, 30)
        Me.BtnRct.Text = "Rct"
        Me.Controls.Add(Me.BtnRct)
        '
        'BtnSales
        '
        Me.BtnSales.Location = New System.Drawing.Point(658, 128)
        Me.BtnSales.Name = "BtnSales"
        Me.BtnSales.Size = New System.Drawing.Size(80, 30)
        Me.BtnSales.Text = "Sales"
        Me.Controls.Add(Me.BtnSales)
        '
        'BtnGp
        '
        Me.BtnGp.Location = New System.Drawing.Point(8, 158)
        Me.BtnGp.Name = "BtnGp"
        Me.BtnGp.Size = New System.Drawing.Size(80, 30)
        Me.BtnGp.Text = "Gp"
        Me.Controls.Add(Me.BtnGp)
        '
        'AlteaPanel3
        '
        Me.AlteaPanel3.Location = New System.Drawing.Point(138, 158)
        Me.AlteaPanel3.Name = "AlteaPanel3"
        Me.AlteaPanel3.Size = New System.Drawing.Size(400, 200)
        Me.AlteaPanel3.Visible = False
        Me.Controls.Add(Me.AlteaPanel3)
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(1049, 542)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(84, 17)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "Net Amount"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(6, 13)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(72, 17)
        Me.Label15.TabIndex = 104
        Me.Label15.Text = "Date From"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(36, 44)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(76, 17)
        Me.Label13.TabIndex = 31
        Me.Label13.Text = "Request By"
        Me.Controls.Add(Me.Label13)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DimGray
        Me.Label10.Location = New System.Drawing.Point(3, 13)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 19)
        Me.Label10.TabIndex = 145
        Me.Label10.Text = "Type"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Controls.Add(Me.Label10)
        '
        'AlteaPanel4
        '
        Me.AlteaPanel4.Location = New System.Drawing.Point(268, 158)
        Me.AlteaPanel4.Name = "AlteaPanel4"
        Me.AlteaPanel4.Size = New System.Drawing.Size(400, 200)
        Me.AlteaPanel4.Visible = False
        Me.Controls.Add(Me.AlteaPanel4)
        '
        'PanelControl1
        '
        Me.PanelControl1.Location = New System.Drawing.Point(398, 158)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(100, 22)
        Me.Controls.Add(Me.PanelControl1)
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.DimGray
        Me.Label17.Location = New System.Drawing.Point(3, 10)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(51, 16)
        Me.Label17.TabIndex = 92
        Me.Label17.Text = "Stock:"
        Me.Controls.Add(Me.Label17)
        '
        'TxtCrt
        '
        Me.TxtCrt.Location = New System.Drawing.Point(528, 158)
        Me.TxtCrt.Name = "TxtCrt"
        Me.TxtCrt.Size = New System.Drawing.Size(120, 22)
        Me.Controls.Add(Me.TxtCrt)
        '
        'PnlTrn
        '
        Me.PnlTrn.BackColor = System.Drawing.Color.White
        Me.PnlTrn.Controls.Add(Me.Label1)
        Me.PnlTrn.Controls.Add(Me.Label15)
        Me.PnlTrn.Controls.Add(Me.GridControl1)
        Me.PnlTrn.Location = New System.Drawing.Point(16, 94)
        Me.PnlTrn.Name = "PnlTrn"
        Me.PnlTrn.Size = New System.Drawing.Size(1317, 426)
        Me.PnlTrn.TabIndex = 297
        Me.PnlTrn.Visible = False
        '
        'GridControl1
        '
        Me.GridControl1.Location = New System.Drawing.Point(528, 8)
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(400, 200)
        '
        'LedView
        '
        Me.LedView.DetailHeight = 227
        Me.LedView.FixedLineWidth = 1
        Me.LedView.GridControl = Me.GridControl1
        Me.LedView.Name = "LedView"
        Me.GridControl1.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(2)
        Me.GridControl1.Location = New System.Drawing.Point(0, 39)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(1310, 381)
        Me.GridControl1.TabIndex = 2
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1, Me.CardView2, Me.LedView})
        '
        'GridView1
        '
        Me.GridView1.Appearance.FooterPanel.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.GridView1.Appearance.FooterPanel.Options.UseFont = True
        Me.GridView1.Appearance.GroupFooter.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.GridView1.Appearance.GroupFooter.Options.UseFont = True
        Me.GridView1.Appearance.GroupPanel.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.GridView1.Appearance.GroupPanel.Options.UseFont = True
        Me.GridView1.Appearance.GroupRow.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.GridView1.Appearance.GroupRow.Options.UseFont = True
        Me.GridView1.Appearance.HeaderPanel.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.GridView1.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView1.DetailHeight = 227
        Me.GridView1.FixedLineWidth = 1
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsBehavior.ReadOnly = True
        Me.GridView1.OptionsMenu.ShowConditionalFormattingItem = True
        Me.GridView1.OptionsMenu.ShowFooterItem = True
        Me.GridView1.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.GridView1.OptionsView.ShowFooter = True
        '
        'CardView2
        '
        Me.CardView2.CardWidth = 133
        Me.CardView2.DetailHeight = 227
        Me.CardView2.FocusedCardTopFieldIndex = 0
        Me.CardView2.GridControl = Me.GridControl1
        Me.CardView2.Name = "CardView2"
        Me.CardView2.OptionsBehavior.Editable = False
        '
        'DbService1
        '
        Me.DbService1.Url = "http://localhost:64461/WebService.asmx"
        Me.DbService1.UseDefaultCredentials = True
        Me.DbService1.Url = "http://localhost:26060/WebService.asmx"
        Me.DbService1.UseDefaultCredentials = True
        '
        'LblPack
        '
        Me.LblPack.Location = New System.Drawing.Point(658, 158)
        Me.LblPack.Name = "LblPack"
        Me.LblPack.Size = New System.Drawing.Size(120, 22)
        Me.Controls.Add(Me.LblPack)
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.DimGray
        Me.Label20.Location = New System.Drawing.Point(246, 227)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(122, 19)
        Me.Label20.TabIndex = 170
        Me.Label20.Text = "Point Redeemed"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Controls.Add(Me.Label20)
        '
        'FraSub
        '
        Me.FraSub.BackColor = System.Drawing.Color.White
        Me.FraSub.Controls.Add(Me.Btnsubexit)
        Me.FraSub.Controls.Add(Me.Dgvsub)
        Me.FraSub.Location = New System.Drawing.Point(13, 69)
        Me.FraSub.Name = "FraSub"
        Me.FraSub.Size = New System.Drawing.Size(1280, 377)
        Me.FraSub.TabIndex = 0
        Me.FraSub.TabStop = False
        Me.FraSub.Text = "Substitute"
        Me.FraSub.Visible = False
        '
        'Btnsubexit
        '
        Me.Btnsubexit.BackColor = System.Drawing.Color.Maroon
        Me.Btnsubexit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Btnsubexit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btnsubexit.Font = New System.Drawing.Font("Segoe UI Semibold", 6.0!, System.Drawing.FontStyle.Bold)
        Me.Btnsubexit.ForeColor = System.Drawing.Color.White
        Me.Btnsubexit.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Btnsubexit.Location = New System.Drawing.Point(1232, 19)
        Me.Btnsubexit.Name = "Btnsubexit"
        Me.Btnsubexit.Size = New System.Drawing.Size(27, 20)
        Me.Btnsubexit.TabIndex = 44
        Me.Btnsubexit.Text = "X"
        Me.Btnsubexit.UseVisualStyleBackColor = False
        '
        'Dgvsub
        '
        Me.Dgvsub.AllowUserToAddRows = False
        Me.Dgvsub.AllowUserToDeleteRows = False
        DataGridViewCellStyle101.BackColor = System.Drawing.Color.AliceBlue
        Me.Dgvsub.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle101
        Me.Dgvsub.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle102.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle102.BackColor = System.Drawing.Color.SteelBlue
        DataGridViewCellStyle102.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle102.ForeColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle102.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle102.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle102.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dgvsub.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle102
        Me.Dgvsub.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle103.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle103.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle103.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle103.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle103.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle103.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle103.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Dgvsub.DefaultCellStyle = DataGridViewCellStyle103
        Me.Dgvsub.Location = New System.Drawing.Point(7, 82)
        Me.Dgvsub.Name = "Dgvsub"
        Me.Dgvsub.ReadOnly = True
        DataGridViewCellStyle104.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle104.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle104.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle104.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle104.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle104.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle104.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dgvsub.RowHeadersDefaultCellStyle = DataGridViewCellStyle104
        Me.Dgvsub.RowHeadersVisible = False
        Me.Dgvsub.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Dgvsub.Size = New System.Drawing.Size(1263, 279)
        Me.Dgvsub.TabIndex = 0
        '
        'BtnBrstock
        '
        Me.BtnBrstock.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnBrstock.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnBrstock.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBrstock.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBrstock.ForeColor = System.Drawing.Color.White
        Me.BtnBrstock.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnBrstock.Location = New System.Drawing.Point(461, 516)
        Me.BtnBrstock.Name = "BtnBrstock"
        Me.BtnBrstock.Size = New System.Drawing.Size(87, 39)
        Me.BtnBrstock.TabIndex = 337
        Me.BtnBrstock.Text = "&Branch Stock"
        Me.BtnBrstock.UseVisualStyleBackColor = False
        '
        'PnlBrstock
        '
        Me.PnlBrstock.BackColor = System.Drawing.Color.White
        Me.PnlBrstock.Controls.Add(Me.BtnBrstockexit)
        Me.PnlBrstock.Controls.Add(Me.GridControl2)
        Me.PnlBrstock.Location = New System.Drawing.Point(16, 101)
        Me.PnlBrstock.Name = "PnlBrstock"
        Me.PnlBrstock.Size = New System.Drawing.Size(1317, 426)
        Me.PnlBrstock.TabIndex = 298
        Me.PnlBrstock.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(8, 188)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 30)
        Me.Button1.Text = "Button1"
        Me.Controls.Add(Me.Button1)
        '
        'BtnBrstockexit
        '
        Me.BtnBrstockexit.BackColor = System.Drawing.Color.Maroon
        Me.BtnBrstockexit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnBrstockexit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBrstockexit.Font = New System.Drawing.Font("Segoe UI Semibold", 6.0!, System.Drawing.FontStyle.Bold)
        Me.BtnBrstockexit.ForeColor = System.Drawing.Color.White
        Me.BtnBrstockexit.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnBrstockexit.Location = New System.Drawing.Point(1272, 3)
        Me.BtnBrstockexit.Name = "BtnBrstockexit"
        Me.BtnBrstockexit.Size = New System.Drawing.Size(27, 20)
        Me.BtnBrstockexit.TabIndex = 44
        Me.BtnBrstockexit.Text = "X"
        Me.BtnBrstockexit.UseVisualStyleBackColor = False
        '
        'GridControl2
        '
        Me.GridControl2.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(2)
        Me.GridControl2.Location = New System.Drawing.Point(17, 23)
        Me.GridControl2.MainView = Me.GridBrstock
        Me.GridControl2.Margin = New System.Windows.Forms.Padding(2)
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.Size = New System.Drawing.Size(1282, 396)
        Me.GridControl2.TabIndex = 2
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridBrstock, Me.CardView1, Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.DetailHeight = 227
        Me.GridView2.FixedLineWidth = 1
        Me.GridView2.GridControl = Me.GridControl2
        Me.GridView2.Name = "GridView2"
        '
        'GridBrstock
        '
        Me.GridBrstock.Appearance.FooterPanel.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.GridBrstock.Appearance.FooterPanel.Options.UseFont = True
        Me.GridBrstock.Appearance.GroupFooter.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.GridBrstock.Appearance.GroupFooter.Options.UseFont = True
        Me.GridBrstock.Appearance.GroupPanel.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.GridBrstock.Appearance.GroupPanel.Options.UseFont = True
        Me.GridBrstock.Appearance.GroupRow.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.GridBrstock.Appearance.GroupRow.Options.UseFont = True
        Me.GridBrstock.Appearance.HeaderPanel.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.GridBrstock.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridBrstock.DetailHeight = 227
        Me.GridBrstock.FixedLineWidth = 1
        Me.GridBrstock.GridControl = Me.GridControl2
        Me.GridBrstock.Name = "GridBrstock"
        Me.GridBrstock.OptionsBehavior.Editable = False
        Me.GridBrstock.OptionsBehavior.ReadOnly = True
        Me.GridBrstock.OptionsMenu.ShowConditionalFormattingItem = True
        Me.GridBrstock.OptionsMenu.ShowFooterItem = True
        Me.GridBrstock.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.GridBrstock.OptionsView.ShowFooter = True
        '
        'CardView1
        '
        Me.CardView1.CardWidth = 133
        Me.CardView1.DetailHeight = 227
        Me.CardView1.FocusedCardTopFieldIndex = 0
        Me.CardView1.GridControl = Me.GridControl2
        Me.CardView1.Name = "CardView1"
        Me.CardView1.OptionsBehavior.Editable = False
        '
        'Pquery
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(1344, 629)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "Pquery"
        Me.Text = "Pquery"
        CType(Me.DgvRpt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LedView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CardView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dgvsub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridBrstock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CardView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelMain.ResumeLayout(False)
        Me.PanelBottom.ResumeLayout(False)
        Me.AlteaPanel3.ResumeLayout(False)
        Me.AlteaPanel4.ResumeLayout(False)
        Me.PanelControl1.ResumeLayout(False)
        Me.PnlTrn.ResumeLayout(False)
        Me.FraSub.ResumeLayout(False)
        Me.PnlBrstock.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
