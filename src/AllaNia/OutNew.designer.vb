Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OutNew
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
        Dim GridLevelNode10 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim GridLevelNode11 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim GridLevelNode12 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OutNew))
        Me.SchView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.LedView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.CardView2 = New DevExpress.XtraGrid.Views.Card.CardView()
        Me.DbService1 = New allaNia.DBService.DBService()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LblBc = New System.Windows.Forms.Label()
        Me.txtBc = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.MskDtt = New System.Windows.Forms.DateTimePicker()
        Me.CmbView = New System.Windows.Forms.ComboBox()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmbExport = New System.Windows.Forms.ComboBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.PrintingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.LblAcnm = New System.Windows.Forms.Label()
        Me.TxtCode = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.OptLed = New System.Windows.Forms.RadioButton()
        Me.OptBill = New System.Windows.Forms.RadioButton()
        Me.ChkUnadj = New System.Windows.Forms.CheckBox()
        Me.Txtnod = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LblRep = New System.Windows.Forms.Label()
        Me.TxtRep = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LblGc = New System.Windows.Forms.Label()
        Me.TxtGc = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.BtnStatement = New System.Windows.Forms.Button()
        Me.ChkMaster = New System.Windows.Forms.CheckBox()
        Me.BtnBrsearch = New System.Windows.Forms.Button()
        Me.lblbr = New System.Windows.Forms.Label()
        Me.FraSel = New System.Windows.Forms.GroupBox()
        Me.BtnDone = New System.Windows.Forms.Button()
        Me.ChkSel = New System.Windows.Forms.CheckBox()
        Me.ListCom = New System.Windows.Forms.ListView()
        Me.Nm = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Code = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LblStock = New System.Windows.Forms.Label()
        Me.DtpChdt = New System.Windows.Forms.DateTimePicker()
        Me.ChkDt = New System.Windows.Forms.CheckBox()
        Me.PnlBottom = New System.Windows.Forms.Panel()
        Me.BtnMail = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.Btnsave = New DevExpress.XtraEditors.SimpleButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CmbRpt = New System.Windows.Forms.ComboBox()
        CType(Me.SchView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LedView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CardView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraSel.SuspendLayout()
        Me.PnlBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'SchView
        '
        Me.SchView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SchView.Appearance.HeaderPanel.Options.UseFont = True
        Me.SchView.DetailHeight = 227
        Me.SchView.GridControl = Me.GridControl1
        Me.SchView.Name = "SchView"
        Me.SchView.OptionsBehavior.Editable = False
        Me.SchView.OptionsBehavior.ReadOnly = True
        Me.SchView.OptionsMenu.ShowConditionalFormattingItem = True
        Me.SchView.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.SchView.OptionsView.ShowFooter = True
        Me.SchView.VertScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Never
        '
        'GridControl1
        '
        Me.GridControl1.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(2)
        GridLevelNode10.LevelTemplate = Me.SchView
        GridLevelNode10.RelationName = "Level1"
        GridLevelNode11.LevelTemplate = Me.LedView
        GridLevelNode11.RelationName = "Level2"
        GridLevelNode12.RelationName = "Level3"
        Me.GridControl1.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode10, GridLevelNode11, GridLevelNode12})
        Me.GridControl1.Location = New System.Drawing.Point(0, 2)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(699, 170)
        Me.GridControl1.TabIndex = 2
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.LedView, Me.GridView1, Me.CardView2, Me.SchView})
        '
        'LedView
        '
        Me.LedView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LedView.Appearance.HeaderPanel.Options.UseFont = True
        Me.LedView.GridControl = Me.GridControl1
        Me.LedView.Name = "LedView"
        Me.LedView.OptionsBehavior.Editable = False
        Me.LedView.OptionsMenu.ShowConditionalFormattingItem = True
        Me.LedView.OptionsMenu.ShowFooterItem = True
        Me.LedView.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.LedView.OptionsView.ShowFooter = True
        '
        'GridView1
        '
        Me.GridView1.Appearance.GroupFooter.BackColor = System.Drawing.Color.MidnightBlue
        Me.GridView1.Appearance.GroupFooter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView1.Appearance.GroupFooter.ForeColor = System.Drawing.Color.White
        Me.GridView1.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridView1.Appearance.GroupFooter.Options.UseFont = True
        Me.GridView1.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridView1.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.GridControl1)
        Me.Panel1.Location = New System.Drawing.Point(12, 78)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(905, 371)
        Me.Panel1.TabIndex = 196
        '
        'LblBc
        '
        Me.LblBc.BackColor = System.Drawing.Color.AliceBlue
        Me.LblBc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblBc.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBc.Location = New System.Drawing.Point(101, 18)
        Me.LblBc.Name = "LblBc"
        Me.LblBc.Size = New System.Drawing.Size(151, 20)
        Me.LblBc.TabIndex = 202
        Me.LblBc.Visible = False
        '
        'txtBc
        '
        Me.txtBc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBc.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBc.Location = New System.Drawing.Point(57, 17)
        Me.txtBc.MaxLength = 3
        Me.txtBc.Name = "txtBc"
        Me.txtBc.Size = New System.Drawing.Size(38, 23)
        Me.txtBc.TabIndex = 0
        Me.txtBc.TabStop = False
        Me.txtBc.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(259, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 19)
        Me.Label2.TabIndex = 201
        Me.Label2.Text = "As on"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MskDtt
        '
        Me.MskDtt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MskDtt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.MskDtt.Location = New System.Drawing.Point(312, 14)
        Me.MskDtt.Name = "MskDtt"
        Me.MskDtt.Size = New System.Drawing.Size(110, 26)
        Me.MskDtt.TabIndex = 1
        '
        'CmbView
        '
        Me.CmbView.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbView.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbView.FormattingEnabled = True
        Me.CmbView.Items.AddRange(New Object() {"Grid View", "Card View", "Layout View"})
        Me.CmbView.Location = New System.Drawing.Point(1014, 119)
        Me.CmbView.Name = "CmbView"
        Me.CmbView.Size = New System.Drawing.Size(131, 21)
        Me.CmbView.TabIndex = 350
        Me.CmbView.Visible = False
        '
        'BtnPrint
        '
        Me.BtnPrint.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnPrint.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BtnPrint.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnPrint.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.BtnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPrint.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPrint.ForeColor = System.Drawing.Color.White
        Me.BtnPrint.Image = CType(resources.GetObject("BtnPrint.Image"), System.Drawing.Image)
        Me.BtnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnPrint.Location = New System.Drawing.Point(1060, 12)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(61, 31)
        Me.BtnPrint.TabIndex = 349
        Me.BtnPrint.Text = "Print"
        Me.BtnPrint.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnPrint.UseVisualStyleBackColor = False
        '
        'BtnClose
        '
        Me.BtnClose.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnClose.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BtnClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.ForeColor = System.Drawing.Color.White
        Me.BtnClose.Image = CType(resources.GetObject("BtnClose.Image"), System.Drawing.Image)
        Me.BtnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnClose.Location = New System.Drawing.Point(1194, 12)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(61, 31)
        Me.BtnClose.TabIndex = 348
        Me.BtnClose.Text = "Close"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnClose.UseVisualStyleBackColor = False
        '
        'BtnOk
        '
        Me.BtnOk.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnOk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnOk.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BtnOk.FlatAppearance.MouseDownBackColor = System.Drawing.Color.OliveDrab
        Me.BtnOk.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.BtnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnOk.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOk.ForeColor = System.Drawing.Color.White
        Me.BtnOk.Image = CType(resources.GetObject("BtnOk.Image"), System.Drawing.Image)
        Me.BtnOk.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnOk.Location = New System.Drawing.Point(993, 12)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(61, 31)
        Me.BtnOk.TabIndex = 5
        Me.BtnOk.Text = "Show"
        Me.BtnOk.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnOk.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(990, 213)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 14)
        Me.Label1.TabIndex = 352
        Me.Label1.Text = "Export"
        Me.Label1.Visible = False
        '
        'CmbExport
        '
        Me.CmbExport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbExport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbExport.FormattingEnabled = True
        Me.CmbExport.Items.AddRange(New Object() {"Excel(XLSX)", "Excel(XlS)", "PDF", "Docs", "HTML", "CSV", "Rtf", "Mht", "Text"})
        Me.CmbExport.Location = New System.Drawing.Point(1042, 211)
        Me.CmbExport.Name = "CmbExport"
        Me.CmbExport.Size = New System.Drawing.Size(103, 21)
        Me.CmbExport.TabIndex = 351
        Me.CmbExport.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'LblAcnm
        '
        Me.LblAcnm.BackColor = System.Drawing.Color.AliceBlue
        Me.LblAcnm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblAcnm.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAcnm.Location = New System.Drawing.Point(721, 15)
        Me.LblAcnm.Name = "LblAcnm"
        Me.LblAcnm.Size = New System.Drawing.Size(263, 23)
        Me.LblAcnm.TabIndex = 354
        '
        'TxtCode
        '
        Me.TxtCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCode.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCode.Location = New System.Drawing.Point(617, 14)
        Me.TxtCode.MaxLength = 0
        Me.TxtCode.Name = "TxtCode"
        Me.TxtCode.Size = New System.Drawing.Size(98, 22)
        Me.TxtCode.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(574, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 19)
        Me.Label3.TabIndex = 355
        Me.Label3.Text = "Code"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'OptLed
        '
        Me.OptLed.AutoSize = True
        Me.OptLed.BackColor = System.Drawing.Color.Transparent
        Me.OptLed.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptLed.ForeColor = System.Drawing.Color.White
        Me.OptLed.Location = New System.Drawing.Point(320, 46)
        Me.OptLed.Name = "OptLed"
        Me.OptLed.Size = New System.Drawing.Size(112, 23)
        Me.OptLed.TabIndex = 360
        Me.OptLed.Text = "From Ledger"
        Me.OptLed.UseVisualStyleBackColor = False
        '
        'OptBill
        '
        Me.OptBill.AutoSize = True
        Me.OptBill.BackColor = System.Drawing.Color.Transparent
        Me.OptBill.Checked = True
        Me.OptBill.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptBill.ForeColor = System.Drawing.Color.White
        Me.OptBill.Location = New System.Drawing.Point(213, 45)
        Me.OptBill.Name = "OptBill"
        Me.OptBill.Size = New System.Drawing.Size(93, 23)
        Me.OptBill.TabIndex = 359
        Me.OptBill.TabStop = True
        Me.OptBill.Text = "From Bills"
        Me.OptBill.UseVisualStyleBackColor = False
        '
        'ChkUnadj
        '
        Me.ChkUnadj.AutoSize = True
        Me.ChkUnadj.BackColor = System.Drawing.Color.Transparent
        Me.ChkUnadj.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkUnadj.ForeColor = System.Drawing.Color.White
        Me.ChkUnadj.Location = New System.Drawing.Point(101, 45)
        Me.ChkUnadj.Name = "ChkUnadj"
        Me.ChkUnadj.Size = New System.Drawing.Size(106, 23)
        Me.ChkUnadj.TabIndex = 358
        Me.ChkUnadj.Text = "Unadjusted"
        Me.ChkUnadj.UseVisualStyleBackColor = False
        '
        'Txtnod
        '
        Me.Txtnod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtnod.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtnod.Location = New System.Drawing.Point(57, 44)
        Me.Txtnod.MaxLength = 3
        Me.Txtnod.Name = "Txtnod"
        Me.Txtnod.Size = New System.Drawing.Size(38, 23)
        Me.Txtnod.TabIndex = 3
        Me.Txtnod.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(12, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 19)
        Me.Label4.TabIndex = 357
        Me.Label4.Text = "Days"
        '
        'LblRep
        '
        Me.LblRep.BackColor = System.Drawing.Color.AliceBlue
        Me.LblRep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblRep.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRep.Location = New System.Drawing.Point(774, 46)
        Me.LblRep.Name = "LblRep"
        Me.LblRep.Size = New System.Drawing.Size(159, 23)
        Me.LblRep.TabIndex = 362
        '
        'TxtRep
        '
        Me.TxtRep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRep.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRep.Location = New System.Drawing.Point(720, 46)
        Me.TxtRep.MaxLength = 0
        Me.TxtRep.Name = "TxtRep"
        Me.TxtRep.Size = New System.Drawing.Size(50, 23)
        Me.TxtRep.TabIndex = 4
        Me.TxtRep.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(687, 49)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 17)
        Me.Label5.TabIndex = 363
        Me.Label5.Text = "Rep:"
        '
        'LblGc
        '
        Me.LblGc.BackColor = System.Drawing.Color.AliceBlue
        Me.LblGc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblGc.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblGc.Location = New System.Drawing.Point(1105, 49)
        Me.LblGc.Name = "LblGc"
        Me.LblGc.Size = New System.Drawing.Size(174, 23)
        Me.LblGc.TabIndex = 373
        '
        'TxtGc
        '
        Me.TxtGc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtGc.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtGc.Location = New System.Drawing.Point(1001, 49)
        Me.TxtGc.MaxLength = 3
        Me.TxtGc.Name = "TxtGc"
        Me.TxtGc.Size = New System.Drawing.Size(98, 23)
        Me.TxtGc.TabIndex = 5
        Me.TxtGc.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(939, 52)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 19)
        Me.Label8.TabIndex = 374
        Me.Label8.Text = "Group:"
        '
        'BtnStatement
        '
        Me.BtnStatement.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnStatement.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BtnStatement.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnStatement.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.BtnStatement.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnStatement.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnStatement.ForeColor = System.Drawing.Color.DarkRed
        Me.BtnStatement.Image = My.Resources.Resources.printer
        Me.BtnStatement.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnStatement.Location = New System.Drawing.Point(1127, 11)
        Me.BtnStatement.Name = "BtnStatement"
        Me.BtnStatement.Size = New System.Drawing.Size(61, 31)
        Me.BtnStatement.TabIndex = 375
        Me.BtnStatement.Text = "Statement"
        Me.BtnStatement.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnStatement.UseVisualStyleBackColor = False
        '
        'ChkMaster
        '
        Me.ChkMaster.AutoSize = True
        Me.ChkMaster.ForeColor = System.Drawing.Color.White
        Me.ChkMaster.Location = New System.Drawing.Point(623, 49)
        Me.ChkMaster.Name = "ChkMaster"
        Me.ChkMaster.Size = New System.Drawing.Size(58, 17)
        Me.ChkMaster.TabIndex = 376
        Me.ChkMaster.Text = "Master"
        Me.ChkMaster.UseVisualStyleBackColor = True
        '
        'BtnBrsearch
        '
        Me.BtnBrsearch.BackColor = System.Drawing.Color.Transparent
        Me.BtnBrsearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnBrsearch.CausesValidation = False
        Me.BtnBrsearch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnBrsearch.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BtnBrsearch.ForeColor = System.Drawing.Color.White
        Me.BtnBrsearch.Image = CType(resources.GetObject("BtnBrsearch.Image"), System.Drawing.Image)
        Me.BtnBrsearch.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnBrsearch.Location = New System.Drawing.Point(71, 16)
        Me.BtnBrsearch.Name = "BtnBrsearch"
        Me.BtnBrsearch.Size = New System.Drawing.Size(31, 22)
        Me.BtnBrsearch.TabIndex = 383
        Me.BtnBrsearch.TabStop = False
        Me.BtnBrsearch.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnBrsearch.UseVisualStyleBackColor = False
        Me.BtnBrsearch.Visible = False
        '
        'lblbr
        '
        Me.lblbr.AutoSize = True
        Me.lblbr.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblbr.ForeColor = System.Drawing.Color.White
        Me.lblbr.Location = New System.Drawing.Point(16, 18)
        Me.lblbr.Name = "lblbr"
        Me.lblbr.Size = New System.Drawing.Size(53, 16)
        Me.lblbr.TabIndex = 382
        Me.lblbr.Text = "Branch:"
        Me.lblbr.Visible = False
        '
        'FraSel
        '
        Me.FraSel.BackColor = System.Drawing.Color.Transparent
        Me.FraSel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FraSel.Controls.Add(Me.BtnDone)
        Me.FraSel.Controls.Add(Me.ChkSel)
        Me.FraSel.Controls.Add(Me.ListCom)
        Me.FraSel.Controls.Add(Me.LblStock)
        Me.FraSel.Location = New System.Drawing.Point(12, 73)
        Me.FraSel.Name = "FraSel"
        Me.FraSel.Size = New System.Drawing.Size(393, 363)
        Me.FraSel.TabIndex = 384
        Me.FraSel.TabStop = False
        Me.FraSel.Visible = False
        '
        'BtnDone
        '
        Me.BtnDone.BackColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BtnDone.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnDone.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BtnDone.FlatAppearance.MouseDownBackColor = System.Drawing.Color.OliveDrab
        Me.BtnDone.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.BtnDone.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDone.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDone.ForeColor = System.Drawing.Color.White
        Me.BtnDone.Image = My.Resources.Resources.check
        Me.BtnDone.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnDone.Location = New System.Drawing.Point(258, 333)
        Me.BtnDone.Name = "BtnDone"
        Me.BtnDone.Size = New System.Drawing.Size(61, 25)
        Me.BtnDone.TabIndex = 265
        Me.BtnDone.Text = "Done"
        Me.BtnDone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnDone.UseVisualStyleBackColor = False
        '
        'ChkSel
        '
        Me.ChkSel.AutoSize = True
        Me.ChkSel.ForeColor = System.Drawing.Color.White
        Me.ChkSel.Location = New System.Drawing.Point(161, 340)
        Me.ChkSel.Name = "ChkSel"
        Me.ChkSel.Size = New System.Drawing.Size(70, 17)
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
        'DtpChdt
        '
        Me.DtpChdt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpChdt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpChdt.Location = New System.Drawing.Point(441, 45)
        Me.DtpChdt.Name = "DtpChdt"
        Me.DtpChdt.Size = New System.Drawing.Size(110, 26)
        Me.DtpChdt.TabIndex = 385
        Me.DtpChdt.TabStop = False
        '
        'ChkDt
        '
        Me.ChkDt.AutoSize = True
        Me.ChkDt.ForeColor = System.Drawing.Color.White
        Me.ChkDt.Location = New System.Drawing.Point(439, 19)
        Me.ChkDt.Name = "ChkDt"
        Me.ChkDt.Size = New System.Drawing.Size(92, 17)
        Me.ChkDt.TabIndex = 386
        Me.ChkDt.TabStop = False
        Me.ChkDt.Text = "BIll Date Upto"
        Me.ChkDt.UseVisualStyleBackColor = True
        '
        'PnlBottom
        '
        Me.PnlBottom.Controls.Add(Me.BtnMail)
        Me.PnlBottom.Controls.Add(Me.BtnDelete)
        Me.PnlBottom.Controls.Add(Me.Btnsave)
        Me.PnlBottom.Controls.Add(Me.Label6)
        Me.PnlBottom.Controls.Add(Me.CmbRpt)
        Me.PnlBottom.Location = New System.Drawing.Point(12, 456)
        Me.PnlBottom.Name = "PnlBottom"
        Me.PnlBottom.Size = New System.Drawing.Size(765, 28)
        Me.PnlBottom.TabIndex = 387
        '
        'BtnMail
        '
        Me.BtnMail.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMail.Appearance.Options.UseFont = True
        Me.BtnMail.ImageOptions.Image = CType(resources.GetObject("BtnMail.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnMail.Location = New System.Drawing.Point(649, 5)
        Me.BtnMail.LookAndFeel.SkinMaskColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.BtnMail.LookAndFeel.SkinMaskColor2 = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.BtnMail.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.BtnMail.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnMail.Name = "BtnMail"
        Me.BtnMail.Size = New System.Drawing.Size(100, 22)
        Me.BtnMail.TabIndex = 362
        Me.BtnMail.TabStop = False
        Me.BtnMail.Text = "e-Mail"
        '
        'BtnDelete
        '
        Me.BtnDelete.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.BtnDelete.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.BtnDelete.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.BtnDelete.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDelete.Appearance.ForeColor = System.Drawing.Color.White
        Me.BtnDelete.Appearance.Options.UseBackColor = True
        Me.BtnDelete.Appearance.Options.UseBorderColor = True
        Me.BtnDelete.Appearance.Options.UseFont = True
        Me.BtnDelete.Appearance.Options.UseForeColor = True
        Me.BtnDelete.ImageOptions.Image = CType(resources.GetObject("BtnDelete.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnDelete.Location = New System.Drawing.Point(546, 4)
        Me.BtnDelete.LookAndFeel.SkinMaskColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.BtnDelete.LookAndFeel.SkinMaskColor2 = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.BtnDelete.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.BtnDelete.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(88, 21)
        Me.BtnDelete.TabIndex = 361
        Me.BtnDelete.TabStop = False
        Me.BtnDelete.Text = "Delete"
        '
        'Btnsave
        '
        Me.Btnsave.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.Btnsave.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.Btnsave.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.Btnsave.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btnsave.Appearance.ForeColor = System.Drawing.Color.White
        Me.Btnsave.Appearance.Options.UseBackColor = True
        Me.Btnsave.Appearance.Options.UseBorderColor = True
        Me.Btnsave.Appearance.Options.UseFont = True
        Me.Btnsave.Appearance.Options.UseForeColor = True
        Me.Btnsave.ImageOptions.Image = CType(resources.GetObject("Btnsave.ImageOptions.Image"), System.Drawing.Image)
        Me.Btnsave.Location = New System.Drawing.Point(431, 3)
        Me.Btnsave.LookAndFeel.SkinMaskColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.Btnsave.LookAndFeel.SkinMaskColor2 = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.Btnsave.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.Btnsave.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Btnsave.Name = "Btnsave"
        Me.Btnsave.Size = New System.Drawing.Size(88, 21)
        Me.Btnsave.TabIndex = 359
        Me.Btnsave.Text = "&Save"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(-4, 3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(109, 19)
        Me.Label6.TabIndex = 358
        Me.Label6.Text = "Report Format"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbRpt
        '
        Me.CmbRpt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbRpt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbRpt.FormattingEnabled = True
        Me.CmbRpt.Location = New System.Drawing.Point(147, 4)
        Me.CmbRpt.Name = "CmbRpt"
        Me.CmbRpt.Size = New System.Drawing.Size(279, 21)
        Me.CmbRpt.TabIndex = 357
        Me.CmbRpt.TabStop = False
        '
        'OutNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.MidnightBlue
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(1279, 487)
        Me.Controls.Add(Me.PnlBottom)
        Me.Controls.Add(Me.ChkDt)
        Me.Controls.Add(Me.DtpChdt)
        Me.Controls.Add(Me.FraSel)
        Me.Controls.Add(Me.BtnBrsearch)
        Me.Controls.Add(Me.lblbr)
        Me.Controls.Add(Me.ChkMaster)
        Me.Controls.Add(Me.BtnStatement)
        Me.Controls.Add(Me.LblGc)
        Me.Controls.Add(Me.TxtGc)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.LblRep)
        Me.Controls.Add(Me.TxtRep)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.OptLed)
        Me.Controls.Add(Me.OptBill)
        Me.Controls.Add(Me.ChkUnadj)
        Me.Controls.Add(Me.Txtnod)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LblAcnm)
        Me.Controls.Add(Me.TxtCode)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CmbExport)
        Me.Controls.Add(Me.CmbView)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.LblBc)
        Me.Controls.Add(Me.txtBc)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.MskDtt)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "OutNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Outstanding"
        CType(Me.SchView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LedView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CardView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraSel.ResumeLayout(False)
        Me.FraSel.PerformLayout()
        Me.PnlBottom.ResumeLayout(False)
        Me.PnlBottom.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DbService1 As allaNia.DBService.DBService
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents CardView2 As DevExpress.XtraGrid.Views.Card.CardView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LblBc As System.Windows.Forms.Label
    Friend WithEvents txtBc As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MskDtt As System.Windows.Forms.DateTimePicker
    Friend WithEvents CmbView As System.Windows.Forms.ComboBox
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents SchView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LedView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmbExport As System.Windows.Forms.ComboBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PrintingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents LblAcnm As System.Windows.Forms.Label
    Friend WithEvents TxtCode As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents OptLed As System.Windows.Forms.RadioButton
    Friend WithEvents OptBill As System.Windows.Forms.RadioButton
    Friend WithEvents ChkUnadj As System.Windows.Forms.CheckBox
    Friend WithEvents Txtnod As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LblRep As System.Windows.Forms.Label
    Friend WithEvents TxtRep As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LblGc As System.Windows.Forms.Label
    Friend WithEvents TxtGc As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents BtnStatement As System.Windows.Forms.Button
    Friend WithEvents ChkMaster As System.Windows.Forms.CheckBox
    Friend WithEvents BtnBrsearch As System.Windows.Forms.Button
    Friend WithEvents lblbr As System.Windows.Forms.Label
    Friend WithEvents FraSel As System.Windows.Forms.GroupBox
    Friend WithEvents BtnDone As System.Windows.Forms.Button
    Friend WithEvents ChkSel As System.Windows.Forms.CheckBox
    Friend WithEvents ListCom As System.Windows.Forms.ListView
    Friend WithEvents Nm As System.Windows.Forms.ColumnHeader
    Friend WithEvents Code As System.Windows.Forms.ColumnHeader
    Friend WithEvents LblStock As System.Windows.Forms.Label
    Friend WithEvents DtpChdt As System.Windows.Forms.DateTimePicker
    Friend WithEvents ChkDt As System.Windows.Forms.CheckBox
    Friend WithEvents PnlBottom As System.Windows.Forms.Panel
    Friend WithEvents BtnMail As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Btnsave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label6 As Label
    Friend WithEvents CmbRpt As ComboBox
End Class
End Namespace
