Namespace allaNia
Partial Class Purchase
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim GridLevelNode2 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Purchase))
        Me.LedView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.CardView2 = New DevExpress.XtraGrid.Views.Card.CardView()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl()
        Me.GridBrstock = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.CardView1 = New DevExpress.XtraGrid.Views.Card.CardView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnSeRate = New System.Windows.Forms.Button()
        Me.CmdImport = New System.Windows.Forms.Button()
        Me.BtnUpdate = New System.Windows.Forms.Button()
        Me.BtnReorder = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PanelAddLess = New System.Windows.Forms.Panel()
        Me.BtnAddclose = New System.Windows.Forms.Button()
        Me.DgvAddLess = New System.Windows.Forms.DataGridView()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.PnlExpense = New System.Windows.Forms.Panel()
        Me.LblCraccod = New System.Windows.Forms.Label()
        Me.TxtCracCode = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.CmdIexit = New System.Windows.Forms.Button()
        Me.AcGrid = New System.Windows.Forms.DataGridView()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.KtFlex1 = New AxProject1.AxKtFlex()
        Me.PanelStock = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LblPack1 = New System.Windows.Forms.Label()
        Me.PanelButtons = New System.Windows.Forms.Panel()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.BtnDataloader = New System.Windows.Forms.Button()
        Me.BtnBrstock = New System.Windows.Forms.Button()
        Me.BtnMovement = New System.Windows.Forms.Button()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnNewProd = New System.Windows.Forms.Button()
        Me.BtnAddless = New System.Windows.Forms.Button()
        Me.btnexit = New System.Windows.Forms.Button()
        Me.BtnExp = New System.Windows.Forms.Button()
        Me.Btnsave = New System.Windows.Forms.Button()
        Me.FraAc = New System.Windows.Forms.Panel()
        Me.DtpDt = New System.Windows.Forms.DateTimePicker()
        Me.LblDate = New System.Windows.Forms.Label()
        Me.ChkSkipFields = New System.Windows.Forms.CheckBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TxtRem = New System.Windows.Forms.TextBox()
        Me.PnlCurrency = New System.Windows.Forms.Panel()
        Me.TxtCurrate = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TxtCurcod = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.LblCurrency = New System.Windows.Forms.TextBox()
        Me.DgvPack = New System.Windows.Forms.DataGridView()
        Me.LblBranch = New System.Windows.Forms.Label()
        Me.LblBranchCap = New System.Windows.Forms.Label()
        Me.txtBranch = New System.Windows.Forms.TextBox()
        Me.ChkSearch = New System.Windows.Forms.CheckBox()
        Me.ChkFree = New System.Windows.Forms.CheckBox()
        Me.Chkexp = New System.Windows.Forms.CheckBox()
        Me.ChkRepl = New System.Windows.Forms.CheckBox()
        Me.ChkAfterDis = New System.Windows.Forms.CheckBox()
        Me.ChkBarcode = New System.Windows.Forms.CheckBox()
        Me.ChkBatch = New System.Windows.Forms.CheckBox()
        Me.ChkIncl = New System.Windows.Forms.CheckBox()
        Me.ChkShort = New System.Windows.Forms.CheckBox()
        Me.CmbRtyp = New System.Windows.Forms.ComboBox()
        Me.CmbType = New System.Windows.Forms.ComboBox()
        Me.DtpBdt = New System.Windows.Forms.DateTimePicker()
        Me.TxtOrdno = New System.Windows.Forms.TextBox()
        Me.txtSupCode = New System.Windows.Forms.TextBox()
        Me.TxtCrp = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Txtdisper = New System.Windows.Forms.TextBox()
        Me.LblTin = New System.Windows.Forms.TextBox()
        Me.lblSuplier = New System.Windows.Forms.TextBox()
        Me.txtVouNo = New System.Windows.Forms.TextBox()
        Me.txtBillNo = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtAdd = New System.Windows.Forms.TextBox()
        Me.TxtExpPer = New System.Windows.Forms.TextBox()
        Me.TxtExp = New System.Windows.Forms.TextBox()
        Me.LblActot = New System.Windows.Forms.TextBox()
        Me.LblNet = New System.Windows.Forms.TextBox()
        Me.LblQty = New System.Windows.Forms.TextBox()
        Me.LblTot = New System.Windows.Forms.TextBox()
        Me.LblDis = New System.Windows.Forms.TextBox()
        Me.LblTax = New System.Windows.Forms.TextBox()
        Me.TxtLess = New System.Windows.Forms.TextBox()
        Me.LblCoin = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lbltaxCaption = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.PnlPending = New System.Windows.Forms.Panel()
        Me.DgvPendet = New System.Windows.Forms.DataGridView()
        Me.DgvPending = New System.Windows.Forms.DataGridView()
        Me.BtnPclose = New System.Windows.Forms.Button()
        Me.FraBarcode = New System.Windows.Forms.GroupBox()
        Me.DgBarcode = New System.Windows.Forms.DataGridView()
        Me.ChkMrp = New System.Windows.Forms.CheckBox()
        Me.BtnBarclose = New System.Windows.Forms.Button()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.PnlHeader = New System.Windows.Forms.Panel()
        Me.BtnHeaderClose = New System.Windows.Forms.Button()
        Me.BtnHeaderMax = New System.Windows.Forms.Button()
        Me.BtnHeaderMin = New System.Windows.Forms.Button()
        Me.AlpnlStock = New System.Windows.Forms.Panel()
        Me.Txtpac = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblCompany = New System.Windows.Forms.TextBox()
        Me.Lblcategory = New System.Windows.Forms.TextBox()
        Me.Lblgeneric = New System.Windows.Forms.TextBox()
        Me.BtnAddcom = New System.Windows.Forms.Button()
        Me.BtnAddsg = New System.Windows.Forms.Button()
        Me.BtnAddGm = New System.Windows.Forms.Button()
        Me.CmbDept = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtbarcode = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Txtweight = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtSerate = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TxtGmrp = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtbyrate = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtStper = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtGptax = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CmbSpac1 = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Btngensrch = New System.Windows.Forms.Button()
        Me.BtnCatSearch = New System.Windows.Forms.Button()
        Me.BtnComSearch = New System.Windows.Forms.Button()
        Me.txtname = New System.Windows.Forms.TextBox()
        Me.txtcategory = New System.Windows.Forms.TextBox()
        Me.txtgeneric = New System.Windows.Forms.TextBox()
        Me.txtcompany = New System.Windows.Forms.TextBox()
        Me.txtcode = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.BtnSclose = New System.Windows.Forms.Button()
        Me.BtnSsave = New System.Windows.Forms.Button()
        Me.Panelgst = New System.Windows.Forms.Panel()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.LblTotIgst = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.LblTotCess = New System.Windows.Forms.Label()
        Me.Lbligst4 = New System.Windows.Forms.Label()
        Me.LblTotcess2 = New System.Windows.Forms.Label()
        Me.LblCess4 = New System.Windows.Forms.Label()
        Me.Lbligst3 = New System.Windows.Forms.Label()
        Me.LblCess24 = New System.Windows.Forms.Label()
        Me.LblCess3 = New System.Windows.Forms.Label()
        Me.Lbligst2 = New System.Windows.Forms.Label()
        Me.LblCess23 = New System.Windows.Forms.Label()
        Me.LblCess2 = New System.Windows.Forms.Label()
        Me.Lbligst1 = New System.Windows.Forms.Label()
        Me.LblCess22 = New System.Windows.Forms.Label()
        Me.LblCess1 = New System.Windows.Forms.Label()
        Me.Lbligst0 = New System.Windows.Forms.Label()
        Me.LblCess0 = New System.Windows.Forms.Label()
        Me.LblCess21 = New System.Windows.Forms.Label()
        Me.LblCess20 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.LblTotCgst = New System.Windows.Forms.Label()
        Me.LblCgst4 = New System.Windows.Forms.Label()
        Me.LblCgst3 = New System.Windows.Forms.Label()
        Me.LblCgst2 = New System.Windows.Forms.Label()
        Me.LblCgst1 = New System.Windows.Forms.Label()
        Me.LblCgst0 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.LblTotSgst = New System.Windows.Forms.Label()
        Me.LblSgst4 = New System.Windows.Forms.Label()
        Me.LblSgst3 = New System.Windows.Forms.Label()
        Me.LblSgst2 = New System.Windows.Forms.Label()
        Me.LblSgst1 = New System.Windows.Forms.Label()
        Me.LblSgst0 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.LblTotTxble = New System.Windows.Forms.Label()
        Me.LblTxble4 = New System.Windows.Forms.Label()
        Me.LblTxble3 = New System.Windows.Forms.Label()
        Me.LblTxble2 = New System.Windows.Forms.Label()
        Me.LblTxble1 = New System.Windows.Forms.Label()
        Me.LblTxble0 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.ErrMsg = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.LblError = New System.Windows.Forms.Label()
        Me.TxtPc = New System.Windows.Forms.TextBox()
        Me.LblGrn = New System.Windows.Forms.Label()
        Me.FraImport = New System.Windows.Forms.GroupBox()
        Me.CmbCtyp = New System.Windows.Forms.ComboBox()
        Me.CmdImpclose = New System.Windows.Forms.Button()
        Me.CmdIok = New System.Windows.Forms.Button()
        Me.TxtIbno = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.LblBrfrom = New System.Windows.Forms.Label()
        Me.TxtBrFrom = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.FraPending = New System.Windows.Forms.GroupBox()
        Me.DgvPend = New System.Windows.Forms.DataGridView()
        Me.DbService1 = New allaNia.DBService.DBService()
        Me.PnlTrn = New System.Windows.Forms.Panel()
        Me.BtnGet = New System.Windows.Forms.Button()
        Me.Dtpdtt = New System.Windows.Forms.DateTimePicker()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.DtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.BtnPnlTrnexit = New System.Windows.Forms.Button()
        Me.PnlBrstock = New System.Windows.Forms.Panel()
        Me.BtnBrstockexit = New System.Windows.Forms.Button()
        Me.GrpOrd = New System.Windows.Forms.GroupBox()
        Me.DgvOrd = New System.Windows.Forms.DataGridView()
        Me.FraLpo = New System.Windows.Forms.GroupBox()
        Me.BtnToFlex1 = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnToFlex2 = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnRight = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnLeft = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnLpoCon = New System.Windows.Forms.Button()
        Me.BtnLpoexit = New System.Windows.Forms.Button()
        Me.DgvLpo2 = New System.Windows.Forms.DataGridView()
        Me.DgvLpo1 = New System.Windows.Forms.DataGridView()
        Me.lblBarcode = New System.Windows.Forms.Label()
        Me.lblPackQty = New System.Windows.Forms.Label()
        Me.lblSold = New System.Windows.Forms.Label()
        Me.lblStock = New System.Windows.Forms.Label()
        Me.lblSRt = New System.Windows.Forms.Label()
        Me.LblMrp = New System.Windows.Forms.Label()
        Me.LblNetRate = New System.Windows.Forms.Label()
        Me.LblPrRate = New System.Windows.Forms.Label()
        Me.lblMargin = New System.Windows.Forms.Label()
        Me.lblLastPurchase = New System.Windows.Forms.Label()
        Me.LblProfit = New System.Windows.Forms.Label()
        Me.LblUnit = New System.Windows.Forms.Label()
        CType(Me.LedView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CardView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridBrstock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CardView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.PanelAddLess.SuspendLayout()
        CType(Me.DgvAddLess, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlExpense.SuspendLayout()
        CType(Me.AcGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KtFlex1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelStock.SuspendLayout()
        Me.PanelButtons.SuspendLayout()
        Me.FraAc.SuspendLayout()
        Me.PnlCurrency.SuspendLayout()
        CType(Me.DgvPack, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlPending.SuspendLayout()
        CType(Me.DgvPendet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvPending, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraBarcode.SuspendLayout()
        CType(Me.DgBarcode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlHeader.SuspendLayout()
        Me.AlpnlStock.SuspendLayout()
        Me.Panelgst.SuspendLayout()
        CType(Me.ErrMsg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraImport.SuspendLayout()
        Me.FraPending.SuspendLayout()
        CType(Me.DgvPend, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlTrn.SuspendLayout()
        Me.PnlBrstock.SuspendLayout()
        Me.GrpOrd.SuspendLayout()
        CType(Me.DgvOrd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraLpo.SuspendLayout()
        CType(Me.DgvLpo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvLpo1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LedView
        '
        Me.LedView.DetailHeight = 227
        Me.LedView.FixedLineWidth = 1
        Me.LedView.GridControl = Me.GridControl1
        Me.LedView.Name = "LedView"
        Me.GridControl1.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(2)
        GridLevelNode1.LevelTemplate = Me.LedView
        GridLevelNode1.RelationName = "Level3"
        Me.GridControl1.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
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
        'GridView2
        '
        Me.GridView2.DetailHeight = 227
        Me.GridView2.FixedLineWidth = 1
        Me.GridView2.GridControl = Me.GridControl2
        Me.GridView2.Name = "GridView2"
        '
        'GridControl2
        '
        Me.GridControl2.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(2)
        GridLevelNode2.LevelTemplate = Me.GridView2
        GridLevelNode2.RelationName = "Level3"
        Me.GridControl2.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode2})
        Me.GridControl2.Location = New System.Drawing.Point(17, 23)
        Me.GridControl2.MainView = Me.GridBrstock
        Me.GridControl2.Margin = New System.Windows.Forms.Padding(2)
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.Size = New System.Drawing.Size(1282, 396)
        Me.GridControl2.TabIndex = 2
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridBrstock, Me.CardView1, Me.GridView2})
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(42, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Purchase..."
        '
        'BtnSeRate
        '
        Me.BtnSeRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnSeRate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSeRate.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSeRate.ForeColor = System.Drawing.Color.White
        Me.BtnSeRate.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnSeRate.Location = New System.Drawing.Point(212, 45)
        Me.BtnSeRate.Name = "BtnSeRate"
        Me.BtnSeRate.Size = New System.Drawing.Size(101, 45)
        Me.BtnSeRate.TabIndex = 102
        Me.BtnSeRate.TabStop = False
        Me.BtnSeRate.Text = "Set &Rate"
        Me.BtnSeRate.UseVisualStyleBackColor = False
        '
        'CmdImport
        '
        Me.CmdImport.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.CmdImport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdImport.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdImport.ForeColor = System.Drawing.Color.White
        Me.CmdImport.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.CmdImport.Location = New System.Drawing.Point(110, 45)
        Me.CmdImport.Name = "CmdImport"
        Me.CmdImport.Size = New System.Drawing.Size(101, 45)
        Me.CmdImport.TabIndex = 101
        Me.CmdImport.TabStop = False
        Me.CmdImport.Text = "Import"
        Me.CmdImport.UseVisualStyleBackColor = False
        '
        'BtnUpdate
        '
        Me.BtnUpdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnUpdate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnUpdate.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUpdate.ForeColor = System.Drawing.Color.White
        Me.BtnUpdate.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnUpdate.Location = New System.Drawing.Point(518, 45)
        Me.BtnUpdate.Name = "BtnUpdate"
        Me.BtnUpdate.Size = New System.Drawing.Size(101, 45)
        Me.BtnUpdate.TabIndex = 105
        Me.BtnUpdate.Text = "&Update"
        Me.BtnUpdate.UseVisualStyleBackColor = False
        '
        'BtnReorder
        '
        Me.BtnReorder.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnReorder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnReorder.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnReorder.ForeColor = System.Drawing.Color.White
        Me.BtnReorder.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnReorder.Location = New System.Drawing.Point(314, 45)
        Me.BtnReorder.Name = "BtnReorder"
        Me.BtnReorder.Size = New System.Drawing.Size(101, 45)
        Me.BtnReorder.TabIndex = 103
        Me.BtnReorder.TabStop = False
        Me.BtnReorder.Text = "&LPO"
        Me.BtnReorder.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.PanelAddLess)
        Me.Panel1.Controls.Add(Me.PnlExpense)
        Me.Panel1.Controls.Add(Me.KtFlex1)
        Me.Panel1.Controls.Add(Me.PanelStock)
        Me.Panel1.Controls.Add(Me.PanelButtons)
        Me.Panel1.Controls.Add(Me.FraAc)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.TxtAdd)
        Me.Panel1.Controls.Add(Me.TxtExpPer)
        Me.Panel1.Controls.Add(Me.TxtExp)
        Me.Panel1.Controls.Add(Me.LblActot)
        Me.Panel1.Controls.Add(Me.LblNet)
        Me.Panel1.Controls.Add(Me.LblQty)
        Me.Panel1.Controls.Add(Me.LblTot)
        Me.Panel1.Controls.Add(Me.LblDis)
        Me.Panel1.Controls.Add(Me.LblTax)
        Me.Panel1.Controls.Add(Me.TxtLess)
        Me.Panel1.Controls.Add(Me.LblCoin)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.lbltaxCaption)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.PnlPending)
        Me.Panel1.Controls.Add(Me.FraBarcode)
        Me.Panel1.Location = New System.Drawing.Point(3, 70)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1335, 552)
        Me.Panel1.TabIndex = 40
        '
        'PanelAddLess
        '
        Me.PanelAddLess.Controls.Add(Me.BtnAddclose)
        Me.PanelAddLess.Controls.Add(Me.DgvAddLess)
        Me.PanelAddLess.Controls.Add(Me.Label53)
        Me.PanelAddLess.Location = New System.Drawing.Point(22, 234)
        Me.PanelAddLess.Name = "PanelAddLess"
        Me.PanelAddLess.Size = New System.Drawing.Size(732, 187)
        Me.PanelAddLess.TabIndex = 131
        Me.PanelAddLess.Visible = False
        '
        'BtnAddclose
        '
        Me.BtnAddclose.BackColor = System.Drawing.Color.Maroon
        Me.BtnAddclose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnAddclose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAddclose.Font = New System.Drawing.Font("Segoe UI Semibold", 6.0!, System.Drawing.FontStyle.Bold)
        Me.BtnAddclose.ForeColor = System.Drawing.Color.White
        Me.BtnAddclose.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnAddclose.Location = New System.Drawing.Point(674, 0)
        Me.BtnAddclose.Name = "BtnAddclose"
        Me.BtnAddclose.Size = New System.Drawing.Size(27, 20)
        Me.BtnAddclose.TabIndex = 43
        Me.BtnAddclose.Text = "X"
        Me.BtnAddclose.UseVisualStyleBackColor = False
        '
        'DgvAddLess
        '
        Me.DgvAddLess.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvAddLess.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvAddLess.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvAddLess.DefaultCellStyle = DataGridViewCellStyle2
        Me.DgvAddLess.Location = New System.Drawing.Point(13, 22)
        Me.DgvAddLess.Name = "DgvAddLess"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvAddLess.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DgvAddLess.Size = New System.Drawing.Size(695, 127)
        Me.DgvAddLess.TabIndex = 33
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Red
        Me.Label53.Location = New System.Drawing.Point(10, 3)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(63, 17)
        Me.Label53.TabIndex = 32
        Me.Label53.Text = "Add/Less"
        '
        'PnlExpense
        '
        Me.PnlExpense.Controls.Add(Me.LblCraccod)
        Me.PnlExpense.Controls.Add(Me.TxtCracCode)
        Me.PnlExpense.Controls.Add(Me.Label50)
        Me.PnlExpense.Controls.Add(Me.CmdIexit)
        Me.PnlExpense.Controls.Add(Me.AcGrid)
        Me.PnlExpense.Controls.Add(Me.Label17)
        Me.PnlExpense.Location = New System.Drawing.Point(25, 240)
        Me.PnlExpense.Name = "PnlExpense"
        Me.PnlExpense.Size = New System.Drawing.Size(1239, 187)
        Me.PnlExpense.TabIndex = 128
        Me.PnlExpense.Visible = False
        '
        'LblCraccod
        '
        Me.LblCraccod.BackColor = System.Drawing.Color.AliceBlue
        Me.LblCraccod.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblCraccod.ForeColor = System.Drawing.Color.DarkBlue
        Me.LblCraccod.Location = New System.Drawing.Point(194, 158)
        Me.LblCraccod.Name = "LblCraccod"
        Me.LblCraccod.Size = New System.Drawing.Size(508, 22)
        Me.LblCraccod.TabIndex = 147
        Me.LblCraccod.Visible = False
        '
        'TxtCracCode
        '
        Me.TxtCracCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCracCode.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCracCode.ForeColor = System.Drawing.Color.MidnightBlue
        Me.TxtCracCode.Location = New System.Drawing.Point(86, 159)
        Me.TxtCracCode.MaxLength = 20
        Me.TxtCracCode.Name = "TxtCracCode"
        Me.TxtCracCode.Size = New System.Drawing.Size(102, 23)
        Me.TxtCracCode.TabIndex = 129
        Me.TxtCracCode.Visible = False
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.DimGray
        Me.Label50.Location = New System.Drawing.Point(12, 164)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(70, 16)
        Me.Label50.TabIndex = 146
        Me.Label50.Text = "Cr.A/c Code"
        Me.Label50.Visible = False
        '
        'CmdIexit
        '
        Me.CmdIexit.BackColor = System.Drawing.Color.Maroon
        Me.CmdIexit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CmdIexit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdIexit.Font = New System.Drawing.Font("Segoe UI Semibold", 6.0!, System.Drawing.FontStyle.Bold)
        Me.CmdIexit.ForeColor = System.Drawing.Color.White
        Me.CmdIexit.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CmdIexit.Location = New System.Drawing.Point(1209, 3)
        Me.CmdIexit.Name = "CmdIexit"
        Me.CmdIexit.Size = New System.Drawing.Size(27, 20)
        Me.CmdIexit.TabIndex = 43
        Me.CmdIexit.Text = "X"
        Me.CmdIexit.UseVisualStyleBackColor = False
        '
        'AcGrid
        '
        Me.AcGrid.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AcGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.AcGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AcGrid.DefaultCellStyle = DataGridViewCellStyle5
        Me.AcGrid.Location = New System.Drawing.Point(15, 22)
        Me.AcGrid.Name = "AcGrid"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AcGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.AcGrid.Size = New System.Drawing.Size(1195, 127)
        Me.AcGrid.TabIndex = 33
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(10, 3)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(97, 17)
        Me.Label17.TabIndex = 32
        Me.Label17.Text = "Other Expense"
        '
        'KtFlex1
        '
        Me.KtFlex1.Enabled = True
        Me.KtFlex1.Location = New System.Drawing.Point(3, 143)
        Me.KtFlex1.Name = "KtFlex1"
        Me.KtFlex1.OcxState = CType(resources.GetObject("KtFlex1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.KtFlex1.Size = New System.Drawing.Size(1294, 242)
        Me.KtFlex1.TabIndex = 25
        '
        'PanelStock
        '
        Me.PanelStock.Controls.Add(Me.Label11)
        Me.PanelStock.Controls.Add(Me.LblPack1)
        Me.PanelStock.Location = New System.Drawing.Point(25, 390)
        Me.PanelStock.Name = "PanelStock"
        Me.PanelStock.Size = New System.Drawing.Size(730, 40)
        Me.PanelStock.TabIndex = 175
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.DimGray
        Me.Label11.Location = New System.Drawing.Point(3, 10)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(51, 16)
        Me.Label11.TabIndex = 92
        Me.Label11.Text = "Stock:"
        '
        'LblPack1
        '
        Me.LblPack1.AutoSize = True
        Me.LblPack1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPack1.ForeColor = System.Drawing.Color.DimGray
        Me.LblPack1.Location = New System.Drawing.Point(60, 10)
        Me.LblPack1.Name = "LblPack1"
        Me.LblPack1.Size = New System.Drawing.Size(12, 16)
        Me.LblPack1.TabIndex = 4
        Me.LblPack1.Text = "."
        Me.LblPack1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelButtons
        '
        Me.PanelButtons.Controls.Add(Me.BtnDelete)
        Me.PanelButtons.Controls.Add(Me.BtnDataloader)
        Me.PanelButtons.Controls.Add(Me.BtnBrstock)
        Me.PanelButtons.Controls.Add(Me.BtnMovement)
        Me.PanelButtons.Controls.Add(Me.SimpleButton1)
        Me.PanelButtons.Controls.Add(Me.BtnNewProd)
        Me.PanelButtons.Controls.Add(Me.BtnAddless)
        Me.PanelButtons.Controls.Add(Me.btnexit)
        Me.PanelButtons.Controls.Add(Me.BtnExp)
        Me.PanelButtons.Controls.Add(Me.CmdImport)
        Me.PanelButtons.Controls.Add(Me.Btnsave)
        Me.PanelButtons.Controls.Add(Me.BtnUpdate)
        Me.PanelButtons.Controls.Add(Me.BtnSeRate)
        Me.PanelButtons.Controls.Add(Me.BtnReorder)
        Me.PanelButtons.Location = New System.Drawing.Point(25, 391)
        Me.PanelButtons.Name = "PanelButtons"
        Me.PanelButtons.Size = New System.Drawing.Size(730, 156)
        Me.PanelButtons.TabIndex = 100
        '
        'BtnDelete
        '
        Me.BtnDelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDelete.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDelete.ForeColor = System.Drawing.Color.White
        Me.BtnDelete.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnDelete.Location = New System.Drawing.Point(518, 93)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(101, 45)
        Me.BtnDelete.TabIndex = 338
        Me.BtnDelete.TabStop = False
        Me.BtnDelete.Text = "Delete"
        Me.BtnDelete.UseVisualStyleBackColor = False
        '
        'BtnDataloader
        '
        Me.BtnDataloader.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnDataloader.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnDataloader.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDataloader.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDataloader.ForeColor = System.Drawing.Color.White
        Me.BtnDataloader.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnDataloader.Location = New System.Drawing.Point(621, 93)
        Me.BtnDataloader.Name = "BtnDataloader"
        Me.BtnDataloader.Size = New System.Drawing.Size(101, 45)
        Me.BtnDataloader.TabIndex = 337
        Me.BtnDataloader.TabStop = False
        Me.BtnDataloader.Text = "Data Loader"
        Me.BtnDataloader.UseVisualStyleBackColor = False
        '
        'BtnBrstock
        '
        Me.BtnBrstock.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnBrstock.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnBrstock.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBrstock.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBrstock.ForeColor = System.Drawing.Color.White
        Me.BtnBrstock.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnBrstock.Location = New System.Drawing.Point(416, 93)
        Me.BtnBrstock.Name = "BtnBrstock"
        Me.BtnBrstock.Size = New System.Drawing.Size(101, 45)
        Me.BtnBrstock.TabIndex = 336
        Me.BtnBrstock.Text = "&Branch Stock"
        Me.BtnBrstock.UseVisualStyleBackColor = False
        '
        'BtnMovement
        '
        Me.BtnMovement.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnMovement.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnMovement.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnMovement.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMovement.ForeColor = System.Drawing.Color.White
        Me.BtnMovement.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnMovement.Location = New System.Drawing.Point(314, 93)
        Me.BtnMovement.Name = "BtnMovement"
        Me.BtnMovement.Size = New System.Drawing.Size(101, 45)
        Me.BtnMovement.TabIndex = 335
        Me.BtnMovement.Text = "&Movement"
        Me.BtnMovement.UseVisualStyleBackColor = False
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.White
        Me.SimpleButton1.Appearance.Options.UseBackColor = True
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SimpleButton1.AppearanceDisabled.Options.UseBackColor = True
        Me.SimpleButton1.AppearanceHovered.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SimpleButton1.AppearanceHovered.Options.UseBackColor = True
        Me.SimpleButton1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.SimpleButton1.ImageOptions.Image = CType(resources.GetObject("SimpleButton1.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton1.Location = New System.Drawing.Point(212, 94)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(101, 44)
        Me.SimpleButton1.TabIndex = 334
        Me.SimpleButton1.Text = "Print"
        '
        'BtnNewProd
        '
        Me.BtnNewProd.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnNewProd.Enabled = False
        Me.BtnNewProd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnNewProd.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNewProd.ForeColor = System.Drawing.Color.White
        Me.BtnNewProd.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnNewProd.Location = New System.Drawing.Point(110, 94)
        Me.BtnNewProd.Name = "BtnNewProd"
        Me.BtnNewProd.Size = New System.Drawing.Size(101, 45)
        Me.BtnNewProd.TabIndex = 108
        Me.BtnNewProd.TabStop = False
        Me.BtnNewProd.Text = "F2-New Product"
        Me.BtnNewProd.UseVisualStyleBackColor = False
        '
        'BtnAddless
        '
        Me.BtnAddless.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnAddless.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAddless.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAddless.ForeColor = System.Drawing.Color.White
        Me.BtnAddless.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnAddless.Location = New System.Drawing.Point(8, 94)
        Me.BtnAddless.Name = "BtnAddless"
        Me.BtnAddless.Size = New System.Drawing.Size(101, 45)
        Me.BtnAddless.TabIndex = 107
        Me.BtnAddless.TabStop = False
        Me.BtnAddless.Text = "Add/Less"
        Me.BtnAddless.UseVisualStyleBackColor = False
        '
        'btnexit
        '
        Me.btnexit.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.btnexit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnexit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnexit.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnexit.ForeColor = System.Drawing.Color.White
        Me.btnexit.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnexit.Location = New System.Drawing.Point(620, 45)
        Me.btnexit.Name = "btnexit"
        Me.btnexit.Size = New System.Drawing.Size(101, 45)
        Me.btnexit.TabIndex = 106
        Me.btnexit.TabStop = False
        Me.btnexit.Text = "&Close"
        Me.btnexit.UseVisualStyleBackColor = False
        '
        'BtnExp
        '
        Me.BtnExp.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.BtnExp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExp.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExp.ForeColor = System.Drawing.Color.White
        Me.BtnExp.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnExp.Location = New System.Drawing.Point(8, 45)
        Me.BtnExp.Name = "BtnExp"
        Me.BtnExp.Size = New System.Drawing.Size(101, 45)
        Me.BtnExp.TabIndex = 100
        Me.BtnExp.TabStop = False
        Me.BtnExp.Text = "Show E&xp Entry"
        Me.BtnExp.UseVisualStyleBackColor = False
        '
        'Btnsave
        '
        Me.Btnsave.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.Btnsave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Btnsave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btnsave.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btnsave.ForeColor = System.Drawing.Color.White
        Me.Btnsave.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Btnsave.Location = New System.Drawing.Point(416, 45)
        Me.Btnsave.Name = "Btnsave"
        Me.Btnsave.Size = New System.Drawing.Size(101, 45)
        Me.Btnsave.TabIndex = 104
        Me.Btnsave.Text = "&Save"
        Me.Btnsave.UseVisualStyleBackColor = False
        '
        'FraAc
        '
        Me.FraAc.Controls.Add(Me.DtpDt)
        Me.FraAc.Controls.Add(Me.LblDate)
        Me.FraAc.Controls.Add(Me.ChkSkipFields)
        Me.FraAc.Controls.Add(Me.Label52)
        Me.FraAc.Controls.Add(Me.TxtRem)
        Me.FraAc.Controls.Add(Me.PnlCurrency)
        Me.FraAc.Controls.Add(Me.DgvPack)
        Me.FraAc.Controls.Add(Me.LblBranch)
        Me.FraAc.Controls.Add(Me.LblBranchCap)
        Me.FraAc.Controls.Add(Me.txtBranch)
        Me.FraAc.Controls.Add(Me.ChkSearch)
        Me.FraAc.Controls.Add(Me.ChkFree)
        Me.FraAc.Controls.Add(Me.Chkexp)
        Me.FraAc.Controls.Add(Me.ChkRepl)
        Me.FraAc.Controls.Add(Me.ChkAfterDis)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
End Namespace
