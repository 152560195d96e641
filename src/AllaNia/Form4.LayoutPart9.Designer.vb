Namespace allaNia
Partial Class Form4
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form4))
        Dim ReduceOperation1 As DevExpress.XtraBars.Ribbon.ReduceOperation = New DevExpress.XtraBars.Ribbon.ReduceOperation()
        Me.TextBoxEditorRibbonPageCategory1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.FileRibbonPage1, Me.HomeRibbonPage2, Me.InsertRibbonPage1, Me.PageLayoutRibbonPage1, Me.TableDesignRibbonPage1, Me.TableLayoutRibbonPage1, Me.FloatingPictureToolsFormatPage1})
        '
        'FileRibbonPage1
        '
        Me.FileRibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.CommonRibbonPageGroup1})
        Me.FileRibbonPage1.Name = "FileRibbonPage1"
        Me.FileRibbonPage1.Visible = False
        '
        'CommonRibbonPageGroup1
        '
        Me.CommonRibbonPageGroup1.ItemLinks.Add(Me.UndoItem1)
        Me.CommonRibbonPageGroup1.ItemLinks.Add(Me.RedoItem1)
        Me.CommonRibbonPageGroup1.ItemLinks.Add(Me.FileOpenItem1)
        Me.CommonRibbonPageGroup1.Name = "CommonRibbonPageGroup1"
        '
        'HomeRibbonPage2
        '
        Me.HomeRibbonPage2.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.ClipboardRibbonPageGroup1, Me.FontRibbonPageGroup1, Me.ParagraphRibbonPageGroup1, Me.StylesRibbonPageGroup1, Me.EditingRibbonPageGroup1})
        Me.HomeRibbonPage2.Name = "HomeRibbonPage2"
        ReduceOperation1.Behavior = DevExpress.XtraBars.Ribbon.ReduceOperationBehavior.UntilAvailable
        ReduceOperation1.Group = Me.StylesRibbonPageGroup1
        ReduceOperation1.ItemLinkIndex = 0
        ReduceOperation1.ItemLinksCount = 0
        ReduceOperation1.Operation = DevExpress.XtraBars.Ribbon.ReduceOperationType.Gallery
        Me.HomeRibbonPage2.ReduceOperations.Add(ReduceOperation1)
        Me.HomeRibbonPage2.Visible = False
        '
        'ClipboardRibbonPageGroup1
        '
        Me.ClipboardRibbonPageGroup1.ItemLinks.Add(Me.PasteItem1)
        Me.ClipboardRibbonPageGroup1.ItemLinks.Add(Me.CutItem1)
        Me.ClipboardRibbonPageGroup1.ItemLinks.Add(Me.CopyItem1)
        Me.ClipboardRibbonPageGroup1.ItemLinks.Add(Me.PasteSpecialItem1)
        Me.ClipboardRibbonPageGroup1.Name = "ClipboardRibbonPageGroup1"
        '
        'FontRibbonPageGroup1
        '
        Me.FontRibbonPageGroup1.ItemLinks.Add(Me.BarButtonGroup1)
        Me.FontRibbonPageGroup1.ItemLinks.Add(Me.BarButtonGroup2)
        Me.FontRibbonPageGroup1.ItemLinks.Add(Me.BarButtonGroup3)
        Me.FontRibbonPageGroup1.ItemLinks.Add(Me.ChangeTextCaseItem1)
        Me.FontRibbonPageGroup1.ItemLinks.Add(Me.ClearFormattingItem1)
        Me.FontRibbonPageGroup1.Name = "FontRibbonPageGroup1"
        '
        'ParagraphRibbonPageGroup1
        '
        Me.ParagraphRibbonPageGroup1.ItemLinks.Add(Me.BarButtonGroup4)
        Me.ParagraphRibbonPageGroup1.ItemLinks.Add(Me.BarButtonGroup5)
        Me.ParagraphRibbonPageGroup1.ItemLinks.Add(Me.BarButtonGroup6)
        Me.ParagraphRibbonPageGroup1.ItemLinks.Add(Me.BarButtonGroup7)
        Me.ParagraphRibbonPageGroup1.Name = "ParagraphRibbonPageGroup1"
        '
        'EditingRibbonPageGroup1
        '
        Me.EditingRibbonPageGroup1.ItemLinks.Add(Me.FindItem1)
        Me.EditingRibbonPageGroup1.ItemLinks.Add(Me.ReplaceItem1)
        Me.EditingRibbonPageGroup1.Name = "EditingRibbonPageGroup1"
        '
        'InsertRibbonPage1
        '
        Me.InsertRibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.TablesRibbonPageGroup1, Me.IllustrationsRibbonPageGroup1, Me.LinksRibbonPageGroup1, Me.SymbolsRibbonPageGroup1})
        Me.InsertRibbonPage1.Name = "InsertRibbonPage1"
        Me.InsertRibbonPage1.Visible = False
        '
        'TablesRibbonPageGroup1
        '
        Me.TablesRibbonPageGroup1.AllowTextClipping = False
        Me.TablesRibbonPageGroup1.ItemLinks.Add(Me.InsertTableItem1)
        Me.TablesRibbonPageGroup1.Name = "TablesRibbonPageGroup1"
        '
        'IllustrationsRibbonPageGroup1
        '
        Me.IllustrationsRibbonPageGroup1.ItemLinks.Add(Me.InsertPictureItem1)
        Me.IllustrationsRibbonPageGroup1.ItemLinks.Add(Me.InsertFloatingPictureItem1)
        Me.IllustrationsRibbonPageGroup1.Name = "IllustrationsRibbonPageGroup1"
        '
        'LinksRibbonPageGroup1
        '
        Me.LinksRibbonPageGroup1.ItemLinks.Add(Me.InsertBookmarkItem1)
        Me.LinksRibbonPageGroup1.ItemLinks.Add(Me.InsertHyperlinkItem1)
        Me.LinksRibbonPageGroup1.Name = "LinksRibbonPageGroup1"
        '
        'SymbolsRibbonPageGroup1
        '
        Me.SymbolsRibbonPageGroup1.AllowTextClipping = False
        Me.SymbolsRibbonPageGroup1.ItemLinks.Add(Me.InsertSymbolItem1)
        Me.SymbolsRibbonPageGroup1.Name = "SymbolsRibbonPageGroup1"
        '
        'PageLayoutRibbonPage1
        '
        Me.PageLayoutRibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.PageBackgroundRibbonPageGroup1})
        Me.PageLayoutRibbonPage1.Name = "PageLayoutRibbonPage1"
        Me.PageLayoutRibbonPage1.Visible = False
        '
        'PageBackgroundRibbonPageGroup1
        '
        Me.PageBackgroundRibbonPageGroup1.AllowTextClipping = False
        Me.PageBackgroundRibbonPageGroup1.ItemLinks.Add(Me.ChangePageColorItem1)
        Me.PageBackgroundRibbonPageGroup1.Name = "PageBackgroundRibbonPageGroup1"
        '
        'TableDesignRibbonPage1
        '
        Me.TableDesignRibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.TableStyleOptionsRibbonPageGroup1, Me.TableStylesRibbonPageGroup1, Me.TableDrawBordersRibbonPageGroup1})
        Me.TableDesignRibbonPage1.Name = "TableDesignRibbonPage1"
        Me.TableDesignRibbonPage1.Visible = False
        '
        'TableStyleOptionsRibbonPageGroup1
        '
        Me.TableStyleOptionsRibbonPageGroup1.ItemLinks.Add(Me.ToggleFirstRowItem1)
        Me.TableStyleOptionsRibbonPageGroup1.ItemLinks.Add(Me.ToggleLastRowItem1)
        Me.TableStyleOptionsRibbonPageGroup1.ItemLinks.Add(Me.ToggleBandedRowsItem1)
        Me.TableStyleOptionsRibbonPageGroup1.ItemLinks.Add(Me.ToggleFirstColumnItem1)
        Me.TableStyleOptionsRibbonPageGroup1.ItemLinks.Add(Me.ToggleLastColumnItem1)
        Me.TableStyleOptionsRibbonPageGroup1.ItemLinks.Add(Me.ToggleBandedColumnsItem1)
        Me.TableStyleOptionsRibbonPageGroup1.Name = "TableStyleOptionsRibbonPageGroup1"
        '
        'TableStylesRibbonPageGroup1
        '
        Me.TableStylesRibbonPageGroup1.ItemLinks.Add(Me.GalleryChangeTableStyleItem1)
        Me.TableStylesRibbonPageGroup1.Name = "TableStylesRibbonPageGroup1"
        '
        'TableDrawBordersRibbonPageGroup1
        '
        Me.TableDrawBordersRibbonPageGroup1.ItemLinks.Add(Me.ChangeTableBorderLineStyleItem1)
        Me.TableDrawBordersRibbonPageGroup1.ItemLinks.Add(Me.ChangeTableBorderLineWeightItem1)
        Me.TableDrawBordersRibbonPageGroup1.ItemLinks.Add(Me.ChangeTableBorderColorItem1)
        Me.TableDrawBordersRibbonPageGroup1.ItemLinks.Add(Me.ChangeTableBordersItem1)
        Me.TableDrawBordersRibbonPageGroup1.ItemLinks.Add(Me.ChangeTableCellsShadingItem1)
        Me.TableDrawBordersRibbonPageGroup1.Name = "TableDrawBordersRibbonPageGroup1"
        '
        'TableLayoutRibbonPage1
        '
        Me.TableLayoutRibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.TableTableRibbonPageGroup1, Me.TableRowsAndColumnsRibbonPageGroup1, Me.TableMergeRibbonPageGroup1, Me.TableCellSizeRibbonPageGroup1, Me.TableAlignmentRibbonPageGroup1})
        Me.TableLayoutRibbonPage1.Name = "TableLayoutRibbonPage1"
        Me.TableLayoutRibbonPage1.Visible = False
        '
        'TableTableRibbonPageGroup1
        '
        Me.TableTableRibbonPageGroup1.ItemLinks.Add(Me.SelectTableElementsItem1)
        Me.TableTableRibbonPageGroup1.ItemLinks.Add(Me.ToggleShowTableGridLinesItem1)
        Me.TableTableRibbonPageGroup1.ItemLinks.Add(Me.ShowTablePropertiesFormItem1)
        Me.TableTableRibbonPageGroup1.Name = "TableTableRibbonPageGroup1"
        '
        'TableRowsAndColumnsRibbonPageGroup1
        '
        Me.TableRowsAndColumnsRibbonPageGroup1.ItemLinks.Add(Me.DeleteTableElementsItem1)
        Me.TableRowsAndColumnsRibbonPageGroup1.ItemLinks.Add(Me.InsertTableRowAboveItem1)
        Me.TableRowsAndColumnsRibbonPageGroup1.ItemLinks.Add(Me.InsertTableRowBelowItem1)
        Me.TableRowsAndColumnsRibbonPageGroup1.ItemLinks.Add(Me.InsertTableColumnToLeftItem1)
        Me.TableRowsAndColumnsRibbonPageGroup1.ItemLinks.Add(Me.InsertTableColumnToRightItem1)
        Me.TableRowsAndColumnsRibbonPageGroup1.Name = "TableRowsAndColumnsRibbonPageGroup1"
        '
        'TableMergeRibbonPageGroup1
        '
        Me.TableMergeRibbonPageGroup1.ItemLinks.Add(Me.MergeTableCellsItem1)
        Me.TableMergeRibbonPageGroup1.ItemLinks.Add(Me.ShowSplitTableCellsForm1)
        Me.TableMergeRibbonPageGroup1.ItemLinks.Add(Me.SplitTableItem1)
        Me.TableMergeRibbonPageGroup1.Name = "TableMergeRibbonPageGroup1"
        '
        'TableCellSizeRibbonPageGroup1
        '
        Me.TableCellSizeRibbonPageGroup1.AllowTextClipping = False
        Me.TableCellSizeRibbonPageGroup1.ItemLinks.Add(Me.ToggleTableAutoFitItem1)
        Me.TableCellSizeRibbonPageGroup1.Name = "TableCellSizeRibbonPageGroup1"
        '
        'TableAlignmentRibbonPageGroup1
        '
        Me.TableAlignmentRibbonPageGroup1.ImageOptions.Image = CType(resources.GetObject("TableAlignmentRibbonPageGroup1.ImageOptions.Image"), System.Drawing.Image)
        Me.TableAlignmentRibbonPageGroup1.ItemLinks.Add(Me.ToggleTableCellsTopLeftAlignmentItem1)
        Me.TableAlignmentRibbonPageGroup1.ItemLinks.Add(Me.ToggleTableCellsMiddleLeftAlignmentItem1)
        Me.TableAlignmentRibbonPageGroup1.ItemLinks.Add(Me.ToggleTableCellsBottomLeftAlignmentItem1)
        Me.TableAlignmentRibbonPageGroup1.ItemLinks.Add(Me.ToggleTableCellsTopCenterAlignmentItem1)
        Me.TableAlignmentRibbonPageGroup1.ItemLinks.Add(Me.ToggleTableCellsMiddleCenterAlignmentItem1)
        Me.TableAlignmentRibbonPageGroup1.ItemLinks.Add(Me.ToggleTableCellsBottomCenterAlignmentItem1)
        Me.TableAlignmentRibbonPageGroup1.ItemLinks.Add(Me.ToggleTableCellsTopRightAlignmentItem1)
        Me.TableAlignmentRibbonPageGroup1.ItemLinks.Add(Me.ToggleTableCellsMiddleRightAlignmentItem1)
        Me.TableAlignmentRibbonPageGroup1.ItemLinks.Add(Me.ToggleTableCellsBottomRightAlignmentItem1)
        Me.TableAlignmentRibbonPageGroup1.ItemLinks.Add(Me.ShowTableOptionsFormItem1)
        Me.TableAlignmentRibbonPageGroup1.Name = "TableAlignmentRibbonPageGroup1"
        '
        'FloatingPictureToolsFormatPage1
        '
        Me.FloatingPictureToolsFormatPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.FloatingPictureToolsShapeStylesPageGroup1, Me.FloatingPictureToolsArrangePageGroup1})
        Me.FloatingPictureToolsFormatPage1.Name = "FloatingPictureToolsFormatPage1"
        Me.FloatingPictureToolsFormatPage1.Visible = False
        '
        'FloatingPictureToolsShapeStylesPageGroup1
        '
        Me.FloatingPictureToolsShapeStylesPageGroup1.ItemLinks.Add(Me.ChangeFloatingObjectFillColorItem1)
        Me.FloatingPictureToolsShapeStylesPageGroup1.ItemLinks.Add(Me.ChangeFloatingObjectOutlineColorItem1)
        Me.FloatingPictureToolsShapeStylesPageGroup1.ItemLinks.Add(Me.ChangeFloatingObjectOutlineWeightItem1)
        Me.FloatingPictureToolsShapeStylesPageGroup1.Name = "FloatingPictureToolsShapeStylesPageGroup1"
        '
        'FloatingPictureToolsArrangePageGroup1
        '
        Me.FloatingPictureToolsArrangePageGroup1.ItemLinks.Add(Me.ChangeFloatingObjectTextWrapTypeItem1)
        Me.FloatingPictureToolsArrangePageGroup1.ItemLinks.Add(Me.ChangeFloatingObjectAlignmentItem1)
        Me.FloatingPictureToolsArrangePageGroup1.ItemLinks.Add(Me.FloatingObjectBringForwardSubItem1)
        Me.FloatingPictureToolsArrangePageGroup1.ItemLinks.Add(Me.FloatingObjectSendBackwardSubItem1)
        Me.FloatingPictureToolsArrangePageGroup1.Name = "FloatingPictureToolsArrangePageGroup1"
        '
        'HomeRibbonPage1
        '
        Me.HomeRibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.FileRibbonPageGroup1, Me.QuickAccessHistoryRibbonPageGroup1, Me.HistoryRibbonPageGroup1, Me.InsertRibbonPageGroup1, Me.ItemOperationRibbonPageGroup1, Me.GroupOperationRibbonPageGroup1, Me.DashboardDesignRibbonPageGroup1})
        Me.HomeRibbonPage1.Name = "HomeRibbonPage1"
        '
        'FileRibbonPageGroup1
        '
        Me.FileRibbonPageGroup1.ItemLinks.Add(Me.FileNewBarItem1)
        Me.FileRibbonPageGroup1.ItemLinks.Add(Me.FileOpenBarItem1)
        Me.FileRibbonPageGroup1.ItemLinks.Add(Me.FileSaveBarItem1)
        Me.FileRibbonPageGroup1.ItemLinks.Add(Me.FileSaveAsBarItem1)
        Me.FileRibbonPageGroup1.Name = "FileRibbonPageGroup1"
        '
        'QuickAccessHistoryRibbonPageGroup1
        '
        Me.QuickAccessHistoryRibbonPageGroup1.ItemLinks.Add(Me.QuickAccessUndoBarItem1)
        Me.QuickAccessHistoryRibbonPageGroup1.ItemLinks.Add(Me.QuickAccessRedoBarItem1)
        Me.QuickAccessHistoryRibbonPageGroup1.Name = "QuickAccessHistoryRibbonPageGroup1"
        Me.QuickAccessHistoryRibbonPageGroup1.Visible = False
        '
        'HistoryRibbonPageGroup1
        '
        Me.HistoryRibbonPageGroup1.ItemLinks.Add(Me.UndoBarItem1)
        Me.HistoryRibbonPageGroup1.ItemLinks.Add(Me.RedoBarItem1)
        Me.HistoryRibbonPageGroup1.Name = "HistoryRibbonPageGroup1"
        '
        'InsertRibbonPageGroup1
        '
        Me.InsertRibbonPageGroup1.ItemLinks.Add(Me.InsertPivotBarItem1)
        Me.InsertRibbonPageGroup1.ItemLinks.Add(Me.InsertGridBarItem1)
        Me.InsertRibbonPageGroup1.ItemLinks.Add(Me.InsertChartBarItem1)
        Me.InsertRibbonPageGroup1.ItemLinks.Add(Me.InsertScatterChartBarItem1)
        Me.InsertRibbonPageGroup1.ItemLinks.Add(Me.InsertPiesBarItem1)
        Me.InsertRibbonPageGroup1.ItemLinks.Add(Me.InsertGaugesBarItem1)
        Me.InsertRibbonPageGroup1.ItemLinks.Add(Me.InsertCardsBarItem1)
        Me.InsertRibbonPageGroup1.ItemLinks.Add(Me.InsertTreemapBarItem1)
        Me.InsertRibbonPageGroup1.ItemLinks.Add(Me.InsertChoroplethMapBarItem1)
        Me.InsertRibbonPageGroup1.ItemLinks.Add(Me.InsertGeoPointMapBarSubItem1)
        Me.InsertRibbonPageGroup1.ItemLinks.Add(Me.InsertRangeFilterBarItem1)
        Me.InsertRibbonPageGroup1.ItemLinks.Add(Me.InsertFilterElementSubItem1)
        Me.InsertRibbonPageGroup1.ItemLinks.Add(Me.InsertImagesBarSubItem1)
        Me.InsertRibbonPageGroup1.ItemLinks.Add(Me.InsertTextBoxBarItem1)
        Me.InsertRibbonPageGroup1.ItemLinks.Add(Me.InsertGroupBarItem1)
        Me.InsertRibbonPageGroup1.Name = "InsertRibbonPageGroup1"
        '
        'ItemOperationRibbonPageGroup1
        '
        Me.ItemOperationRibbonPageGroup1.ItemLinks.Add(Me.DuplicateItemBarItem1)
        Me.ItemOperationRibbonPageGroup1.ItemLinks.Add(Me.DeleteItemBarItem1)
        Me.ItemOperationRibbonPageGroup1.ItemLinks.Add(Me.ConvertDashboardItemTypeBarItem1)
        Me.ItemOperationRibbonPageGroup1.ItemLinks.Add(Me.RemoveDataItemsBarItem1)
        Me.ItemOperationRibbonPageGroup1.ItemLinks.Add(Me.TransposeItemBarItem1)
        Me.ItemOperationRibbonPageGroup1.ItemLinks.Add(Me.EditRulesBarItem1)
        Me.ItemOperationRibbonPageGroup1.Name = "ItemOperationRibbonPageGroup1"
        Me.ItemOperationRibbonPageGroup1.Visible = False
        '
        'GroupOperationRibbonPageGroup1
        '
        Me.GroupOperationRibbonPageGroup1.ItemLinks.Add(Me.DeleteGroupBarItem1)
        Me.GroupOperationRibbonPageGroup1.Name = "GroupOperationRibbonPageGroup1"
        Me.GroupOperationRibbonPageGroup1.Visible = False
        '
        'DashboardDesignRibbonPageGroup1
        '
        Me.DashboardDesignRibbonPageGroup1.ItemLinks.Add(Me.DashboardTitleBarItem1)
        Me.DashboardDesignRibbonPageGroup1.ItemLinks.Add(Me.SetCurrencyCultureBarItem1)
        Me.DashboardDesignRibbonPageGroup1.ItemLinks.Add(Me.DashboardColorSchemeBarItem1)
        Me.DashboardDesignRibbonPageGroup1.ItemLinks.Add(Me.DashboardParametersBarItem1)
        Me.DashboardDesignRibbonPageGroup1.ItemLinks.Add(Me.DashboardAutomaticUpdatesBarItem1)
        Me.DashboardDesignRibbonPageGroup1.ItemLinks.Add(Me.UpdateDataBarItem1)
        Me.DashboardDesignRibbonPageGroup1.Name = "DashboardDesignRibbonPageGroup1"
        '
        'DataSourceRibbonPage1
        '
        Me.DataSourceRibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.DataSourceRibbonPageGroup1, Me.SqlDataSourceQueryRibbonPageGroup1, Me.ExtractSourceRibbonPageGroup1, Me.DataSourceFilteringRibbonPageGroup1})
        Me.DataSourceRibbonPage1.Name = "DataSourceRibbonPage1"
        '
        'DataSourceRibbonPageGroup1
        '
        Me.DataSourceRibbonPageGroup1.ItemLinks.Add(Me.NewDataSourceBarItem1)
        Me.DataSourceRibbonPageGroup1.ItemLinks.Add(Me.EditSqlConnectionBarItem1)
        Me.DataSourceRibbonPageGroup1.ItemLinks.Add(Me.EditOlapConnectionBarItem1)
        Me.DataSourceRibbonPageGroup1.ItemLinks.Add(Me.EditObjectDataSourceBarItem1)
        Me.DataSourceRibbonPageGroup1.ItemLinks.Add(Me.EditExcelDataSourceBarItem1)
        Me.DataSourceRibbonPageGroup1.ItemLinks.Add(Me.EditEFDataSourceBarItem1)
        Me.DataSourceRibbonPageGroup1.ItemLinks.Add(Me.EditExtractOptionsBarItem1)
        Me.DataSourceRibbonPageGroup1.ItemLinks.Add(Me.RenameDataSourceBarItem1)
        Me.DataSourceRibbonPageGroup1.ItemLinks.Add(Me.DeleteDataSourceBarItem1)
        Me.DataSourceRibbonPageGroup1.ItemLinks.Add(Me.ServerModeBarItem1)
        Me.DataSourceRibbonPageGroup1.ItemLinks.Add(Me.UpateDataExtractBarItem1)
        Me.DataSourceRibbonPageGroup1.ItemLinks.Add(Me.AddCalculatedFieldBarItem1)
        Me.DataSourceRibbonPageGroup1.Name = "DataSourceRibbonPageGroup1"
        '
        'SqlDataSourceQueryRibbonPageGroup1
        '
        Me.SqlDataSourceQueryRibbonPageGroup1.ItemLinks.Add(Me.AddQueryBarItem1)
        Me.SqlDataSourceQueryRibbonPageGroup1.ItemLinks.Add(Me.EditQueryBarItem1)
        Me.SqlDataSourceQueryRibbonPageGroup1.ItemLinks.Add(Me.RenameQueryBarItem1)
        Me.SqlDataSourceQueryRibbonPageGroup1.ItemLinks.Add(Me.EditQueryFilterBarItem1)
        Me.SqlDataSourceQueryRibbonPageGroup1.ItemLinks.Add(Me.DeleteQueryBarItem1)
        Me.SqlDataSourceQueryRibbonPageGroup1.Name = "SqlDataSourceQueryRibbonPageGroup1"
        Me.SqlDataSourceQueryRibbonPageGroup1.Visible = False
        '
        'ExtractSourceRibbonPageGroup1
        '
        Me.ExtractSourceRibbonPageGroup1.ItemLinks.Add(Me.EditExtractSourceConnectionBarItem1)
        Me.ExtractSourceRibbonPageGroup1.ItemLinks.Add(Me.EditExtractSourceBarItem1)
        Me.ExtractSourceRibbonPageGroup1.ItemLinks.Add(Me.EditExtractSourceQueryBarItem1)
        Me.ExtractSourceRibbonPageGroup1.Name = "ExtractSourceRibbonPageGroup1"
        Me.ExtractSourceRibbonPageGroup1.Visible = False
        '
        'DataSourceFilteringRibbonPageGroup1
        '
        Me.DataSourceFilteringRibbonPageGroup1.ItemLinks.Add(Me.EditDataSourceFilterBarItem1)
        Me.DataSourceFilteringRibbonPageGroup1.ItemLinks.Add(Me.ClearDataSourceFilterBarItem1)
        Me.DataSourceFilteringRibbonPageGroup1.Name = "DataSourceFilteringRibbonPageGroup1"
        Me.DataSourceFilteringRibbonPageGroup1.Visible = False
        '
        'ViewRibbonPage1
        '
        Me.ViewRibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.SkinsRibbonPageGroup1})
        Me.ViewRibbonPage1.Name = "ViewRibbonPage1"
        '
        'SkinsRibbonPageGroup1
        '
        Me.SkinsRibbonPageGroup1.ItemLinks.Add(Me.DashboardSkinsBarItem1)
        Me.SkinsRibbonPageGroup1.Name = "SkinsRibbonPageGroup1"
        '
        'DashboardPopupMenu1
        '
        Me.DashboardPopupMenu1.ItemLinks.Add(Me.ShowItemCaptionBarItem1)
        Me.DashboardPopupMenu1.ItemLinks.Add(Me.DuplicateItemBarItem1, True)
        Me.DashboardPopupMenu1.ItemLinks.Add(Me.DeleteItemBarItem1)
        Me.DashboardPopupMenu1.ItemLinks.Add(Me.ConvertDashboardItemTypeBarItem1)
        Me.DashboardPopupMenu1.ItemLinks.Add(Me.RemoveDataItemsBarItem1)
        Me.DashboardPopupMenu1.ItemLinks.Add(Me.TransposeItemBarItem1)
        Me.DashboardPopupMenu1.ItemLinks.Add(Me.EditRulesBarItem1)
        Me.DashboardPopupMenu1.ItemLinks.Add(Me.EditItemNamesBarItem1, True)
        Me.DashboardPopupMenu1.ItemLinks.Add(Me.DeleteGroupBarItem1, True)
        Me.DashboardPopupMenu1.ItemLinks.Add(Me.EditFilterBarItem1, True)
        Me.DashboardPopupMenu1.ItemLinks.Add(Me.ClearFilterBarItem1)
        Me.DashboardPopupMenu1.ItemLinks.Add(Me.UpdateDataBarItem1, True)
        Me.DashboardPopupMenu1.ItemLinks.Add(Me.MapLoadBarItem1, True)
        Me.DashboardPopupMenu1.ItemLinks.Add(Me.MapImportBarItem1)
        Me.DashboardPopupMenu1.ItemLinks.Add(Me.MapDefaultShapefileBarItem1)
        Me.DashboardPopupMenu1.ItemLinks.Add(Me.MapFullExtentBarItem1, True)
        Me.DashboardPopupMenu1.ItemLinks.Add(Me.ImageLoadBarItem1, True)
        Me.DashboardPopupMenu1.ItemLinks.Add(Me.ImageImportBarItem1)
        Me.DashboardPopupMenu1.ItemLinks.Add(Me.TextBoxEditTextBarItem1, True)
        Me.DashboardPopupMenu1.ItemLinks.Add(Me.TextBoxInsertFieldBarItem1)
        Me.DashboardPopupMenu1.ItemLinks.Add(Me.RangeFilterEditDateTimePeriodsBarItem1, True)
        Me.DashboardPopupMenu1.ItemLinks.Add(Me.PivotResetLayoutOptionsBarItem1, True)
        Me.DashboardPopupMenu1.Name = "DashboardPopupMenu1"
        Me.DashboardPopupMenu1.Ribbon = Me.RibbonControl1
        '
        'DashboardBarController1
        '
        Me.DashboardBarController1.BarItems.Add(Me.FileNewBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.FileOpenBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.FileSaveBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.FileSaveAsBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.QuickAccessUndoBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.QuickAccessRedoBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.UndoBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.RedoBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.InsertPivotBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.InsertGridBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.InsertChartBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.InsertScatterChartBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.InsertPiesBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.InsertGaugesBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.InsertCardsBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.InsertTreemapBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.InsertChoroplethMapBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.InsertGeoPointMapBarSubItem1)
        Me.DashboardBarController1.BarItems.Add(Me.InsertGeoPointMapBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.InsertBubbleMapBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.InsertPieMapBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.InsertRangeFilterBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.InsertFilterElementSubItem1)
        Me.DashboardBarController1.BarItems.Add(Me.InsertComboBoxBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.InsertListBoxBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.InsertTreeViewBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.InsertImagesBarSubItem1)
        Me.DashboardBarController1.BarItems.Add(Me.InsertImageBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.InsertBoundImageBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.InsertTextBoxBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.InsertGroupBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.DuplicateItemBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.DeleteItemBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.ConvertDashboardItemTypeBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.ConvertToPivotBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.ConvertToGridBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.ConvertToChartBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.ConvertToScatterChartBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.ConvertToPieBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.ConvertToGaugeBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.ConvertToCardBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.ConvertToTreemapBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.ConvertToChoroplethMapBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.ConvertGeoPointMapBaseBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.ConvertToGeoPointMapBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.ConvertToBubbleMapBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.ConvertToPieMapBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.ConvertToRangeFilterBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.ConvertToFilterElementsBaseBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.ConvertToComboBoxBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.ConvertToListBoxBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.ConvertToTreeViewBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.ConvertToBoundImageBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.ConvertToTextBoxBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.RemoveDataItemsBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.TransposeItemBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.EditRulesBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.DeleteGroupBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.DashboardTitleBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.SetCurrencyCultureBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.DashboardColorSchemeBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.DashboardParametersBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.DashboardAutomaticUpdatesBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.UpdateDataBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.NewDataSourceBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.EditSqlConnectionBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.EditOlapConnectionBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.EditObjectDataSourceBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.EditExcelDataSourceBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.EditEFDataSourceBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.EditExtractOptionsBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.RenameDataSourceBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.DeleteDataSourceBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.ServerModeBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.UpateDataExtractBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.AddCalculatedFieldBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.AddQueryBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.EditQueryBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.RenameQueryBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.EditQueryFilterBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.DeleteQueryBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.EditExtractSourceConnectionBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.EditExtractSourceBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.EditExtractSourceQueryBarItem1)
        Me.DashboardBarController1.BarItems.Add(Me.EditDataSourceFilterBarItem1)
    End Sub
End Class
End Namespace
