Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pquery
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtbarcode As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblcategory As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblgeneric As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblcompany As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LblProduct As System.Windows.Forms.Label
    Friend WithEvents BtnSearch As System.Windows.Forms.Button
    Friend WithEvents txtcode As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Friend WithEvents DgvRpt As System.Windows.Forms.DataGridView
    Friend WithEvents PanelBottom As System.Windows.Forms.Panel
    Friend WithEvents btnexit As System.Windows.Forms.Button
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents BtnGenerate As System.Windows.Forms.Button
    Friend WithEvents TxtRate3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtRate2 As System.Windows.Forms.TextBox
    Friend WithEvents LblStock3 As System.Windows.Forms.Label
    Friend WithEvents LblStock2 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents CmbPack3 As System.Windows.Forms.ComboBox
    Friend WithEvents CmbPacak2 As System.Windows.Forms.ComboBox
    Friend WithEvents txtqty2 As System.Windows.Forms.TextBox
    Friend WithEvents txtqty1 As System.Windows.Forms.TextBox
    Friend WithEvents LblStock1 As System.Windows.Forms.Label
    Friend WithEvents LblMrp As System.Windows.Forms.Label
    Friend WithEvents CmbSpac1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtsalespack As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Lblstax As System.Windows.Forms.Label
    Friend WithEvents TxtStax As System.Windows.Forms.TextBox
    Friend WithEvents TxtPtax As System.Windows.Forms.TextBox
    Friend WithEvents Lblptax As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cmbsch As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtMaxlevel As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtMinlev As System.Windows.Forms.TextBox
    Friend WithEvents txtorderlevel As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtMarg As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtInvRate As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtmrp As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtbyrate As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Btnsub As System.Windows.Forms.Button
    Friend WithEvents BtnSuppliers As System.Windows.Forms.Button
    Friend WithEvents BtnRct As System.Windows.Forms.Button
    Friend WithEvents BtnSales As System.Windows.Forms.Button
    Friend WithEvents BtnGp As System.Windows.Forms.Button
    Friend WithEvents AlteaPanel3 As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents AlteaPanel4 As System.Windows.Forms.Panel
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtCrt As System.Windows.Forms.TextBox
    Friend WithEvents PnlTrn As System.Windows.Forms.Panel
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents LedView As DevExpress.XtraGrid.Views.Grid.GridView
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PanelMain = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtcode = New System.Windows.Forms.TextBox()
        Me.BtnSearch = New System.Windows.Forms.Button()
        Me.LblProduct = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblcompany = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblgeneric = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblcategory = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtbarcode = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.LblPack = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmbsch = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtsalespack = New System.Windows.Forms.TextBox()
        Me.CmbSpac1 = New System.Windows.Forms.ComboBox()
        Me.LblStock1 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtqty1 = New System.Windows.Forms.TextBox()
        Me.CmbPacak2 = New System.Windows.Forms.ComboBox()
        Me.LblStock2 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtqty2 = New System.Windows.Forms.TextBox()
        Me.CmbPack3 = New System.Windows.Forms.ComboBox()
        Me.LblStock3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtbyrate = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtmrp = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtInvRate = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtMarg = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TxtCrt = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtRate2 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtRate3 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LblMrp = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtorderlevel = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtMinlev = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtMaxlevel = New System.Windows.Forms.TextBox()
        Me.Lblstax = New System.Windows.Forms.Label()
        Me.TxtStax = New System.Windows.Forms.TextBox()
        Me.Lblptax = New System.Windows.Forms.Label()
        Me.TxtPtax = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.BtnGp = New System.Windows.Forms.Button()
        Me.BtnSales = New System.Windows.Forms.Button()
        Me.BtnRct = New System.Windows.Forms.Button()
        Me.BtnSuppliers = New System.Windows.Forms.Button()
        Me.Btnsub = New System.Windows.Forms.Button()
        Me.BtnBrstock = New System.Windows.Forms.Button()
        Me.AlteaPanel3 = New System.Windows.Forms.Panel()
        Me.AlteaPanel4 = New System.Windows.Forms.Panel()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.PnlTrn = New System.Windows.Forms.Panel()
        Me.DgvRpt = New System.Windows.Forms.DataGridView()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.PanelBottom = New System.Windows.Forms.Panel()
        Me.BtnGenerate = New System.Windows.Forms.Button()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.btnexit = New System.Windows.Forms.Button()
        Me.FraSub = New System.Windows.Forms.GroupBox()
        Me.Dgvsub = New System.Windows.Forms.DataGridView()
        Me.Btnsubexit = New System.Windows.Forms.Button()
        Me.PnlBrstock = New System.Windows.Forms.Panel()
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.BtnBrstockexit = New System.Windows.Forms.Button()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LedView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.CardView2 = New DevExpress.XtraGrid.Views.Card.CardView()
        Me.GridBrstock = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.CardView1 = New DevExpress.XtraGrid.Views.Card.CardView()
        Me.DbService1 = New allaNia.DBService.DBService()
        CType(Me.DgvRpt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dgvsub, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LedView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CardView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridBrstock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CardView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelMain.SuspendLayout()
        Me.AlteaPanel3.SuspendLayout()
        Me.AlteaPanel4.SuspendLayout()
        Me.PnlTrn.SuspendLayout()
        Me.PanelBottom.SuspendLayout()
        Me.FraSub.SuspendLayout()
        Me.PnlBrstock.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelMain
        '
        Me.PanelMain.Controls.Add(Me.Label1)
        Me.PanelMain.Controls.Add(Me.txtcode)
        Me.PanelMain.Controls.Add(Me.BtnSearch)
        Me.PanelMain.Controls.Add(Me.LblProduct)
        Me.PanelMain.Controls.Add(Me.Label3)
        Me.PanelMain.Controls.Add(Me.lblcompany)
        Me.PanelMain.Controls.Add(Me.Label4)
        Me.PanelMain.Controls.Add(Me.lblgeneric)
        Me.PanelMain.Controls.Add(Me.Label12)
        Me.PanelMain.Controls.Add(Me.lblcategory)
        Me.PanelMain.Controls.Add(Me.Label11)
        Me.PanelMain.Controls.Add(Me.txtbarcode)
        Me.PanelMain.Controls.Add(Me.Label20)
        Me.PanelMain.Controls.Add(Me.LblPack)
        Me.PanelMain.Controls.Add(Me.Label19)
        Me.PanelMain.Controls.Add(Me.cmbsch)
        Me.PanelMain.Controls.Add(Me.Label2)
        Me.PanelMain.Controls.Add(Me.txtsalespack)
        Me.PanelMain.Controls.Add(Me.CmbSpac1)
        Me.PanelMain.Controls.Add(Me.LblStock1)
        Me.PanelMain.Controls.Add(Me.Label35)
        Me.PanelMain.Controls.Add(Me.txtqty1)
        Me.PanelMain.Controls.Add(Me.CmbPacak2)
        Me.PanelMain.Controls.Add(Me.LblStock2)
        Me.PanelMain.Controls.Add(Me.Label36)
        Me.PanelMain.Controls.Add(Me.txtqty2)
        Me.PanelMain.Controls.Add(Me.CmbPack3)
        Me.PanelMain.Controls.Add(Me.LblStock3)
        Me.PanelMain.Controls.Add(Me.Label5)
        Me.PanelMain.Controls.Add(Me.txtbyrate)
        Me.PanelMain.Controls.Add(Me.Label6)
        Me.PanelMain.Controls.Add(Me.txtmrp)
        Me.PanelMain.Controls.Add(Me.Label9)
        Me.PanelMain.Controls.Add(Me.TxtInvRate)
        Me.PanelMain.Controls.Add(Me.Label14)
        Me.PanelMain.Controls.Add(Me.TxtMarg)
        Me.PanelMain.Controls.Add(Me.Label17)
        Me.PanelMain.Controls.Add(Me.TxtCrt)
        Me.PanelMain.Controls.Add(Me.Label10)
        Me.PanelMain.Controls.Add(Me.TxtRate2)
        Me.PanelMain.Controls.Add(Me.Label13)
        Me.PanelMain.Controls.Add(Me.TxtRate3)
        Me.PanelMain.Controls.Add(Me.Label16)
        Me.PanelMain.Controls.Add(Me.LblMrp)
        Me.PanelMain.Controls.Add(Me.Label18)
        Me.PanelMain.Controls.Add(Me.txtorderlevel)
        Me.PanelMain.Controls.Add(Me.Label7)
        Me.PanelMain.Controls.Add(Me.TxtMinlev)
        Me.PanelMain.Controls.Add(Me.Label8)
        Me.PanelMain.Controls.Add(Me.TxtMaxlevel)
        Me.PanelMain.Controls.Add(Me.Lblstax)
        Me.PanelMain.Controls.Add(Me.TxtStax)
        Me.PanelMain.Controls.Add(Me.Lblptax)
        Me.PanelMain.Controls.Add(Me.TxtPtax)
        Me.PanelMain.Controls.Add(Me.Label15)
        Me.PanelMain.Controls.Add(Me.BtnGp)
        Me.PanelMain.Controls.Add(Me.BtnSales)
        Me.PanelMain.Controls.Add(Me.BtnRct)
        Me.PanelMain.Controls.Add(Me.BtnSuppliers)
        Me.PanelMain.Controls.Add(Me.Btnsub)
        Me.PanelMain.Controls.Add(Me.BtnBrstock)
        Me.PanelMain.Controls.Add(Me.AlteaPanel3)
        Me.PanelMain.Controls.Add(Me.AlteaPanel4)
        Me.PanelMain.Controls.Add(Me.PanelControl1)
        Me.PanelMain.BackColor = System.Drawing.Color.White
        Me.PanelMain.Location = New System.Drawing.Point(5, 5)
        Me.PanelMain.Name = "PanelMain"
        Me.PanelMain.Size = New System.Drawing.Size(1010, 290)
        Me.PanelMain.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Code"
        '
        'txtcode
        '
        Me.txtcode.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcode.Location = New System.Drawing.Point(95, 15)
        Me.txtcode.Name = "txtcode"
        Me.txtcode.Size = New System.Drawing.Size(120, 23)
        Me.txtcode.TabIndex = 2
        Me.txtcode.MaxLength = 25
        '
        'BtnSearch
        '
        Me.BtnSearch.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSearch.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnSearch.ForeColor = System.Drawing.Color.White
        Me.BtnSearch.Location = New System.Drawing.Point(220, 14)
        Me.BtnSearch.Name = "BtnSearch"
        Me.BtnSearch.Size = New System.Drawing.Size(80, 25)
        Me.BtnSearch.TabIndex = 3
        Me.BtnSearch.Text = "Search"
        '
        'LblProduct
        '
        Me.LblProduct.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblProduct.Location = New System.Drawing.Point(310, 18)
        Me.LblProduct.Name = "LblProduct"
        Me.LblProduct.Size = New System.Drawing.Size(460, 17)
        Me.LblProduct.TabIndex = 4
        Me.LblProduct.Text = ""
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 17)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Company"
        '
        'lblcompany
        '
        Me.lblcompany.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcompany.Location = New System.Drawing.Point(100, 45)
        Me.lblcompany.Name = "lblcompany"
        Me.lblcompany.Size = New System.Drawing.Size(200, 23)
        Me.lblcompany.TabIndex = 6
        Me.lblcompany.Text = ""
        Me.lblcompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(320, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 17)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Group"
        '
        'lblgeneric
        '
        Me.lblgeneric.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblgeneric.Location = New System.Drawing.Point(410, 45)
        Me.lblgeneric.Name = "lblgeneric"
        Me.lblgeneric.Size = New System.Drawing.Size(200, 23)
        Me.lblgeneric.TabIndex = 8
        Me.lblgeneric.Text = ""
        Me.lblgeneric.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(630, 48)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(85, 17)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "Sub Group"
        '
        'lblcategory
        '
        Me.lblcategory.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcategory.Location = New System.Drawing.Point(720, 45)
        Me.lblcategory.Name = "lblcategory"
        Me.lblcategory.Size = New System.Drawing.Size(200, 23)
        Me.lblcategory.TabIndex = 10
        Me.lblcategory.Text = ""
        Me.lblcategory.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(10, 78)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(85, 17)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "Barcode"
        '
        'txtbarcode
        '
        Me.txtbarcode.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbarcode.Location = New System.Drawing.Point(100, 75)
        Me.txtbarcode.Name = "txtbarcode"
        Me.txtbarcode.Size = New System.Drawing.Size(150, 23)
        Me.txtbarcode.TabIndex = 12
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(270, 78)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(85, 17)
        Me.Label20.TabIndex = 13
        Me.Label20.Text = "Packing"
        '
        'LblPack
        '
        Me.LblPack.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPack.Location = New System.Drawing.Point(360, 75)
        Me.LblPack.Name = "LblPack"
        Me.LblPack.Size = New System.Drawing.Size(150, 23)
        Me.LblPack.TabIndex = 14
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(530, 78)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(85, 17)
        Me.Label19.TabIndex = 15
        Me.Label19.Text = "Scheme"
        '
        'cmbsch
        '
        Me.cmbsch.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbsch.Location = New System.Drawing.Point(620, 75)
        Me.cmbsch.Name = "cmbsch"
        Me.cmbsch.Size = New System.Drawing.Size(120, 23)
        Me.cmbsch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbsch.Items.AddRange(New Object() {"No", "Yes"})
        Me.cmbsch.TabIndex = 16
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 108)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 17)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Sales Pack"
        '
        'txtsalespack
        '
        Me.txtsalespack.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtsalespack.Location = New System.Drawing.Point(100, 105)
        Me.txtsalespack.Name = "txtsalespack"
        Me.txtsalespack.Size = New System.Drawing.Size(50, 23)
        Me.txtsalespack.TabIndex = 18
        '
        'CmbSpac1
        '
        Me.CmbSpac1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbSpac1.Location = New System.Drawing.Point(155, 105)
        Me.CmbSpac1.Name = "CmbSpac1"
        Me.CmbSpac1.Size = New System.Drawing.Size(70, 23)
        Me.CmbSpac1.TabIndex = 19
        Me.CmbSpac1.Items.AddRange(New Object() {"PCS", "KGS", "BTL", "MTR", "LTR"})
        '
        'LblStock1
        '
        Me.LblStock1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStock1.Location = New System.Drawing.Point(230, 108)
        Me.LblStock1.Name = "LblStock1"
        Me.LblStock1.Size = New System.Drawing.Size(70, 17)
        Me.LblStock1.TabIndex = 20
        Me.LblStock1.Text = ""
        Me.LblStock1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(330, 108)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(85, 17)
        Me.Label35.TabIndex = 21
        Me.Label35.Text = "Pack 2"
        '
        'txtqty1
        '
        Me.txtqty1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtqty1.Location = New System.Drawing.Point(420, 105)
        Me.txtqty1.Name = "txtqty1"
        Me.txtqty1.Size = New System.Drawing.Size(50, 23)
        Me.txtqty1.TabIndex = 22
        '
        'CmbPacak2
        '
        Me.CmbPacak2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbPacak2.Location = New System.Drawing.Point(475, 105)
        Me.CmbPacak2.Name = "CmbPacak2"
        Me.CmbPacak2.Size = New System.Drawing.Size(70, 23)
        Me.CmbPacak2.TabIndex = 23
        Me.CmbPacak2.Items.AddRange(New Object() {"BOX", "BTL", "INJ", "MTR", "PCS", "SACH", "STP", "TAB", "TUBE", "VIAL", "CASE"})
        '
        'LblStock2
        '
        Me.LblStock2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStock2.Location = New System.Drawing.Point(550, 108)
        Me.LblStock2.Name = "LblStock2"
        Me.LblStock2.Size = New System.Drawing.Size(70, 17)
        Me.LblStock2.TabIndex = 24
        Me.LblStock2.Text = ""
        Me.LblStock2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(650, 108)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(85, 17)
        Me.Label36.TabIndex = 25
        Me.Label36.Text = "Pack 3"
        '
        'txtqty2
        '
        Me.txtqty2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtqty2.Location = New System.Drawing.Point(740, 105)
        Me.txtqty2.Name = "txtqty2"
        Me.txtqty2.Size = New System.Drawing.Size(50, 23)
        Me.txtqty2.TabIndex = 26
        '
        'CmbPack3
        '
        Me.CmbPack3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbPack3.Location = New System.Drawing.Point(795, 105)
        Me.CmbPack3.Name = "CmbPack3"
        Me.CmbPack3.Size = New System.Drawing.Size(70, 23)
        Me.CmbPack3.TabIndex = 27
        Me.CmbPack3.Items.AddRange(New Object() {"BOX", "BTL", "INJ", "MTR", "PCS", "SACH", "STP", "TAB", "TUBE", "VIAL"})
        '
        'LblStock3
        '
        Me.LblStock3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStock3.Location = New System.Drawing.Point(870, 108)
        Me.LblStock3.Name = "LblStock3"
        Me.LblStock3.Size = New System.Drawing.Size(70, 17)
        Me.LblStock3.TabIndex = 28
        Me.LblStock3.Text = ""
        Me.LblStock3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 138)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 17)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "By.Rate"
        '
        'txtbyrate
        '
        Me.txtbyrate.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbyrate.Location = New System.Drawing.Point(100, 135)
        Me.txtbyrate.Name = "txtbyrate"
        Me.txtbyrate.Size = New System.Drawing.Size(100, 23)
        Me.txtbyrate.TabIndex = 30
        Me.txtbyrate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(220, 138)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 17)
        Me.Label6.TabIndex = 31
        Me.Label6.Text = "M.R.P"
        '
        'txtmrp
        '
        Me.txtmrp.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtmrp.Location = New System.Drawing.Point(310, 135)
        Me.txtmrp.Name = "txtmrp"
        Me.txtmrp.Size = New System.Drawing.Size(100, 23)
        Me.txtmrp.TabIndex = 32
        Me.txtmrp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(430, 138)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(85, 17)
        Me.Label9.TabIndex = 33
        Me.Label9.Text = "Inv.Rate"
        '
        'TxtInvRate
        '
        Me.TxtInvRate.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtInvRate.Location = New System.Drawing.Point(520, 135)
        Me.TxtInvRate.Name = "TxtInvRate"
        Me.TxtInvRate.Size = New System.Drawing.Size(100, 23)
        Me.TxtInvRate.TabIndex = 34
        Me.TxtInvRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(640, 138)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(85, 17)
        Me.Label14.TabIndex = 35
        Me.Label14.Text = "Margin %"
        '
        'TxtMarg
        '
        Me.TxtMarg.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMarg.Location = New System.Drawing.Point(730, 135)
        Me.TxtMarg.Name = "TxtMarg"
        Me.TxtMarg.Size = New System.Drawing.Size(100, 23)
        Me.TxtMarg.TabIndex = 36
        Me.TxtMarg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(10, 168)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(85, 17)
        Me.Label17.TabIndex = 37
        Me.Label17.Text = "Con.Rate"
        '
        'TxtCrt
        '
        Me.TxtCrt.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCrt.Location = New System.Drawing.Point(100, 165)
        Me.TxtCrt.Name = "TxtCrt"
        Me.TxtCrt.Size = New System.Drawing.Size(100, 23)
        Me.TxtCrt.TabIndex = 38
        Me.TxtCrt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(220, 168)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(85, 17)
        Me.Label10.TabIndex = 39
        Me.Label10.Text = "Rate 2"
        '
        'TxtRate2
        '
        Me.TxtRate2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRate2.Location = New System.Drawing.Point(310, 165)
        Me.TxtRate2.Name = "TxtRate2"
        Me.TxtRate2.Size = New System.Drawing.Size(100, 23)
        Me.TxtRate2.TabIndex = 40
        Me.TxtRate2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(430, 168)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(85, 17)
        Me.Label13.TabIndex = 41
        Me.Label13.Text = "Rate 3"
        '
        'TxtRate3
        '
        Me.TxtRate3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRate3.Location = New System.Drawing.Point(520, 165)
        Me.TxtRate3.Name = "TxtRate3"
        Me.TxtRate3.Size = New System.Drawing.Size(100, 23)
        Me.TxtRate3.TabIndex = 42
        Me.TxtRate3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(640, 168)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(85, 17)
        Me.Label16.TabIndex = 43
        Me.Label16.Text = "Se.Rate"
        '
        'LblMrp
        '
        Me.LblMrp.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMrp.Location = New System.Drawing.Point(730, 165)
        Me.LblMrp.Name = "LblMrp"
        Me.LblMrp.Size = New System.Drawing.Size(100, 23)
        Me.LblMrp.TabIndex = 44
        Me.LblMrp.Text = ""
        Me.LblMrp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(10, 198)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(85, 17)
        Me.Label18.TabIndex = 45
        Me.Label18.Text = "Order Level"
        '
        'txtorderlevel
        '
        Me.txtorderlevel.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtorderlevel.Location = New System.Drawing.Point(100, 195)
        Me.txtorderlevel.Name = "txtorderlevel"
        Me.txtorderlevel.Size = New System.Drawing.Size(100, 23)
        Me.txtorderlevel.TabIndex = 46
        Me.txtorderlevel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(220, 198)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(85, 17)
        Me.Label7.TabIndex = 47
        Me.Label7.Text = "Min Level"
        '
        'TxtMinlev
        '
        Me.TxtMinlev.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMinlev.Location = New System.Drawing.Point(310, 195)
        Me.TxtMinlev.Name = "TxtMinlev"
        Me.TxtMinlev.Size = New System.Drawing.Size(100, 23)
        Me.TxtMinlev.TabIndex = 48
        Me.TxtMinlev.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(430, 198)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(85, 17)
        Me.Label8.TabIndex = 49
        Me.Label8.Text = "Max Level"
        '
        'TxtMaxlevel
        '
        Me.TxtMaxlevel.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMaxlevel.Location = New System.Drawing.Point(520, 195)
        Me.TxtMaxlevel.Name = "TxtMaxlevel"
        Me.TxtMaxlevel.Size = New System.Drawing.Size(100, 23)
        Me.TxtMaxlevel.TabIndex = 50
        Me.TxtMaxlevel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lblstax
        '
        Me.Lblstax.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblstax.Location = New System.Drawing.Point(10, 228)
        Me.Lblstax.Name = "Lblstax"
        Me.Lblstax.Size = New System.Drawing.Size(85, 17)
        Me.Lblstax.TabIndex = 51
        Me.Lblstax.Text = "Sales Tax %"
        '
        'TxtStax
        '
        Me.TxtStax.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtStax.Location = New System.Drawing.Point(100, 225)
        Me.TxtStax.Name = "TxtStax"
        Me.TxtStax.Size = New System.Drawing.Size(100, 23)
        Me.TxtStax.TabIndex = 52
        Me.TxtStax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lblptax
        '
        Me.Lblptax.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblptax.Location = New System.Drawing.Point(220, 228)
        Me.Lblptax.Name = "Lblptax"
        Me.Lblptax.Size = New System.Drawing.Size(85, 17)
        Me.Lblptax.TabIndex = 53
        Me.Lblptax.Text = "P-Tax %"
        '
        'TxtPtax
        '
        Me.TxtPtax.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPtax.Location = New System.Drawing.Point(310, 225)
        Me.TxtPtax.Name = "TxtPtax"
        Me.TxtPtax.Size = New System.Drawing.Size(100, 23)
        Me.TxtPtax.TabIndex = 54
        Me.TxtPtax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(640, 228)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(0, 0)
        Me.Label15.TabIndex = 55
        Me.Label15.Text = ""
        Me.Label15.Visible = False
        '
        'BtnGp
        '
        Me.BtnGp.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnGp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnGp.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnGp.ForeColor = System.Drawing.Color.White
        Me.BtnGp.Location = New System.Drawing.Point(10, 256)
        Me.BtnGp.Name = "BtnGp"
        Me.BtnGp.Size = New System.Drawing.Size(110, 28)
        Me.BtnGp.TabIndex = 56
        Me.BtnGp.Text = "G.P"
        '
        'BtnSales
        '
        Me.BtnSales.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSales.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSales.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnSales.ForeColor = System.Drawing.Color.White
        Me.BtnSales.Location = New System.Drawing.Point(125, 256)
        Me.BtnSales.Name = "BtnSales"
        Me.BtnSales.Size = New System.Drawing.Size(110, 28)
        Me.BtnSales.TabIndex = 57
        Me.BtnSales.Text = "Sales"
        '
        'BtnRct
        '
        Me.BtnRct.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRct.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnRct.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnRct.ForeColor = System.Drawing.Color.White
        Me.BtnRct.Location = New System.Drawing.Point(240, 256)
        Me.BtnRct.Name = "BtnRct"
        Me.BtnRct.Size = New System.Drawing.Size(110, 28)
        Me.BtnRct.TabIndex = 58
        Me.BtnRct.Text = "Receipts"
        '
        'BtnSuppliers
        '
        Me.BtnSuppliers.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSuppliers.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSuppliers.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnSuppliers.ForeColor = System.Drawing.Color.White
        Me.BtnSuppliers.Location = New System.Drawing.Point(355, 256)
        Me.BtnSuppliers.Name = "BtnSuppliers"
        Me.BtnSuppliers.Size = New System.Drawing.Size(110, 28)
        Me.BtnSuppliers.TabIndex = 59
        Me.BtnSuppliers.Text = "Suppliers"
        '
        'Btnsub
        '
        Me.Btnsub.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btnsub.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btnsub.BackColor = System.Drawing.Color.SteelBlue
        Me.Btnsub.ForeColor = System.Drawing.Color.White
        Me.Btnsub.Location = New System.Drawing.Point(470, 256)
        Me.Btnsub.Name = "Btnsub"
        Me.Btnsub.Size = New System.Drawing.Size(110, 28)
        Me.Btnsub.TabIndex = 60
        Me.Btnsub.Text = "Substitutes"
        '
        'BtnBrstock
        '
        Me.BtnBrstock.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBrstock.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBrstock.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnBrstock.ForeColor = System.Drawing.Color.White
        Me.BtnBrstock.Location = New System.Drawing.Point(585, 256)
        Me.BtnBrstock.Name = "BtnBrstock"
        Me.BtnBrstock.Size = New System.Drawing.Size(110, 28)
        Me.BtnBrstock.TabIndex = 61
        Me.BtnBrstock.Text = "Branch Stock"
        '
        'AlteaPanel3
        '
        Me.AlteaPanel3.Location = New System.Drawing.Point(860, 45)
        Me.AlteaPanel3.Name = "AlteaPanel3"
        Me.AlteaPanel3.Size = New System.Drawing.Size(140, 100)
        Me.AlteaPanel3.TabIndex = 62
        '
        'AlteaPanel4
        '
        Me.AlteaPanel4.Location = New System.Drawing.Point(860, 150)
        Me.AlteaPanel4.Name = "AlteaPanel4"
        Me.AlteaPanel4.Size = New System.Drawing.Size(140, 100)
        Me.AlteaPanel4.TabIndex = 63
        '
        'PanelControl1
        '
        Me.PanelControl1.Location = New System.Drawing.Point(1000, 5)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(3, 280)
        Me.PanelControl1.TabIndex = 64
        '
        'PnlTrn
        '
        Me.PnlTrn.Controls.Add(Me.GridControl1)
        Me.PnlTrn.BackColor = System.Drawing.Color.White
        Me.PnlTrn.Location = New System.Drawing.Point(5, 300)
        Me.PnlTrn.Name = "PnlTrn"
        Me.PnlTrn.Size = New System.Drawing.Size(1010, 300)
        Me.PnlTrn.TabIndex = 65
        '
        'DgvRpt
        '
        Me.DgvRpt.Location = New System.Drawing.Point(5, 300)
        Me.DgvRpt.Name = "DgvRpt"
        Me.DgvRpt.Size = New System.Drawing.Size(500, 300)
        Me.DgvRpt.TabIndex = 66
        Me.DgvRpt.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvRpt.AllowUserToAddRows = False
        '
        'GridControl1
        '
        Me.GridControl1.Location = New System.Drawing.Point(505, 0)
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(505, 300)
        Me.GridControl1.TabIndex = 67
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1, Me.LedView, Me.CardView2})
        '
        'PanelBottom
        '
        Me.PanelBottom.Controls.Add(Me.BtnGenerate)
        Me.PanelBottom.Controls.Add(Me.BtnPrint)
        Me.PanelBottom.Controls.Add(Me.btnexit)
        Me.PanelBottom.BackColor = System.Drawing.Color.White
        Me.PanelBottom.Location = New System.Drawing.Point(5, 605)
        Me.PanelBottom.Name = "PanelBottom"
        Me.PanelBottom.Size = New System.Drawing.Size(1010, 50)
        Me.PanelBottom.TabIndex = 68
        '
        'BtnGenerate
        '
        Me.BtnGenerate.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnGenerate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnGenerate.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnGenerate.ForeColor = System.Drawing.Color.White
        Me.BtnGenerate.Location = New System.Drawing.Point(10, 8)
        Me.BtnGenerate.Name = "BtnGenerate"
        Me.BtnGenerate.Size = New System.Drawing.Size(110, 34)
        Me.BtnGenerate.TabIndex = 69
        Me.BtnGenerate.Text = "&Show"
        '
        'BtnPrint
        '
        Me.BtnPrint.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPrint.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnPrint.ForeColor = System.Drawing.Color.White
        Me.BtnPrint.Location = New System.Drawing.Point(125, 8)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(110, 34)
        Me.BtnPrint.TabIndex = 70
        Me.BtnPrint.Text = "&Print"
        '
        'btnexit
        '
        Me.btnexit.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnexit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnexit.BackColor = System.Drawing.Color.SteelBlue
        Me.btnexit.ForeColor = System.Drawing.Color.White
        Me.btnexit.Location = New System.Drawing.Point(240, 8)
        Me.btnexit.Name = "btnexit"
        Me.btnexit.Size = New System.Drawing.Size(110, 34)
        Me.btnexit.TabIndex = 71
        Me.btnexit.Text = "&Close"
        '
        'FraSub
        '
        Me.FraSub.Controls.Add(Me.Dgvsub)
        Me.FraSub.Controls.Add(Me.Btnsubexit)
        Me.FraSub.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FraSub.Location = New System.Drawing.Point(150, 60)
        Me.FraSub.Name = "FraSub"
        Me.FraSub.Size = New System.Drawing.Size(720, 420)
        Me.FraSub.TabIndex = 72
        Me.FraSub.Text = "Substitutes"
        Me.FraSub.Visible = False
        '
        'Dgvsub
        '
        Me.Dgvsub.Location = New System.Drawing.Point(10, 20)
        Me.Dgvsub.Name = "Dgvsub"
        Me.Dgvsub.Size = New System.Drawing.Size(700, 350)
        Me.Dgvsub.TabIndex = 73
        Me.Dgvsub.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Dgvsub.AllowUserToAddRows = False
        '
        'Btnsubexit
        '
        Me.Btnsubexit.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btnsubexit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btnsubexit.BackColor = System.Drawing.Color.SteelBlue
        Me.Btnsubexit.ForeColor = System.Drawing.Color.White
        Me.Btnsubexit.Location = New System.Drawing.Point(600, 378)
        Me.Btnsubexit.Name = "Btnsubexit"
        Me.Btnsubexit.Size = New System.Drawing.Size(110, 34)
        Me.Btnsubexit.TabIndex = 74
        Me.Btnsubexit.Text = "Close"
        '
        'PnlBrstock
        '
        Me.PnlBrstock.Controls.Add(Me.GridControl2)
        Me.PnlBrstock.Controls.Add(Me.Button1)
        Me.PnlBrstock.Controls.Add(Me.BtnBrstockexit)
        Me.PnlBrstock.BackColor = System.Drawing.Color.White
        Me.PnlBrstock.Location = New System.Drawing.Point(150, 60)
        Me.PnlBrstock.Name = "PnlBrstock"
        Me.PnlBrstock.Size = New System.Drawing.Size(720, 420)
        Me.PnlBrstock.TabIndex = 75
        Me.PnlBrstock.Visible = False
        '
        'GridControl2
        '
        Me.GridControl2.Location = New System.Drawing.Point(10, 10)
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.Size = New System.Drawing.Size(700, 360)
        Me.GridControl2.TabIndex = 76
        Me.GridControl2.MainView = Me.GridBrstock
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridBrstock, Me.GridView2, Me.CardView1})
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.BackColor = System.Drawing.Color.SteelBlue
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(485, 378)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(110, 34)
        Me.Button1.TabIndex = 77
        Me.Button1.Text = "Print"
        '
        'BtnBrstockexit
        '
        Me.BtnBrstockexit.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBrstockexit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBrstockexit.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnBrstockexit.ForeColor = System.Drawing.Color.White
        Me.BtnBrstockexit.Location = New System.Drawing.Point(600, 378)
        Me.BtnBrstockexit.Name = "BtnBrstockexit"
        Me.BtnBrstockexit.Size = New System.Drawing.Size(110, 34)
        Me.BtnBrstockexit.TabIndex = 78
        Me.BtnBrstockexit.Text = "Close"
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ShowFooter = True
        '
        'LedView
        '
        Me.LedView.GridControl = Me.GridControl1
        Me.LedView.Name = "LedView"
        Me.LedView.OptionsBehavior.Editable = False
        Me.LedView.OptionsView.ShowFooter = True
        '
        'CardView2
        '
        Me.CardView2.GridControl = Me.GridControl1
        Me.CardView2.Name = "CardView2"
        '
        'GridBrstock
        '
        Me.GridBrstock.GridControl = Me.GridControl2
        Me.GridBrstock.Name = "GridBrstock"
        Me.GridBrstock.OptionsBehavior.Editable = False
        Me.GridBrstock.OptionsView.ShowFooter = True
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.GridControl2
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsView.ShowFooter = True
        '
        'CardView1
        '
        Me.CardView1.GridControl = Me.GridControl2
        Me.CardView1.Name = "CardView1"
        '
        'DbService1
        '
        Me.DbService1.Url = "http://localhost:64461/WebService.asmx"
        Me.DbService1.UseDefaultCredentials = True
        '
        'Pquery
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1020, 660)
        Me.Controls.Add(Me.PnlBrstock)
        Me.Controls.Add(Me.FraSub)
        Me.Controls.Add(Me.PanelBottom)
        Me.Controls.Add(Me.DgvRpt)
        Me.Controls.Add(Me.PnlTrn)
        Me.Controls.Add(Me.PanelMain)
        Me.KeyPreview = True
        Me.Name = "Pquery"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Product Info"
        CType(Me.DgvRpt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dgvsub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LedView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CardView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridBrstock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CardView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelMain.ResumeLayout(False)
        Me.PanelMain.PerformLayout()
        Me.AlteaPanel3.ResumeLayout(False)
        Me.AlteaPanel3.PerformLayout()
        Me.AlteaPanel4.ResumeLayout(False)
        Me.AlteaPanel4.PerformLayout()
        Me.PnlTrn.ResumeLayout(False)
        Me.PnlTrn.PerformLayout()
        Me.PanelBottom.ResumeLayout(False)
        Me.PanelBottom.PerformLayout()
        Me.FraSub.ResumeLayout(False)
        Me.FraSub.PerformLayout()
        Me.PnlBrstock.ResumeLayout(False)
        Me.PnlBrstock.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
