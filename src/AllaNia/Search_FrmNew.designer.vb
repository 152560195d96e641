Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Search_FrmNew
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
        Me.LedView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.DgvSearch = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.CardView2 = New DevExpress.XtraGrid.Views.Card.CardView()
        Me.TxtSearch = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        CType(Me.LedView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CardView2, System.ComponentModel.ISupportInitialize).BeginInit()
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
        GridLevelNode1.LevelTemplate = Me.LedView
        GridLevelNode1.RelationName = "Level3"
        Me.GridControl1.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me.GridControl1.Location = New System.Drawing.Point(11, 33)
        Me.GridControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GridControl1.MainView = Me.DgvSearch
        Me.GridControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(1166, 426)
        Me.GridControl1.TabIndex = 79
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.DgvSearch, Me.CardView2, Me.LedView})
        '
        'DgvSearch
        '
        Me.DgvSearch.Appearance.EvenRow.BackColor = System.Drawing.Color.Honeydew
        Me.DgvSearch.Appearance.EvenRow.Options.UseBackColor = True
        Me.DgvSearch.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DgvSearch.Appearance.FocusedCell.Options.UseBackColor = True
        Me.DgvSearch.Appearance.FocusedRow.BackColor = System.Drawing.Color.LightGreen
        Me.DgvSearch.Appearance.FocusedRow.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DgvSearch.Appearance.FooterPanel.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.DgvSearch.Appearance.FooterPanel.Options.UseFont = True
        Me.DgvSearch.Appearance.GroupFooter.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.DgvSearch.Appearance.GroupFooter.Options.UseFont = True
        Me.DgvSearch.Appearance.GroupPanel.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.DgvSearch.Appearance.GroupPanel.Options.UseFont = True
        Me.DgvSearch.Appearance.GroupRow.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.DgvSearch.Appearance.GroupRow.Options.UseFont = True
        Me.DgvSearch.Appearance.HeaderPanel.BackColor = System.Drawing.Color.SteelBlue
        Me.DgvSearch.Appearance.HeaderPanel.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.DgvSearch.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.DgvSearch.Appearance.HeaderPanel.Options.UseFont = True
        Me.DgvSearch.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.DgvSearch.Appearance.Row.Options.UseFont = True
        Me.DgvSearch.Appearance.SelectedRow.BackColor = System.Drawing.Color.LightGreen
        Me.DgvSearch.Appearance.SelectedRow.Options.UseBackColor = True
        Me.DgvSearch.DetailHeight = 227
        Me.DgvSearch.FixedLineWidth = 1
        Me.DgvSearch.GridControl = Me.GridControl1
        Me.DgvSearch.Name = "DgvSearch"
        Me.DgvSearch.OptionsBehavior.Editable = False
        Me.DgvSearch.OptionsBehavior.ReadOnly = True
        Me.DgvSearch.OptionsMenu.ShowConditionalFormattingItem = True
        Me.DgvSearch.OptionsMenu.ShowFooterItem = True
        Me.DgvSearch.OptionsMenu.ShowGroupSummaryEditorItem = True
        Me.DgvSearch.OptionsSelection.MultiSelect = True
        Me.DgvSearch.OptionsView.EnableAppearanceEvenRow = True
        Me.DgvSearch.OptionsView.ShowFooter = True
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
        'TxtSearch
        '
        Me.TxtSearch.Enabled = False
        Me.TxtSearch.Location = New System.Drawing.Point(124, 6)
        Me.TxtSearch.Name = "TxtSearch"
        Me.TxtSearch.Size = New System.Drawing.Size(928, 20)
        Me.TxtSearch.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.SteelBlue
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(8, 461)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1175, 19)
        Me.Label1.TabIndex = 74
        Me.Label1.Text = "Double Click or Press Enter to select"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(12, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(106, 20)
        Me.Label4.TabIndex = 78
        Me.Label4.Text = "Search with"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Search_FrmNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(1193, 489)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtSearch)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Search_FrmNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SEARCH"
        CType(Me.LedView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CardView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TxtSearch As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents LedView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents DgvSearch As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents CardView2 As DevExpress.XtraGrid.Views.Card.CardView
End Class
End Namespace
