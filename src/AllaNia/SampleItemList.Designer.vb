Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SampleItemList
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
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim GridLevelNode2 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SampleItemList))
        Me.CardView1 = New DevExpress.XtraGrid.Views.Card.CardView()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.LayoutView1 = New DevExpress.XtraGrid.Views.Layout.LayoutView()
        Me.LayoutViewCard1 = New DevExpress.XtraGrid.Views.Layout.LayoutViewCard()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.CardView2 = New DevExpress.XtraGrid.Views.Card.CardView()
        Me.PnlMenuBar = New System.Windows.Forms.Panel()
        Me.BtnMClose = New System.Windows.Forms.Button()
        Me.BntMini = New System.Windows.Forms.Button()
        Me.BtnMaxi = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.FraSel = New System.Windows.Forms.GroupBox()
        Me.ChkSel = New System.Windows.Forms.CheckBox()
        Me.ListCom = New System.Windows.Forms.ListView()
        Me.Nm = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Code = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LblStock = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.OptRack = New System.Windows.Forms.RadioButton()
        Me.OptCat = New System.Windows.Forms.RadioButton()
        Me.OptGrp = New System.Windows.Forms.RadioButton()
        Me.OptCom = New System.Windows.Forms.RadioButton()
        Me.CmbFirm = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CmbView = New System.Windows.Forms.ComboBox()
        Me.CmbExport = New System.Windows.Forms.ComboBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.CardView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutViewCard1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CardView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlMenuBar.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.FraSel.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'CardView1
        '
        Me.CardView1.CardWidth = 133
        Me.CardView1.DetailHeight = 227
        Me.CardView1.FocusedCardTopFieldIndex = 0
        Me.CardView1.GridControl = Me.GridControl1
        Me.CardView1.Name = "CardView1"
        Me.CardView1.OptionsBehavior.Editable = False
        Me.CardView1.OptionsBehavior.ReadOnly = True
        '
        'GridControl1
        '
        Me.GridControl1.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(2)
        GridLevelNode1.LevelTemplate = Me.CardView1
        GridLevelNode1.RelationName = "Level1"
        GridLevelNode2.LevelTemplate = Me.LayoutView1
        GridLevelNode2.RelationName = "Level2"
        Me.GridControl1.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1, GridLevelNode2})
        Me.GridControl1.Location = New System.Drawing.Point(2, 2)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(699, 170)
        Me.GridControl1.TabIndex = 2
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.LayoutView1, Me.GridView1, Me.CardView2, Me.CardView1})
        '
        'LayoutView1
        '
        Me.LayoutView1.DetailHeight = 227
        Me.LayoutView1.GridControl = Me.GridControl1
        Me.LayoutView1.Name = "LayoutView1"
        Me.LayoutView1.OptionsBehavior.Editable = False
        Me.LayoutView1.OptionsBehavior.ReadOnly = True
        Me.LayoutView1.TemplateCard = Me.LayoutViewCard1
        '
        'LayoutViewCard1
        '
        Me.LayoutViewCard1.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.LayoutViewCard1.Name = "LayoutViewCard1"
        '
        'GridView1
        '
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
        'PnlMenuBar
        '
        Me.PnlMenuBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.PnlMenuBar.Controls.Add(Me.BtnMClose)
        Me.PnlMenuBar.Controls.Add(Me.BntMini)
        Me.PnlMenuBar.Controls.Add(Me.BtnMaxi)
        Me.PnlMenuBar.Location = New System.Drawing.Point(1, 1)
        Me.PnlMenuBar.Name = "PnlMenuBar"
        Me.PnlMenuBar.Size = New System.Drawing.Size(912, 23)
        Me.PnlMenuBar.TabIndex = 41
        '
        'BtnMClose
        '
        Me.BtnMClose.BackColor = System.Drawing.Color.Transparent
        Me.BtnMClose.BackgroundImage = CType(resources.GetObject("BtnMClose.BackgroundImage"), System.Drawing.Image)
        Me.BtnMClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnMClose.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.BtnMClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Red
        Me.BtnMClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.BtnMClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnMClose.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMClose.ForeColor = System.Drawing.Color.White
        Me.BtnMClose.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnMClose.Location = New System.Drawing.Point(65, 4)
        Me.BtnMClose.Name = "BtnMClose"
        Me.BtnMClose.Size = New System.Drawing.Size(23, 16)
        Me.BtnMClose.TabIndex = 41
        Me.BtnMClose.TabStop = False
        Me.BtnMClose.UseVisualStyleBackColor = False
        '
        'BntMini
        '
        Me.BntMini.BackColor = System.Drawing.Color.Transparent
        Me.BntMini.BackgroundImage = CType(resources.GetObject("BntMini.BackgroundImage"), System.Drawing.Image)
        Me.BntMini.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BntMini.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.BntMini.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.BntMini.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.BntMini.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BntMini.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BntMini.ForeColor = System.Drawing.Color.White
        Me.BntMini.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BntMini.Location = New System.Drawing.Point(8, 4)
        Me.BntMini.Name = "BntMini"
        Me.BntMini.Size = New System.Drawing.Size(21, 14)
        Me.BntMini.TabIndex = 43
        Me.BntMini.TabStop = False
        Me.BntMini.UseVisualStyleBackColor = False
        '
        'BtnMaxi
        '
        Me.BtnMaxi.BackColor = System.Drawing.Color.Transparent
        Me.BtnMaxi.BackgroundImage = CType(resources.GetObject("BtnMaxi.BackgroundImage"), System.Drawing.Image)
        Me.BtnMaxi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnMaxi.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.BtnMaxi.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.BtnMaxi.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.BtnMaxi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnMaxi.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMaxi.ForeColor = System.Drawing.Color.White
        Me.BtnMaxi.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.BtnMaxi.Location = New System.Drawing.Point(36, 4)
        Me.BtnMaxi.Name = "BtnMaxi"
        Me.BtnMaxi.Size = New System.Drawing.Size(22, 14)
        Me.BtnMaxi.TabIndex = 42
        Me.BtnMaxi.TabStop = False
        Me.BtnMaxi.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(13, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 14)
        Me.Label2.TabIndex = 102
        Me.Label2.Text = "Item List"
        '
        'BtnOk
        '
        Me.BtnOk.BackColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BtnOk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnOk.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BtnOk.FlatAppearance.MouseDownBackColor = System.Drawing.Color.OliveDrab
        Me.BtnOk.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Teal
        Me.BtnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnOk.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOk.ForeColor = System.Drawing.Color.White
        Me.BtnOk.Image = CType(resources.GetObject("BtnOk.Image"), System.Drawing.Image)
        Me.BtnOk.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnOk.Location = New System.Drawing.Point(1069, 34)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(61, 31)
        Me.BtnOk.TabIndex = 195
        Me.BtnOk.Text = "Show"
        Me.BtnOk.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnOk.UseVisualStyleBackColor = False
        '
        'BtnClose
        '
        Me.BtnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.BtnClose.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BtnClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.ForeColor = System.Drawing.Color.White
        Me.BtnClose.Image = CType(resources.GetObject("BtnClose.Image"), System.Drawing.Image)
        Me.BtnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnClose.Location = New System.Drawing.Point(1203, 34)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(61, 31)
        Me.BtnClose.TabIndex = 196
        Me.BtnClose.Text = "Close"
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnClose.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.GridControl1)
        Me.Panel1.Location = New System.Drawing.Point(16, 76)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(905, 546)
        Me.Panel1.TabIndex = 195
        '
        'FraSel
        '
        Me.FraSel.BackColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.FraSel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FraSel.Controls.Add(Me.ChkSel)
        Me.FraSel.Controls.Add(Me.ListCom)
        Me.FraSel.Controls.Add(Me.LblStock)
        Me.FraSel.Location = New System.Drawing.Point(18, 74)
        Me.FraSel.Margin = New System.Windows.Forms.Padding(2)
        Me.FraSel.Name = "FraSel"
        Me.FraSel.Padding = New System.Windows.Forms.Padding(2)
        Me.FraSel.Size = New System.Drawing.Size(372, 418)
        Me.FraSel.TabIndex = 269
        Me.FraSel.TabStop = False
        Me.FraSel.Visible = False
        '
        'ChkSel
        '
        Me.ChkSel.AutoSize = True
        Me.ChkSel.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkSel.ForeColor = System.Drawing.Color.White
        Me.ChkSel.Location = New System.Drawing.Point(107, 393)
        Me.ChkSel.Margin = New System.Windows.Forms.Padding(2)
        Me.ChkSel.Name = "ChkSel"
        Me.ChkSel.Size = New System.Drawing.Size(87, 23)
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
        Me.ListCom.Location = New System.Drawing.Point(4, 2)
        Me.ListCom.Margin = New System.Windows.Forms.Padding(2)
        Me.ListCom.Name = "ListCom"
        Me.ListCom.Size = New System.Drawing.Size(362, 387)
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
        Me.LblStock.Location = New System.Drawing.Point(83, 120)
        Me.LblStock.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblStock.Name = "LblStock"
        Me.LblStock.Size = New System.Drawing.Size(2, 21)
        Me.LblStock.TabIndex = 100
        Me.LblStock.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.OptRack)
        Me.GroupBox3.Controls.Add(Me.OptCat)
        Me.GroupBox3.Controls.Add(Me.OptGrp)
        Me.GroupBox3.Controls.Add(Me.OptCom)
        Me.GroupBox3.Location = New System.Drawing.Point(335, 31)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(421, 33)
        Me.GroupBox3.TabIndex = 342
        Me.GroupBox3.TabStop = False
        '
        'OptRack
        '
        Me.OptRack.AutoSize = True
        Me.OptRack.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OptRack.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptRack.ForeColor = System.Drawing.Color.White
        Me.OptRack.Location = New System.Drawing.Point(335, 10)
        Me.OptRack.Name = "OptRack"
        Me.OptRack.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.OptRack.Size = New System.Drawing.Size(78, 17)
        Me.OptRack.TabIndex = 343
        Me.OptRack.Text = "Rackwise"
        Me.OptRack.UseVisualStyleBackColor = True
        '
        'OptCat
        '
        Me.OptCat.AutoSize = True
        Me.OptCat.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OptCat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptCat.ForeColor = System.Drawing.Color.White
        Me.OptCat.Location = New System.Drawing.Point(224, 10)
        Me.OptCat.Name = "OptCat"
        Me.OptCat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.OptCat.Size = New System.Drawing.Size(107, 17)
        Me.OptCat.TabIndex = 342
        Me.OptCat.Text = "Category Wise"
        Me.OptCat.UseVisualStyleBackColor = True
        '
        'OptGrp
        '
        Me.OptGrp.AutoSize = True
        Me.OptGrp.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OptGrp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptGrp.ForeColor = System.Drawing.Color.White
        Me.OptGrp.Location = New System.Drawing.Point(101, 10)
        Me.OptGrp.Name = "OptGrp"
        Me.OptGrp.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.OptGrp.Size = New System.Drawing.Size(117, 17)
        Me.OptGrp.TabIndex = 341
        Me.OptGrp.Text = "Group Com Wise"
        Me.OptGrp.UseVisualStyleBackColor = True
        '
        'OptCom
        '
        Me.OptCom.AutoSize = True
        Me.OptCom.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OptCom.Checked = True
        Me.OptCom.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptCom.ForeColor = System.Drawing.Color.White
        Me.OptCom.Location = New System.Drawing.Point(5, 10)
        Me.OptCom.Name = "OptCom"
        Me.OptCom.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.OptCom.Size = New System.Drawing.Size(90, 17)
        Me.OptCom.TabIndex = 340
        Me.OptCom.TabStop = True
        Me.OptCom.Text = "Comp. Wise"
        Me.OptCom.UseVisualStyleBackColor = True
        '
        'CmbFirm
        '
        Me.CmbFirm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFirm.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbFirm.FormattingEnabled = True
        Me.CmbFirm.Location = New System.Drawing.Point(100, 40)
        Me.CmbFirm.Name = "CmbFirm"
        Me.CmbFirm.Size = New System.Drawing.Size(231, 21)
        Me.CmbFirm.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(1136, 34)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(61, 31)
        Me.Button1.TabIndex = 343
        Me.Button1.Text = "Print"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = False
        '
        'CmbView
        '
        Me.CmbView.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbView.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbView.FormattingEnabled = True
        Me.CmbView.Items.AddRange(New Object() {"Grid View", "Card View", "Layout View"})
        Me.CmbView.Location = New System.Drawing.Point(760, 41)
        Me.CmbView.Name = "CmbView"
        Me.CmbView.Size = New System.Drawing.Size(131, 21)
        Me.CmbView.TabIndex = 344
        '
        'CmbExport
        '
        Me.CmbExport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbExport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbExport.FormattingEnabled = True
        Me.CmbExport.Items.AddRange(New Object() {"Excel(XLSX)", "Excel(XlS)", "PDF", "Docs", "HTML", "CSV", "Rtf", "Mht", "Text"})
        Me.CmbExport.Location = New System.Drawing.Point(947, 42)
        Me.CmbExport.Name = "CmbExport"
        Me.CmbExport.Size = New System.Drawing.Size(103, 21)
        Me.CmbExport.TabIndex = 345
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(895, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 14)
        Me.Label1.TabIndex = 346
        Me.Label1.Text = "Export"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'SampleItemList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(1266, 512)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CmbExport)
        Me.Controls.Add(Me.CmbView)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.CmbFirm)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.FraSel)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PnlMenuBar)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "SampleItemList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Item List"
        CType(Me.CardView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutViewCard1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CardView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlMenuBar.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.FraSel.ResumeLayout(False)
        Me.FraSel.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PnlMenuBar As System.Windows.Forms.Panel
    Friend WithEvents BtnMClose As System.Windows.Forms.Button
    Friend WithEvents BtnMaxi As System.Windows.Forms.Button
    Friend WithEvents BntMini As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents FraSel As System.Windows.Forms.GroupBox
    Friend WithEvents ChkSel As System.Windows.Forms.CheckBox
    Friend WithEvents ListCom As System.Windows.Forms.ListView
    Friend WithEvents Nm As System.Windows.Forms.ColumnHeader
    Friend WithEvents Code As System.Windows.Forms.ColumnHeader
    Friend WithEvents LblStock As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents OptCat As System.Windows.Forms.RadioButton
    Friend WithEvents OptGrp As System.Windows.Forms.RadioButton
    Friend WithEvents OptCom As System.Windows.Forms.RadioButton
    Friend WithEvents CmbFirm As System.Windows.Forms.ComboBox
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CmbView As System.Windows.Forms.ComboBox
    Friend WithEvents CardView2 As DevExpress.XtraGrid.Views.Card.CardView
    Friend WithEvents CardView1 As DevExpress.XtraGrid.Views.Card.CardView
    Friend WithEvents LayoutView1 As DevExpress.XtraGrid.Views.Layout.LayoutView
    Friend WithEvents LayoutViewCard1 As DevExpress.XtraGrid.Views.Layout.LayoutViewCard
    Friend WithEvents CmbExport As System.Windows.Forms.ComboBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents OptRack As System.Windows.Forms.RadioButton
End Class
End Namespace
