Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ChequeRtn
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim LevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChequeRtn))
        Me.LedView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.CardView2 = New DevExpress.XtraGrid.Views.Card.CardView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LblBr = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.LblBc = New System.Windows.Forms.TextBox()
        Me.BtnDown = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnUp = New DevExpress.XtraEditors.SimpleButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Txtchquetyp = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtChqvn = New System.Windows.Forms.TextBox()
        Me.TxtBc = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LblEnteredy = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Lblerror = New System.Windows.Forms.Label()
        Me.Txtvouno = New System.Windows.Forms.TextBox()
        Me.TxtAmt = New System.Windows.Forms.TextBox()
        Me.LblCustName = New System.Windows.Forms.TextBox()
        Me.DtpChdt = New System.Windows.Forms.DateTimePicker()
        Me.DtpDate = New System.Windows.Forms.DateTimePicker()
        Me.LblCaBank = New System.Windows.Forms.TextBox()
        Me.TxtRc = New System.Windows.Forms.TextBox()
        Me.BtnSuppSearch = New System.Windows.Forms.Button()
        Me.BtnCustSearch = New System.Windows.Forms.Button()
        Me.BtnCmpSearch = New System.Windows.Forms.Button()
        Me.TxtCustCode = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtCaBank = New System.Windows.Forms.TextBox()
        Me.TxtCheno = New System.Windows.Forms.TextBox()
        Me.label334 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.LblRc = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PnlBottom = New System.Windows.Forms.Panel()
        Me.BtnExit = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnClear = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnPrint = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.BtnCrNote = New DevExpress.XtraEditors.SimpleButton()
        Me.PnlHeader = New System.Windows.Forms.Panel()
        Me.TXTPC = New System.Windows.Forms.Label()
        Me.LblPicklist = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblWarning = New System.Windows.Forms.Label()
        CType(Me.LedView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CardView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.PnlBottom.SuspendLayout()
        Me.PnlHeader.SuspendLayout()
        Me.SuspendLayout()
        '
        'LedView
        '
        Me.LedView.Appearance.EvenRow.BackColor = System.Drawing.Color.LightCyan
        Me.LedView.Appearance.EvenRow.Options.UseBackColor = True
        Me.LedView.Appearance.FooterPanel.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.LedView.Appearance.FooterPanel.Options.UseFont = True
        Me.LedView.Appearance.GroupFooter.BackColor = System.Drawing.Color.LightCyan
        Me.LedView.Appearance.GroupFooter.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.LedView.Appearance.GroupFooter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LedView.Appearance.GroupFooter.Options.UseBackColor = True
        Me.LedView.Appearance.GroupFooter.Options.UseFont = True
        Me.LedView.Appearance.GroupFooter.Options.UseForeColor = True
        Me.LedView.Appearance.GroupPanel.BackColor = System.Drawing.Color.LightCyan
        Me.LedView.Appearance.GroupPanel.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.LedView.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LedView.Appearance.GroupPanel.Options.UseBackColor = True
        Me.LedView.Appearance.GroupPanel.Options.UseFont = True
        Me.LedView.Appearance.GroupPanel.Options.UseForeColor = True
        Me.LedView.Appearance.GroupRow.BackColor = System.Drawing.Color.LightCyan
        Me.LedView.Appearance.GroupRow.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.LedView.Appearance.GroupRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LedView.Appearance.GroupRow.Options.UseBackColor = True
        Me.LedView.Appearance.GroupRow.Options.UseFont = True
        Me.LedView.Appearance.GroupRow.Options.UseForeColor = True
        Me.LedView.AppearancePrint.FooterPanel.BackColor = System.Drawing.Color.LightCyan
        Me.LedView.AppearancePrint.FooterPanel.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.LedView.AppearancePrint.FooterPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LedView.AppearancePrint.FooterPanel.Options.UseBackColor = True
        Me.LedView.AppearancePrint.FooterPanel.Options.UseFont = True
        Me.LedView.AppearancePrint.FooterPanel.Options.UseForeColor = True
        Me.LedView.AppearancePrint.GroupFooter.BackColor = System.Drawing.Color.PaleTurquoise
        Me.LedView.AppearancePrint.GroupFooter.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.LedView.AppearancePrint.GroupFooter.ForeColor = System.Drawing.Color.Navy
        Me.LedView.AppearancePrint.GroupFooter.Options.UseBackColor = True
        Me.LedView.AppearancePrint.GroupFooter.Options.UseFont = True
        Me.LedView.AppearancePrint.GroupFooter.Options.UseForeColor = True
        Me.LedView.DetailHeight = 227
        Me.LedView.FixedLineWidth = 1
        Me.LedView.GridControl = Me.GridControl1
        Me.LedView.Name = "LedView"
        Me.LedView.OptionsBehavior.Editable = False
        '
        'GridControl1
        '
        Me.GridControl1.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(2)
        LevelNode1.LevelTemplate = Me.LedView
        LevelNode1.RelationName = "Level3"
        Me.GridControl1.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {LevelNode1})
        Me.GridControl1.Location = New System.Drawing.Point(9, 173)
        Me.GridControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(1040, 205)
        Me.GridControl1.TabIndex = 6
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1, Me.CardView2, Me.LedView})
        '
        'GridView1
        '
        Me.GridView1.Appearance.EvenRow.BackColor = System.Drawing.Color.Honeydew
        Me.GridView1.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridView1.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GridView1.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridView1.Appearance.FocusedRow.BackColor = System.Drawing.Color.LightGreen
        Me.GridView1.Appearance.FocusedRow.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GridView1.Appearance.FooterPanel.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.GridView1.Appearance.FooterPanel.Options.UseFont = True
        Me.GridView1.Appearance.GroupFooter.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.GridView1.Appearance.GroupFooter.Options.UseFont = True
        Me.GridView1.Appearance.GroupPanel.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.GridView1.Appearance.GroupPanel.Options.UseFont = True
        Me.GridView1.Appearance.GroupRow.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.GridView1.Appearance.GroupRow.Options.UseFont = True
        Me.GridView1.Appearance.HeaderPanel.BackColor = System.Drawing.Color.SteelBlue
        Me.GridView1.Appearance.HeaderPanel.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.GridView1.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridView1.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView1.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridView1.Appearance.Row.Options.UseFont = True
        Me.GridView1.Appearance.SelectedRow.BackColor = System.Drawing.Color.LightGreen
        Me.GridView1.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridView1.DetailHeight = 227
        Me.GridView1.FixedLineWidth = 1
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsBehavior.ReadOnly = True
        Me.GridView1.OptionsMenu.ShowConditionalFormattingItem = True
        Me.GridView1.OptionsMenu.ShowFooterItem = True
        Me.GridView1.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.GridView1.OptionsSelection.MultiSelect = True
        Me.GridView1.OptionsView.EnableAppearanceEvenRow = True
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
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.LblBr)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.LblBc)
        Me.Panel1.Controls.Add(Me.BtnDown)
        Me.Panel1.Controls.Add(Me.BtnUp)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Txtchquetyp)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.TxtChqvn)
        Me.Panel1.Controls.Add(Me.GridControl1)
        Me.Panel1.Controls.Add(Me.TxtBc)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.LblEnteredy)
        Me.Panel1.Controls.Add(Me.Label55)
        Me.Panel1.Controls.Add(Me.Lblerror)
        Me.Panel1.Controls.Add(Me.Txtvouno)
        Me.Panel1.Controls.Add(Me.TxtAmt)
        Me.Panel1.Controls.Add(Me.LblCustName)
        Me.Panel1.Controls.Add(Me.DtpChdt)
        Me.Panel1.Controls.Add(Me.DtpDate)
        Me.Panel1.Controls.Add(Me.LblCaBank)
        Me.Panel1.Controls.Add(Me.TxtRc)
        Me.Panel1.Controls.Add(Me.BtnSuppSearch)
        Me.Panel1.Controls.Add(Me.BtnCustSearch)
        Me.Panel1.Controls.Add(Me.BtnCmpSearch)
        Me.Panel1.Controls.Add(Me.TxtCustCode)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.TxtCaBank)
        Me.Panel1.Controls.Add(Me.TxtCheno)
        Me.Panel1.Controls.Add(Me.label334)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.LblRc)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.PnlBottom)
        Me.Panel1.Location = New System.Drawing.Point(6, 42)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1350, 561)
        Me.Panel1.TabIndex = 198
        '
        'LblBr
        '
        Me.LblBr.AutoSize = True
        Me.LblBr.BackColor = System.Drawing.Color.White
        Me.LblBr.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBr.ForeColor = System.Drawing.Color.Black
        Me.LblBr.Location = New System.Drawing.Point(203, 13)
        Me.LblBr.Name = "LblBr"
        Me.LblBr.Size = New System.Drawing.Size(50, 17)
        Me.LblBr.TabIndex = 377
        Me.LblBr.Text = "Branch"
        Me.LblBr.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TextBox1.Location = New System.Drawing.Point(259, 10)
        Me.TextBox1.MaxLength = 3
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(95, 23)
        Me.TextBox1.TabIndex = 2
        Me.TextBox1.TabStop = False
        Me.TextBox1.Visible = False
        '
        'LblBc
        '
        Me.LblBc.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblBc.Location = New System.Drawing.Point(360, 10)
        Me.LblBc.Name = "LblBc"
        Me.LblBc.ReadOnly = True
        Me.LblBc.Size = New System.Drawing.Size(244, 23)
        Me.LblBc.TabIndex = 376
        Me.LblBc.TabStop = False
        Me.LblBc.Visible = False
        '
        'BtnDown
        '
        Me.BtnDown.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDown.Appearance.Options.UseFont = True
        Me.BtnDown.ImageOptions.Image = CType(resources.GetObject("BtnDown.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnDown.Location = New System.Drawing.Point(175, 32)
        Me.BtnDown.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.BtnDown.Name = "BtnDown"
        Me.BtnDown.Size = New System.Drawing.Size(27, 10)
        Me.BtnDown.TabIndex = 370
        Me.BtnDown.TabStop = False
        '
        'BtnUp
        '
        Me.BtnUp.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUp.Appearance.Options.UseFont = True
        Me.BtnUp.ImageOptions.Image = CType(resources.GetObject("BtnUp.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnUp.Location = New System.Drawing.Point(174, 11)
        Me.BtnUp.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.BtnUp.Name = "BtnUp"
        Me.BtnUp.Size = New System.Drawing.Size(27, 14)
        Me.BtnUp.TabIndex = 369
        Me.BtnUp.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(873, 49)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 13)
        Me.Label7.TabIndex = 368
        Me.Label7.Text = "Chequevtyp"
        Me.Label7.Visible = False
        '
        'Txtchquetyp
        '
        Me.Txtchquetyp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtchquetyp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Txtchquetyp.Location = New System.Drawing.Point(930, 44)
        Me.Txtchquetyp.Name = "Txtchquetyp"
        Me.Txtchquetyp.Size = New System.Drawing.Size(105, 21)
        Me.Txtchquetyp.TabIndex = 367
        Me.Txtchquetyp.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(689, 53)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(84, 13)
        Me.Label6.TabIndex = 366
        Me.Label6.Text = "ChequeVouno"
        Me.Label6.Visible = False
        '
        'TxtChqvn
        '
        Me.TxtChqvn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtChqvn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtChqvn.Location = New System.Drawing.Point(746, 48)
        Me.TxtChqvn.Name = "TxtChqvn"
        Me.TxtChqvn.Size = New System.Drawing.Size(105, 21)
        Me.TxtChqvn.TabIndex = 365
        Me.TxtChqvn.Visible = False
        '
        'TxtBc
        '
        Me.TxtBc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtBc.Location = New System.Drawing.Point(382, 139)
        Me.TxtBc.Name = "TxtBc"
        Me.TxtBc.Size = New System.Drawing.Size(109, 21)
        Me.TxtBc.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(297, 142)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 13)
        Me.Label5.TabIndex = 363
        Me.Label5.Text = "Bank Charge"
        '
        'LblEnteredy
        '
        Me.LblEnteredy.BackColor = System.Drawing.Color.White
        Me.LblEnteredy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEnteredy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblEnteredy.Location = New System.Drawing.Point(856, 12)
        Me.LblEnteredy.Name = "LblEnteredy"
        Me.LblEnteredy.ReadOnly = True
        Me.LblEnteredy.Size = New System.Drawing.Size(242, 21)
        Me.LblEnteredy.TabIndex = 361
        Me.LblEnteredy.TabStop = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label55.Location = New System.Drawing.Point(8, 17)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(45, 13)
        Me.Label55.TabIndex = 360
        Me.Label55.Text = "Vou.No"
        '
        'Lblerror
        '
        Me.Lblerror.AutoSize = True
        Me.Lblerror.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblerror.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Lblerror.Location = New System.Drawing.Point(656, 274)
        Me.Lblerror.Name = "Lblerror"
        Me.Lblerror.Size = New System.Drawing.Size(49, 13)
        Me.Lblerror.TabIndex = 346
        Me.Lblerror.Text = "lblerror"
        Me.Lblerror.Visible = False
        '
        'Txtvouno
        '
        Me.Txtvouno.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtvouno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Txtvouno.Location = New System.Drawing.Point(65, 12)
        Me.Txtvouno.Name = "Txtvouno"
        Me.Txtvouno.Size = New System.Drawing.Size(105, 21)
        Me.Txtvouno.TabIndex = 1
        '
        'TxtAmt
        '
        Me.TxtAmt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAmt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtAmt.Location = New System.Drawing.Point(83, 139)
        Me.TxtAmt.Name = "TxtAmt"
        Me.TxtAmt.Size = New System.Drawing.Size(109, 21)
        Me.TxtAmt.TabIndex = 9
        '
        'LblCustName
        '
        Me.LblCustName.BackColor = System.Drawing.Color.White
        Me.LblCustName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCustName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblCustName.Location = New System.Drawing.Point(226, 79)
        Me.LblCustName.Name = "LblCustName"
        Me.LblCustName.ReadOnly = True
        Me.LblCustName.Size = New System.Drawing.Size(427, 21)
        Me.LblCustName.TabIndex = 316
        Me.LblCustName.TabStop = False
        '
        'DtpChdt
        '
        Me.DtpChdt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpChdt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpChdt.Location = New System.Drawing.Point(382, 109)
        Me.DtpChdt.Name = "DtpChdt"
        Me.DtpChdt.Size = New System.Drawing.Size(105, 21)
        Me.DtpChdt.TabIndex = 8
        '
        'DtpDate
        '
        Me.DtpDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpDate.Location = New System.Drawing.Point(655, 12)
        Me.DtpDate.Name = "DtpDate"
        Me.DtpDate.Size = New System.Drawing.Size(105, 21)
        Me.DtpDate.TabIndex = 2
        '
        'LblCaBank
        '
        Me.LblCaBank.BackColor = System.Drawing.Color.White
        Me.LblCaBank.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCaBank.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblCaBank.Location = New System.Drawing.Point(226, 46)
        Me.LblCaBank.Name = "LblCaBank"
        Me.LblCaBank.ReadOnly = True
        Me.LblCaBank.Size = New System.Drawing.Size(427, 21)
        Me.LblCaBank.TabIndex = 7
        Me.LblCaBank.TabStop = False
        '
        'TxtRc
        '
        Me.TxtRc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtRc.Location = New System.Drawing.Point(733, 78)
        Me.TxtRc.Name = "TxtRc"
        Me.TxtRc.Size = New System.Drawing.Size(65, 21)
        Me.TxtRc.TabIndex = 5
        '
        'BtnSuppSearch
        '
        Me.BtnSuppSearch.BackColor = System.Drawing.Color.Transparent
        Me.BtnSuppSearch.BackgroundImage = CType(resources.GetObject("BtnSuppSearch.BackgroundImage"), System.Drawing.Image)
        Me.BtnSuppSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnSuppSearch.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.BtnSuppSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSuppSearch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSuppSearch.ForeColor = System.Drawing.Color.White
        Me.BtnSuppSearch.Location = New System.Drawing.Point(80, 44)
        Me.BtnSuppSearch.Name = "BtnSuppSearch"
        Me.BtnSuppSearch.Size = New System.Drawing.Size(27, 25)
        Me.BtnSuppSearch.TabIndex = 271
        Me.BtnSuppSearch.TabStop = False
        Me.BtnSuppSearch.UseVisualStyleBackColor = False
        '
        'BtnCustSearch
        '
        Me.BtnCustSearch.BackColor = System.Drawing.Color.Transparent
        Me.BtnCustSearch.BackgroundImage = CType(resources.GetObject("BtnCustSearch.BackgroundImage"), System.Drawing.Image)
        Me.BtnCustSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnCustSearch.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.BtnCustSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCustSearch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCustSearch.ForeColor = System.Drawing.Color.White
        Me.BtnCustSearch.Location = New System.Drawing.Point(82, 79)
        Me.BtnCustSearch.Name = "BtnCustSearch"
        Me.BtnCustSearch.Size = New System.Drawing.Size(27, 25)
        Me.BtnCustSearch.TabIndex = 271
        Me.BtnCustSearch.TabStop = False
        Me.BtnCustSearch.UseVisualStyleBackColor = False
        '
        'BtnCmpSearch
        '
        Me.BtnCmpSearch.BackColor = System.Drawing.Color.Transparent
        Me.BtnCmpSearch.BackgroundImage = CType(resources.GetObject("BtnCmpSearch.BackgroundImage"), System.Drawing.Image)
        Me.BtnCmpSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnCmpSearch.FlatAppearance.BorderColor = System.Drawing.SystemColors.Control
        Me.BtnCmpSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCmpSearch.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCmpSearch.ForeColor = System.Drawing.Color.White
        Me.BtnCmpSearch.Location = New System.Drawing.Point(696, 76)
        Me.BtnCmpSearch.Name = "BtnCmpSearch"
        Me.BtnCmpSearch.Size = New System.Drawing.Size(27, 25)
        Me.BtnCmpSearch.TabIndex = 271
        Me.BtnCmpSearch.TabStop = False
        Me.BtnCmpSearch.UseVisualStyleBackColor = False
        '
        'TxtCustCode
        '
        Me.TxtCustCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCustCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtCustCode.Location = New System.Drawing.Point(113, 79)
        Me.TxtCustCode.Name = "TxtCustCode"
        Me.TxtCustCode.Size = New System.Drawing.Size(109, 21)
        Me.TxtCustCode.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(6, 79)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 266
        Me.Label4.Text = "Party"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(5, 52)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(66, 13)
        Me.Label21.TabIndex = 266
        Me.Label21.Text = "Bank Code"
        '
        'TxtCaBank
        '
        Me.TxtCaBank.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCaBank.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtCaBank.Location = New System.Drawing.Point(113, 46)
        Me.TxtCaBank.Name = "TxtCaBank"
        Me.TxtCaBank.Size = New System.Drawing.Size(109, 21)
        Me.TxtCaBank.TabIndex = 3
        '
        'TxtCheno
        '
        Me.TxtCheno.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCheno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TxtCheno.Location = New System.Drawing.Point(83, 107)
        Me.TxtCheno.MaxLength = 25
        Me.TxtCheno.Name = "TxtCheno"
        Me.TxtCheno.Size = New System.Drawing.Size(105, 21)
        Me.TxtCheno.TabIndex = 7
        '
        'label334
        '
        Me.label334.AutoSize = True
        Me.label334.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label334.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.label334.Location = New System.Drawing.Point(5, 142)
        Me.label334.Name = "label334"
        Me.label334.Size = New System.Drawing.Size(52, 13)
        Me.label334.TabIndex = 268
        Me.label334.Text = "Amount"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(782, 14)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(68, 13)
        Me.Label10.TabIndex = 268
        Me.Label10.Text = "Entered By"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(297, 112)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 13)
        Me.Label8.TabIndex = 268
        Me.Label8.Text = "Cheque Date"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(5, 109)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 268
        Me.Label1.Text = "Cheque No."
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(611, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(34, 13)
        Me.Label20.TabIndex = 268
        Me.Label20.Text = "Date"
        '
        'LblRc
        '
        Me.LblRc.BackColor = System.Drawing.Color.White
        Me.LblRc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblRc.Location = New System.Drawing.Point(807, 78)
        Me.LblRc.Name = "LblRc"
        Me.LblRc.ReadOnly = True
        Me.LblRc.Size = New System.Drawing.Size(242, 21)
        Me.LblRc.TabIndex = 5
        Me.LblRc.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(658, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 270
        Me.Label3.Text = "Rep"
        '
        'PnlBottom
        '
        Me.PnlBottom.Controls.Add(Me.BtnExit)
        Me.PnlBottom.Controls.Add(Me.BtnClear)
        Me.PnlBottom.Controls.Add(Me.BtnPrint)
        Me.PnlBottom.Controls.Add(Me.BtnSave)
        Me.PnlBottom.Controls.Add(Me.BtnCrNote)
        Me.PnlBottom.Location = New System.Drawing.Point(6, 506)
        Me.PnlBottom.Name = "PnlBottom"
        Me.PnlBottom.Size = New System.Drawing.Size(1329, 47)
        Me.PnlBottom.TabIndex = 359
        '
        'BtnExit
        '
        Me.BtnExit.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnExit.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtnExit.Appearance.ForeColor = System.Drawing.Color.White
        Me.BtnExit.Appearance.Options.UseBackColor = True
        Me.BtnExit.Appearance.Options.UseFont = True
        Me.BtnExit.Appearance.Options.UseForeColor = True
        Me.BtnExit.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnExit.AppearanceDisabled.Options.UseBackColor = True
        Me.BtnExit.AppearanceHovered.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnExit.AppearanceHovered.Options.UseBackColor = True
        Me.BtnExit.ImageOptions.Image = CType(resources.GetObject("BtnExit.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnExit.Location = New System.Drawing.Point(237, 3)
        Me.BtnExit.LookAndFeel.SkinMaskColor = System.Drawing.Color.SteelBlue
        Me.BtnExit.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.BtnExit.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(98, 39)
        Me.BtnExit.TabIndex = 405
        Me.BtnExit.Text = "Exit"
        '
        'BtnClear
        '
        Me.BtnClear.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnClear.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtnClear.Appearance.ForeColor = System.Drawing.Color.White
        Me.BtnClear.Appearance.Options.UseBackColor = True
        Me.BtnClear.Appearance.Options.UseFont = True
        Me.BtnClear.Appearance.Options.UseForeColor = True
        Me.BtnClear.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnClear.AppearanceDisabled.Options.UseBackColor = True
        Me.BtnClear.AppearanceHovered.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnClear.AppearanceHovered.Options.UseBackColor = True
        Me.BtnClear.ImageOptions.Image = CType(resources.GetObject("BtnClear.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnClear.Location = New System.Drawing.Point(133, 2)
        Me.BtnClear.LookAndFeel.SkinMaskColor = System.Drawing.Color.SteelBlue
        Me.BtnClear.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.BtnClear.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(98, 39)
        Me.BtnClear.TabIndex = 402
        Me.BtnClear.Text = "Clear"
        '
        'BtnPrint
        '
        Me.BtnPrint.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnPrint.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtnPrint.Appearance.ForeColor = System.Drawing.Color.White
        Me.BtnPrint.Appearance.Options.UseBackColor = True
        Me.BtnPrint.Appearance.Options.UseFont = True
        Me.BtnPrint.Appearance.Options.UseForeColor = True
        Me.BtnPrint.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnPrint.AppearanceDisabled.Options.UseBackColor = True
        Me.BtnPrint.AppearanceHovered.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnPrint.AppearanceHovered.Options.UseBackColor = True
        Me.BtnPrint.ImageOptions.Image = CType(resources.GetObject("BtnPrint.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnPrint.Location = New System.Drawing.Point(548, 3)
        Me.BtnPrint.LookAndFeel.SkinMaskColor = System.Drawing.Color.SteelBlue
        Me.BtnPrint.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.BtnPrint.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(98, 39)
        Me.BtnPrint.TabIndex = 401
        Me.BtnPrint.Text = "Print"
        Me.BtnPrint.Visible = False
        '
        'BtnSave
        '
        Me.BtnSave.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnSave.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSave.Appearance.ForeColor = System.Drawing.Color.White
        Me.BtnSave.Appearance.Options.UseBackColor = True
        Me.BtnSave.Appearance.Options.UseFont = True
        Me.BtnSave.Appearance.Options.UseForeColor = True
        Me.BtnSave.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnSave.AppearanceDisabled.Options.UseBackColor = True
        Me.BtnSave.AppearanceHovered.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnSave.AppearanceHovered.Options.UseBackColor = True
        Me.BtnSave.ImageOptions.Image = CType(resources.GetObject("BtnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnSave.Location = New System.Drawing.Point(29, 3)
        Me.BtnSave.LookAndFeel.SkinMaskColor = System.Drawing.Color.SteelBlue
        Me.BtnSave.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.BtnSave.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(98, 39)
        Me.BtnSave.TabIndex = 362
        Me.BtnSave.Text = "Save"
        '
        'BtnCrNote
        '
        Me.BtnCrNote.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnCrNote.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.BtnCrNote.Appearance.ForeColor = System.Drawing.Color.White
        Me.BtnCrNote.Appearance.Options.UseBackColor = True
        Me.BtnCrNote.Appearance.Options.UseFont = True
        Me.BtnCrNote.Appearance.Options.UseForeColor = True
        Me.BtnCrNote.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnCrNote.AppearanceDisabled.Options.UseBackColor = True
        Me.BtnCrNote.AppearanceHovered.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnCrNote.AppearanceHovered.Options.UseBackColor = True
        Me.BtnCrNote.ImageOptions.Image = CType(resources.GetObject("BtnCrNote.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnCrNote.Location = New System.Drawing.Point(447, 3)
        Me.BtnCrNote.LookAndFeel.SkinMaskColor = System.Drawing.Color.SteelBlue
        Me.BtnCrNote.LookAndFeel.SkinName = "DevExpress Dark Style"
        Me.BtnCrNote.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtnCrNote.Name = "BtnCrNote"
        Me.BtnCrNote.Size = New System.Drawing.Size(98, 39)
        Me.BtnCrNote.TabIndex = 400
        Me.BtnCrNote.Text = "Cr.Notes"
        Me.BtnCrNote.Visible = False
        '
        'PnlHeader
        '
        Me.PnlHeader.BackColor = System.Drawing.Color.SteelBlue
        Me.PnlHeader.Controls.Add(Me.TXTPC)
        Me.PnlHeader.Controls.Add(Me.LblPicklist)
        Me.PnlHeader.Controls.Add(Me.Label2)
        Me.PnlHeader.Controls.Add(Me.LblWarning)
        Me.PnlHeader.Location = New System.Drawing.Point(-2, 1)
        Me.PnlHeader.Name = "PnlHeader"
        Me.PnlHeader.Size = New System.Drawing.Size(1366, 40)
        Me.PnlHeader.TabIndex = 360
        '
        'TXTPC
        '
        Me.TXTPC.AutoSize = True
        Me.TXTPC.Location = New System.Drawing.Point(662, 14)
        Me.TXTPC.Name = "TXTPC"
        Me.TXTPC.Size = New System.Drawing.Size(42, 13)
        Me.TXTPC.TabIndex = 354
        Me.TXTPC.Text = "TXTPC"
        Me.TXTPC.Visible = False
        '
        'LblPicklist
        '
        Me.LblPicklist.AutoSize = True
        Me.LblPicklist.BackColor = System.Drawing.Color.Transparent
        Me.LblPicklist.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.LblPicklist.ForeColor = System.Drawing.Color.White
        Me.LblPicklist.Location = New System.Drawing.Point(468, 10)
        Me.LblPicklist.Name = "LblPicklist"
        Me.LblPicklist.Size = New System.Drawing.Size(0, 21)
        Me.LblPicklist.TabIndex = 141
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(51, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(176, 21)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Cheque Return  Entry...."
        '
        'LblWarning
        '
        Me.LblWarning.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblWarning.ForeColor = System.Drawing.Color.White
        Me.LblWarning.Location = New System.Drawing.Point(180, 11)
        Me.LblWarning.Name = "LblWarning"
        Me.LblWarning.Size = New System.Drawing.Size(950, 19)
        Me.LblWarning.TabIndex = 353
        Me.LblWarning.Text = "WAR"
        Me.LblWarning.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChequeRtn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(1363, 627)
        Me.Controls.Add(Me.PnlHeader)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "ChequeRtn"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cheque Return"
        CType(Me.LedView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CardView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PnlBottom.ResumeLayout(False)
        Me.PnlHeader.ResumeLayout(False)
        Me.PnlHeader.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Lblerror As Label
    Friend WithEvents Txtvouno As TextBox
    Friend WithEvents TxtAmt As TextBox
    Friend WithEvents LblCustName As TextBox
    Friend WithEvents DtpChdt As DateTimePicker
    Friend WithEvents DtpDate As DateTimePicker
    Friend WithEvents LblCaBank As TextBox
    Friend WithEvents TxtRc As TextBox
    Friend WithEvents BtnSuppSearch As Button
    Friend WithEvents BtnCustSearch As Button
    Friend WithEvents BtnCmpSearch As Button
    Friend WithEvents TxtCustCode As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents TxtCaBank As TextBox
    Friend WithEvents label334 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents LblRc As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TxtCheno As TextBox
    Friend WithEvents PnlBottom As Panel
    Friend WithEvents BtnExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnClear As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnCrNote As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PnlHeader As Panel
    Friend WithEvents LblPicklist As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents LblWarning As Label
    Friend WithEvents TXTPC As Label
    Friend WithEvents Label55 As Label
    Friend WithEvents LblEnteredy As TextBox
    Friend WithEvents TxtBc As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents LedView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents CardView2 As DevExpress.XtraGrid.Views.Card.CardView
    Friend WithEvents Label7 As Label
    Friend WithEvents Txtchquetyp As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TxtChqvn As TextBox
    Friend WithEvents BtnDown As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtnUp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LblBr As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents LblBc As TextBox
End Class
End Namespace
