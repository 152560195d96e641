Namespace allaNia
Partial Class Form4
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim componentresourcemanager1 As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form4))
        Dim GalleryItemGroup1 As DevExpress.XtraBars.Ribbon.GalleryItemGroup = New DevExpress.XtraBars.Ribbon.GalleryItemGroup()
        Dim GalleryItem1 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem2 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem3 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem4 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem5 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem6 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem7 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem8 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem9 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem10 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem11 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem12 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem13 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem14 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem15 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem16 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem17 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItemGroup2 As DevExpress.XtraBars.Ribbon.GalleryItemGroup = New DevExpress.XtraBars.Ribbon.GalleryItemGroup()
        Dim GalleryItem18 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem19 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem20 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem21 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem22 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem23 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem24 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem25 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem26 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem27 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem28 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem29 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem30 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem31 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem32 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem33 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem34 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem35 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem36 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem37 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem38 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem39 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem40 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem41 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem42 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem43 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItemGroup3 As DevExpress.XtraBars.Ribbon.GalleryItemGroup = New DevExpress.XtraBars.Ribbon.GalleryItemGroup()
        Dim GalleryItem44 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem45 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem46 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem47 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem48 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem49 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem50 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItem51 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim GalleryItemGroup4 As DevExpress.XtraBars.Ribbon.GalleryItemGroup = New DevExpress.XtraBars.Ribbon.GalleryItemGroup()
        Dim GalleryItem52 As DevExpress.XtraBars.Ribbon.GalleryItem = New DevExpress.XtraBars.Ribbon.GalleryItem()
        Dim SkinPaddingEdges2 As DevExpress.Skins.SkinPaddingEdges = New DevExpress.Skins.SkinPaddingEdges()
        '
        'InsertGridBarItem1
        '
        Me.InsertGridBarItem1.Name = "InsertGridBarItem1"
        '
        'InsertChartBarItem1
        '
        Me.InsertChartBarItem1.Id = 11
        Me.InsertChartBarItem1.Name = "InsertChartBarItem1"
        '
        'InsertScatterChartBarItem1
        '
        Me.InsertScatterChartBarItem1.Id = 12
        Me.InsertScatterChartBarItem1.Name = "InsertScatterChartBarItem1"
        '
        'InsertPiesBarItem1
        '
        Me.InsertPiesBarItem1.Id = 13
        Me.InsertPiesBarItem1.Name = "InsertPiesBarItem1"
        '
        'InsertGaugesBarItem1
        '
        Me.InsertGaugesBarItem1.Id = 14
        Me.InsertGaugesBarItem1.Name = "InsertGaugesBarItem1"
        '
        'InsertCardsBarItem1
        '
        Me.InsertCardsBarItem1.Id = 15
        Me.InsertCardsBarItem1.Name = "InsertCardsBarItem1"
        '
        'InsertTreemapBarItem1
        '
        Me.InsertTreemapBarItem1.Id = 16
        Me.InsertTreemapBarItem1.Name = "InsertTreemapBarItem1"
        '
        'InsertChoroplethMapBarItem1
        '
        Me.InsertChoroplethMapBarItem1.Id = 17
        Me.InsertChoroplethMapBarItem1.Name = "InsertChoroplethMapBarItem1"
        '
        'InsertGeoPointMapBarSubItem1
        '
        Me.InsertGeoPointMapBarSubItem1.Id = 18
        Me.InsertGeoPointMapBarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.InsertGeoPointMapBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.InsertBubbleMapBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.InsertPieMapBarItem1)})
        Me.InsertGeoPointMapBarSubItem1.Name = "InsertGeoPointMapBarSubItem1"
        Me.InsertGeoPointMapBarSubItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'InsertGeoPointMapBarItem1
        '
        Me.InsertGeoPointMapBarItem1.Id = 19
        Me.InsertGeoPointMapBarItem1.Name = "InsertGeoPointMapBarItem1"
        '
        'InsertBubbleMapBarItem1
        '
        Me.InsertBubbleMapBarItem1.Id = 20
        Me.InsertBubbleMapBarItem1.Name = "InsertBubbleMapBarItem1"
        '
        'InsertPieMapBarItem1
        '
        Me.InsertPieMapBarItem1.Id = 21
        Me.InsertPieMapBarItem1.Name = "InsertPieMapBarItem1"
        '
        'InsertRangeFilterBarItem1
        '
        Me.InsertRangeFilterBarItem1.Id = 22
        Me.InsertRangeFilterBarItem1.Name = "InsertRangeFilterBarItem1"
        '
        'InsertFilterElementSubItem1
        '
        Me.InsertFilterElementSubItem1.Id = 23
        Me.InsertFilterElementSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.InsertComboBoxBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.InsertListBoxBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.InsertTreeViewBarItem1)})
        Me.InsertFilterElementSubItem1.Name = "InsertFilterElementSubItem1"
        Me.InsertFilterElementSubItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'InsertComboBoxBarItem1
        '
        Me.InsertComboBoxBarItem1.Id = 24
        Me.InsertComboBoxBarItem1.Name = "InsertComboBoxBarItem1"
        '
        'InsertListBoxBarItem1
        '
        Me.InsertListBoxBarItem1.Id = 25
        Me.InsertListBoxBarItem1.Name = "InsertListBoxBarItem1"
        '
        'InsertTreeViewBarItem1
        '
        Me.InsertTreeViewBarItem1.Id = 26
        Me.InsertTreeViewBarItem1.Name = "InsertTreeViewBarItem1"
        '
        'InsertImagesBarSubItem1
        '
        Me.InsertImagesBarSubItem1.Id = 27
        Me.InsertImagesBarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.InsertImageBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.InsertBoundImageBarItem1)})
        Me.InsertImagesBarSubItem1.Name = "InsertImagesBarSubItem1"
        Me.InsertImagesBarSubItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'InsertImageBarItem1
        '
        Me.InsertImageBarItem1.Id = 28
        Me.InsertImageBarItem1.Name = "InsertImageBarItem1"
        '
        'InsertBoundImageBarItem1
        '
        Me.InsertBoundImageBarItem1.Id = 29
        Me.InsertBoundImageBarItem1.Name = "InsertBoundImageBarItem1"
        '
        'InsertTextBoxBarItem1
        '
        Me.InsertTextBoxBarItem1.Id = 30
        Me.InsertTextBoxBarItem1.Name = "InsertTextBoxBarItem1"
        '
        'InsertGroupBarItem1
        '
        Me.InsertGroupBarItem1.Id = 31
        Me.InsertGroupBarItem1.Name = "InsertGroupBarItem1"
        '
        'DuplicateItemBarItem1
        '
        Me.DuplicateItemBarItem1.Id = 32
        Me.DuplicateItemBarItem1.Name = "DuplicateItemBarItem1"
        '
        'DeleteItemBarItem1
        '
        Me.DeleteItemBarItem1.Id = 33
        Me.DeleteItemBarItem1.Name = "DeleteItemBarItem1"
        '
        'ConvertDashboardItemTypeBarItem1
        '
        Me.ConvertDashboardItemTypeBarItem1.Id = 34
        Me.ConvertDashboardItemTypeBarItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ConvertToPivotBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ConvertToGridBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ConvertToChartBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ConvertToScatterChartBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ConvertToPieBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ConvertToGaugeBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ConvertToCardBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ConvertToTreemapBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ConvertToChoroplethMapBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ConvertGeoPointMapBaseBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ConvertToRangeFilterBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ConvertToFilterElementsBaseBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ConvertToBoundImageBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ConvertToTextBoxBarItem1)})
        Me.ConvertDashboardItemTypeBarItem1.Name = "ConvertDashboardItemTypeBarItem1"
        '
        'ConvertToPivotBarItem1
        '
        Me.ConvertToPivotBarItem1.Id = 35
        Me.ConvertToPivotBarItem1.Name = "ConvertToPivotBarItem1"
        '
        'ConvertToGridBarItem1
        '
        Me.ConvertToGridBarItem1.Id = 36
        Me.ConvertToGridBarItem1.Name = "ConvertToGridBarItem1"
        '
        'ConvertToChartBarItem1
        '
        Me.ConvertToChartBarItem1.Id = 37
        Me.ConvertToChartBarItem1.Name = "ConvertToChartBarItem1"
        '
        'ConvertToScatterChartBarItem1
        '
        Me.ConvertToScatterChartBarItem1.Id = 38
        Me.ConvertToScatterChartBarItem1.Name = "ConvertToScatterChartBarItem1"
        '
        'ConvertToPieBarItem1
        '
        Me.ConvertToPieBarItem1.Id = 39
        Me.ConvertToPieBarItem1.Name = "ConvertToPieBarItem1"
        '
        'ConvertToGaugeBarItem1
        '
        Me.ConvertToGaugeBarItem1.Id = 40
        Me.ConvertToGaugeBarItem1.Name = "ConvertToGaugeBarItem1"
        '
        'ConvertToCardBarItem1
        '
        Me.ConvertToCardBarItem1.Id = 41
        Me.ConvertToCardBarItem1.Name = "ConvertToCardBarItem1"
        '
        'ConvertToTreemapBarItem1
        '
        Me.ConvertToTreemapBarItem1.Id = 42
        Me.ConvertToTreemapBarItem1.Name = "ConvertToTreemapBarItem1"
        '
        'ConvertToChoroplethMapBarItem1
        '
        Me.ConvertToChoroplethMapBarItem1.Id = 43
        Me.ConvertToChoroplethMapBarItem1.Name = "ConvertToChoroplethMapBarItem1"
        '
        'ConvertGeoPointMapBaseBarItem1
        '
        Me.ConvertGeoPointMapBaseBarItem1.Id = 47
        Me.ConvertGeoPointMapBaseBarItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ConvertToGeoPointMapBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ConvertToBubbleMapBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ConvertToPieMapBarItem1)})
        Me.ConvertGeoPointMapBaseBarItem1.Name = "ConvertGeoPointMapBaseBarItem1"
        '
        'ConvertToGeoPointMapBarItem1
        '
        Me.ConvertToGeoPointMapBarItem1.Id = 44
        Me.ConvertToGeoPointMapBarItem1.Name = "ConvertToGeoPointMapBarItem1"
        '
        'ConvertToBubbleMapBarItem1
        '
        Me.ConvertToBubbleMapBarItem1.Id = 45
        Me.ConvertToBubbleMapBarItem1.Name = "ConvertToBubbleMapBarItem1"
        '
        'ConvertToPieMapBarItem1
        '
        Me.ConvertToPieMapBarItem1.Id = 46
        Me.ConvertToPieMapBarItem1.Name = "ConvertToPieMapBarItem1"
        '
        'ConvertToRangeFilterBarItem1
        '
        Me.ConvertToRangeFilterBarItem1.Id = 48
        Me.ConvertToRangeFilterBarItem1.Name = "ConvertToRangeFilterBarItem1"
        '
        'ConvertToFilterElementsBaseBarItem1
        '
        Me.ConvertToFilterElementsBaseBarItem1.Id = 52
        Me.ConvertToFilterElementsBaseBarItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.ConvertToComboBoxBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ConvertToListBoxBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.ConvertToTreeViewBarItem1)})
        Me.ConvertToFilterElementsBaseBarItem1.Name = "ConvertToFilterElementsBaseBarItem1"
        '
        'ConvertToComboBoxBarItem1
        '
        Me.ConvertToComboBoxBarItem1.Id = 49
        Me.ConvertToComboBoxBarItem1.Name = "ConvertToComboBoxBarItem1"
        '
        'ConvertToListBoxBarItem1
        '
        Me.ConvertToListBoxBarItem1.Id = 50
        Me.ConvertToListBoxBarItem1.Name = "ConvertToListBoxBarItem1"
        '
        'ConvertToTreeViewBarItem1
        '
        Me.ConvertToTreeViewBarItem1.Id = 51
        Me.ConvertToTreeViewBarItem1.Name = "ConvertToTreeViewBarItem1"
        '
        'ConvertToBoundImageBarItem1
        '
        Me.ConvertToBoundImageBarItem1.Id = 53
        Me.ConvertToBoundImageBarItem1.Name = "ConvertToBoundImageBarItem1"
        '
        'ConvertToTextBoxBarItem1
        '
        Me.ConvertToTextBoxBarItem1.Id = 54
        Me.ConvertToTextBoxBarItem1.Name = "ConvertToTextBoxBarItem1"
        '
        'RemoveDataItemsBarItem1
        '
        Me.RemoveDataItemsBarItem1.Id = 55
        Me.RemoveDataItemsBarItem1.Name = "RemoveDataItemsBarItem1"
        '
        'TransposeItemBarItem1
        '
        Me.TransposeItemBarItem1.Id = 56
        Me.TransposeItemBarItem1.Name = "TransposeItemBarItem1"
        '
        'EditRulesBarItem1
        '
        Me.EditRulesBarItem1.Id = 57
        Me.EditRulesBarItem1.Name = "EditRulesBarItem1"
        '
        'DeleteGroupBarItem1
        '
        Me.DeleteGroupBarItem1.Id = 58
        Me.DeleteGroupBarItem1.Name = "DeleteGroupBarItem1"
        '
        'DashboardTitleBarItem1
        '
        Me.DashboardTitleBarItem1.Id = 59
        Me.DashboardTitleBarItem1.Name = "DashboardTitleBarItem1"
        '
        'SetCurrencyCultureBarItem1
        '
        Me.SetCurrencyCultureBarItem1.Id = 60
        Me.SetCurrencyCultureBarItem1.Name = "SetCurrencyCultureBarItem1"
        '
        'DashboardColorSchemeBarItem1
        '
        Me.DashboardColorSchemeBarItem1.Id = 61
        Me.DashboardColorSchemeBarItem1.Name = "DashboardColorSchemeBarItem1"
        '
        'DashboardParametersBarItem1
        '
        Me.DashboardParametersBarItem1.Id = 62
        Me.DashboardParametersBarItem1.Name = "DashboardParametersBarItem1"
        '
        'DashboardAutomaticUpdatesBarItem1
        '
        Me.DashboardAutomaticUpdatesBarItem1.Id = 63
        Me.DashboardAutomaticUpdatesBarItem1.Name = "DashboardAutomaticUpdatesBarItem1"
        '
        'UpdateDataBarItem1
        '
        Me.UpdateDataBarItem1.Id = 64
        Me.UpdateDataBarItem1.Name = "UpdateDataBarItem1"
        '
        'NewDataSourceBarItem1
        '
        Me.NewDataSourceBarItem1.Id = 65
        Me.NewDataSourceBarItem1.Name = "NewDataSourceBarItem1"
        '
        'EditSqlConnectionBarItem1
        '
        Me.EditSqlConnectionBarItem1.Id = 66
        Me.EditSqlConnectionBarItem1.Name = "EditSqlConnectionBarItem1"
        '
        'EditOlapConnectionBarItem1
        '
        Me.EditOlapConnectionBarItem1.Id = 67
        Me.EditOlapConnectionBarItem1.Name = "EditOlapConnectionBarItem1"
        '
        'EditObjectDataSourceBarItem1
        '
        Me.EditObjectDataSourceBarItem1.Id = 68
        Me.EditObjectDataSourceBarItem1.Name = "EditObjectDataSourceBarItem1"
        '
        'EditExcelDataSourceBarItem1
        '
        Me.EditExcelDataSourceBarItem1.Id = 69
        Me.EditExcelDataSourceBarItem1.Name = "EditExcelDataSourceBarItem1"
        '
        'EditEFDataSourceBarItem1
        '
        Me.EditEFDataSourceBarItem1.Id = 70
        Me.EditEFDataSourceBarItem1.Name = "EditEFDataSourceBarItem1"
        '
        'EditExtractOptionsBarItem1
        '
        Me.EditExtractOptionsBarItem1.Id = 71
        Me.EditExtractOptionsBarItem1.Name = "EditExtractOptionsBarItem1"
        '
        'RenameDataSourceBarItem1
        '
        Me.RenameDataSourceBarItem1.Id = 72
        Me.RenameDataSourceBarItem1.Name = "RenameDataSourceBarItem1"
        '
        'DeleteDataSourceBarItem1
        '
        Me.DeleteDataSourceBarItem1.Id = 73
        Me.DeleteDataSourceBarItem1.Name = "DeleteDataSourceBarItem1"
        '
        'ServerModeBarItem1
        '
        Me.ServerModeBarItem1.Id = 74
        Me.ServerModeBarItem1.Name = "ServerModeBarItem1"
        '
        'UpateDataExtractBarItem1
        '
        Me.UpateDataExtractBarItem1.Id = 75
        Me.UpateDataExtractBarItem1.Name = "UpateDataExtractBarItem1"
        '
        'AddCalculatedFieldBarItem1
        '
        Me.AddCalculatedFieldBarItem1.Id = 76
        Me.AddCalculatedFieldBarItem1.Name = "AddCalculatedFieldBarItem1"
        '
        'AddQueryBarItem1
        '
        Me.AddQueryBarItem1.Id = 77
        Me.AddQueryBarItem1.Name = "AddQueryBarItem1"
        '
        'EditQueryBarItem1
        '
        Me.EditQueryBarItem1.Id = 78
        Me.EditQueryBarItem1.Name = "EditQueryBarItem1"
        '
        'RenameQueryBarItem1
        '
        Me.RenameQueryBarItem1.Id = 79
        Me.RenameQueryBarItem1.Name = "RenameQueryBarItem1"
        '
        'EditQueryFilterBarItem1
        '
        Me.EditQueryFilterBarItem1.Id = 80
        Me.EditQueryFilterBarItem1.Name = "EditQueryFilterBarItem1"
        '
        'DeleteQueryBarItem1
        '
        Me.DeleteQueryBarItem1.Id = 81
        Me.DeleteQueryBarItem1.Name = "DeleteQueryBarItem1"
        '
        'EditExtractSourceConnectionBarItem1
        '
        Me.EditExtractSourceConnectionBarItem1.Id = 82
        Me.EditExtractSourceConnectionBarItem1.Name = "EditExtractSourceConnectionBarItem1"
        '
        'EditExtractSourceBarItem1
        '
        Me.EditExtractSourceBarItem1.Id = 83
        Me.EditExtractSourceBarItem1.Name = "EditExtractSourceBarItem1"
        '
        'EditExtractSourceQueryBarItem1
        '
        Me.EditExtractSourceQueryBarItem1.Id = 84
        Me.EditExtractSourceQueryBarItem1.Name = "EditExtractSourceQueryBarItem1"
        '
        'EditDataSourceFilterBarItem1
        '
        Me.EditDataSourceFilterBarItem1.Id = 85
        Me.EditDataSourceFilterBarItem1.Name = "EditDataSourceFilterBarItem1"
        '
        'ClearDataSourceFilterBarItem1
        '
        Me.ClearDataSourceFilterBarItem1.Id = 86
        Me.ClearDataSourceFilterBarItem1.Name = "ClearDataSourceFilterBarItem1"
        '
        'DashboardSkinsBarItem1
        '
        Me.DashboardSkinsBarItem1.Gallery.AllowHoverImages = True
        Me.DashboardSkinsBarItem1.Gallery.ColumnCount = 4
        Me.DashboardSkinsBarItem1.Gallery.FixedHoverImageSize = False
        GalleryItemGroup1.Caption = "Standard Skins"
        GalleryItem1.Caption = "DevExpress Style"
        GalleryItem1.Checked = True
        GalleryItem1.Hint = "DevExpress Style"
        GalleryItem1.ImageOptions.SvgImage = CType(componentresourcemanager1.GetObject("resource.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        GalleryItem1.Tag = "DevExpress Style"
        GalleryItem1.Value = "DevExpress Style"
        GalleryItem2.Caption = "DevExpress Dark Style"
        GalleryItem2.Hint = "DevExpress Dark Style"
        GalleryItem2.ImageOptions.SvgImage = CType(componentresourcemanager1.GetObject("resource.SvgImage1"), DevExpress.Utils.Svg.SvgImage)
        GalleryItem2.Tag = "DevExpress Dark Style"
        GalleryItem2.Value = "DevExpress Dark Style"
        GalleryItem3.Caption = "Office 2016 Colorful"
        GalleryItem3.Hint = "Office 2016 Colorful"
        GalleryItem3.ImageOptions.SvgImage = CType(componentresourcemanager1.GetObject("resource.SvgImage2"), DevExpress.Utils.Svg.SvgImage)
        GalleryItem3.Tag = "Office 2016 Colorful"
        GalleryItem3.Value = "Office 2016 Colorful"
        GalleryItem4.Caption = "Office 2016 Dark"
        GalleryItem4.Hint = "Office 2016 Dark"
        GalleryItem4.ImageOptions.SvgImage = CType(componentresourcemanager1.GetObject("resource.SvgImage3"), DevExpress.Utils.Svg.SvgImage)
        GalleryItem4.Tag = "Office 2016 Dark"
        GalleryItem4.Value = "Office 2016 Dark"
        GalleryItem5.Caption = "Office 2016 Black"
        GalleryItem5.Hint = "Office 2016 Black"
        GalleryItem5.ImageOptions.SvgImage = CType(componentresourcemanager1.GetObject("resource.SvgImage4"), DevExpress.Utils.Svg.SvgImage)
        GalleryItem5.Tag = "Office 2016 Black"
        GalleryItem5.Value = "Office 2016 Black"
        GalleryItem6.Caption = "The Bezier"
        GalleryItem6.Hint = "The Bezier"
        GalleryItem6.ImageOptions.SvgImage = CType(componentresourcemanager1.GetObject("resource.SvgImage5"), DevExpress.Utils.Svg.SvgImage)
        GalleryItem6.Tag = "The Bezier"
        GalleryItem6.Value = "The Bezier"
        GalleryItem7.Caption = "Office 2013 White"
        GalleryItem7.Hint = "Office 2013 White"
        GalleryItem7.ImageOptions.SvgImage = CType(componentresourcemanager1.GetObject("resource.SvgImage6"), DevExpress.Utils.Svg.SvgImage)
        GalleryItem7.Tag = "Office 2013"
        GalleryItem7.Value = "Office 2013"
        GalleryItem8.Caption = "Office 2013 Dark Gray"
        GalleryItem8.Hint = "Office 2013 Dark Gray"
        GalleryItem8.ImageOptions.SvgImage = CType(componentresourcemanager1.GetObject("resource.SvgImage7"), DevExpress.Utils.Svg.SvgImage)
        GalleryItem8.Tag = "Office 2013 Dark Gray"
        GalleryItem8.Value = "Office 2013 Dark Gray"
        GalleryItem9.Caption = "Office 2013 Light Gray"
        GalleryItem9.Hint = "Office 2013 Light Gray"
        GalleryItem9.ImageOptions.SvgImage = CType(componentresourcemanager1.GetObject("resource.SvgImage8"), DevExpress.Utils.Svg.SvgImage)
        GalleryItem9.Tag = "Office 2013 Light Gray"
        GalleryItem9.Value = "Office 2013 Light Gray"
        GalleryItem10.Caption = "Office 2010 Blue"
        GalleryItem10.Hint = "Office 2010 Blue"
        GalleryItem10.ImageOptions.SvgImage = CType(componentresourcemanager1.GetObject("resource.SvgImage9"), DevExpress.Utils.Svg.SvgImage)
        GalleryItem10.Tag = "Office 2010 Blue"
        GalleryItem10.Value = "Office 2010 Blue"
        GalleryItem11.Caption = "Office 2010 Black"
        GalleryItem11.Hint = "Office 2010 Black"
        GalleryItem11.ImageOptions.SvgImage = CType(componentresourcemanager1.GetObject("resource.SvgImage10"), DevExpress.Utils.Svg.SvgImage)
        GalleryItem11.Tag = "Office 2010 Black"
        GalleryItem11.Value = "Office 2010 Black"
        GalleryItem12.Caption = "Office 2010 Silver"
        GalleryItem12.Hint = "Office 2010 Silver"
        GalleryItem12.ImageOptions.SvgImage = CType(componentresourcemanager1.GetObject("resource.SvgImage11"), DevExpress.Utils.Svg.SvgImage)
        GalleryItem12.Tag = "Office 2010 Silver"
        GalleryItem12.Value = "Office 2010 Silver"
        GalleryItem13.Caption = "Visual Studio 2013 Blue"
        GalleryItem13.Hint = "Visual Studio 2013 Blue"
        GalleryItem13.ImageOptions.SvgImage = CType(componentresourcemanager1.GetObject("resource.SvgImage12"), DevExpress.Utils.Svg.SvgImage)
        GalleryItem13.Tag = "Visual Studio 2013 Blue"
        GalleryItem13.Value = "Visual Studio 2013 Blue"
        GalleryItem14.Caption = "Visual Studio 2013 Dark"
        GalleryItem14.Hint = "Visual Studio 2013 Dark"
        GalleryItem14.ImageOptions.SvgImage = CType(componentresourcemanager1.GetObject("resource.SvgImage13"), DevExpress.Utils.Svg.SvgImage)
        GalleryItem14.Tag = "Visual Studio 2013 Dark"
        GalleryItem14.Value = "Visual Studio 2013 Dark"
        GalleryItem15.Caption = "Visual Studio 2013 Light"
        GalleryItem15.Hint = "Visual Studio 2013 Light"
        GalleryItem15.ImageOptions.SvgImage = CType(componentresourcemanager1.GetObject("resource.SvgImage14"), DevExpress.Utils.Svg.SvgImage)
        GalleryItem15.Tag = "Visual Studio 2013 Light"
        GalleryItem15.Value = "Visual Studio 2013 Light"
        GalleryItem16.Caption = "Seven Classic"
        GalleryItem16.Hint = "Seven Classic"
        GalleryItem16.ImageOptions.SvgImage = CType(componentresourcemanager1.GetObject("resource.SvgImage15"), DevExpress.Utils.Svg.SvgImage)
        GalleryItem16.Tag = "Seven Classic"
        GalleryItem16.Value = "Seven Classic"
        GalleryItem17.Caption = "Visual Studio 2010"
        GalleryItem17.Hint = "Visual Studio 2010"
        GalleryItem17.ImageOptions.SvgImage = CType(componentresourcemanager1.GetObject("resource.SvgImage16"), DevExpress.Utils.Svg.SvgImage)
        GalleryItem17.Tag = "VS2010"
        GalleryItem17.Value = "VS2010"
        GalleryItemGroup1.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {GalleryItem1, GalleryItem2, GalleryItem3, GalleryItem4, GalleryItem5, GalleryItem6, GalleryItem7, GalleryItem8, GalleryItem9, GalleryItem10, GalleryItem11, GalleryItem12, GalleryItem13, GalleryItem14, GalleryItem15, GalleryItem16, GalleryItem17})
        GalleryItemGroup2.Caption = "Bonus Skins"
        GalleryItem18.Caption = "Black"
        GalleryItem18.Hint = "Black"
        GalleryItem18.ImageOptions.HoverImage = CType(componentresourcemanager1.GetObject("resource.HoverImage"), System.Drawing.Image)
        GalleryItem18.ImageOptions.Image = CType(componentresourcemanager1.GetObject("resource.Image"), System.Drawing.Image)
        GalleryItem18.Tag = "Black"
        GalleryItem18.Value = "Black"
        GalleryItem19.Caption = "Blue"
        GalleryItem19.Hint = "Blue"
        GalleryItem19.ImageOptions.HoverImage = CType(componentresourcemanager1.GetObject("resource.HoverImage1"), System.Drawing.Image)
        GalleryItem19.ImageOptions.Image = CType(componentresourcemanager1.GetObject("resource.Image1"), System.Drawing.Image)
        GalleryItem19.Tag = "Blue"
        GalleryItem19.Value = "Blue"
        GalleryItem20.Caption = "Caramel"
        GalleryItem20.Hint = "Caramel"
        GalleryItem20.ImageOptions.HoverImage = CType(componentresourcemanager1.GetObject("resource.HoverImage2"), System.Drawing.Image)
        GalleryItem20.ImageOptions.Image = CType(componentresourcemanager1.GetObject("resource.Image2"), System.Drawing.Image)
        GalleryItem20.Tag = "Caramel"
        GalleryItem20.Value = "Caramel"
        GalleryItem21.Caption = "Coffee"
        GalleryItem21.Hint = "Coffee"
        GalleryItem21.ImageOptions.HoverImage = CType(componentresourcemanager1.GetObject("resource.HoverImage3"), System.Drawing.Image)
        GalleryItem21.ImageOptions.Image = CType(componentresourcemanager1.GetObject("resource.Image3"), System.Drawing.Image)
        GalleryItem21.Tag = "Coffee"
        GalleryItem21.Value = "Coffee"
        GalleryItem22.Caption = "Dark Side"
        GalleryItem22.Hint = "Dark Side"
        GalleryItem22.ImageOptions.HoverImage = CType(componentresourcemanager1.GetObject("resource.HoverImage4"), System.Drawing.Image)
        GalleryItem22.ImageOptions.Image = CType(componentresourcemanager1.GetObject("resource.Image4"), System.Drawing.Image)
        GalleryItem22.Tag = "Dark Side"
        GalleryItem22.Value = "Dark Side"
        GalleryItem23.Caption = "Darkroom"
        GalleryItem23.Hint = "Darkroom"
        GalleryItem23.ImageOptions.HoverImage = CType(componentresourcemanager1.GetObject("resource.HoverImage5"), System.Drawing.Image)
        GalleryItem23.ImageOptions.Image = CType(componentresourcemanager1.GetObject("resource.Image5"), System.Drawing.Image)
        GalleryItem23.Tag = "Darkroom"
        GalleryItem23.Value = "Darkroom"
        GalleryItem24.Caption = "Foggy"
        GalleryItem24.Hint = "Foggy"
        GalleryItem24.ImageOptions.HoverImage = CType(componentresourcemanager1.GetObject("resource.HoverImage6"), System.Drawing.Image)
        GalleryItem24.ImageOptions.Image = CType(componentresourcemanager1.GetObject("resource.Image6"), System.Drawing.Image)
        GalleryItem24.Tag = "Foggy"
        GalleryItem24.Value = "Foggy"
        GalleryItem25.Caption = "Glass Oceans"
        GalleryItem25.Hint = "Glass Oceans"
        GalleryItem25.ImageOptions.HoverImage = CType(componentresourcemanager1.GetObject("resource.HoverImage7"), System.Drawing.Image)
        GalleryItem25.ImageOptions.Image = CType(componentresourcemanager1.GetObject("resource.Image7"), System.Drawing.Image)
        GalleryItem25.Tag = "Glass Oceans"
        GalleryItem25.Value = "Glass Oceans"
        GalleryItem26.Caption = "High Contrast"
        GalleryItem26.Hint = "High Contrast"
        GalleryItem26.ImageOptions.HoverImage = CType(componentresourcemanager1.GetObject("resource.HoverImage8"), System.Drawing.Image)
        GalleryItem26.ImageOptions.Image = CType(componentresourcemanager1.GetObject("resource.Image8"), System.Drawing.Image)
        GalleryItem26.Tag = "High Contrast"
        GalleryItem26.Value = "High Contrast"
        GalleryItem27.Caption = "iMaginary"
        GalleryItem27.Hint = "iMaginary"
        GalleryItem27.ImageOptions.HoverImage = CType(componentresourcemanager1.GetObject("resource.HoverImage9"), System.Drawing.Image)
        GalleryItem27.ImageOptions.Image = CType(componentresourcemanager1.GetObject("resource.Image9"), System.Drawing.Image)
        GalleryItem27.Tag = "iMaginary"
        GalleryItem27.Value = "iMaginary"
        GalleryItem28.Caption = "Lilian"
        GalleryItem28.Hint = "Lilian"
        GalleryItem28.ImageOptions.HoverImage = CType(componentresourcemanager1.GetObject("resource.HoverImage10"), System.Drawing.Image)
        GalleryItem28.ImageOptions.Image = CType(componentresourcemanager1.GetObject("resource.Image10"), System.Drawing.Image)
        GalleryItem28.Tag = "Lilian"
        GalleryItem28.Value = "Lilian"
        GalleryItem29.Caption = "Liquid Sky"
        GalleryItem29.Hint = "Liquid Sky"
        GalleryItem29.ImageOptions.HoverImage = CType(componentresourcemanager1.GetObject("resource.HoverImage11"), System.Drawing.Image)
        GalleryItem29.ImageOptions.Image = CType(componentresourcemanager1.GetObject("resource.Image11"), System.Drawing.Image)
        GalleryItem29.Tag = "Liquid Sky"
        GalleryItem29.Value = "Liquid Sky"
        GalleryItem30.Caption = "London Liquid Sky"
        GalleryItem30.Hint = "London Liquid Sky"
        GalleryItem30.ImageOptions.HoverImage = CType(componentresourcemanager1.GetObject("resource.HoverImage12"), System.Drawing.Image)
        GalleryItem30.ImageOptions.Image = CType(componentresourcemanager1.GetObject("resource.Image12"), System.Drawing.Image)
        GalleryItem30.Tag = "London Liquid Sky"
        GalleryItem30.Value = "London Liquid Sky"
        GalleryItem31.Caption = "Metropolis"
        GalleryItem31.Hint = "Metropolis"
        GalleryItem31.ImageOptions.HoverImage = CType(componentresourcemanager1.GetObject("resource.HoverImage13"), System.Drawing.Image)
        GalleryItem31.ImageOptions.Image = CType(componentresourcemanager1.GetObject("resource.Image13"), System.Drawing.Image)
        GalleryItem31.Tag = "Metropolis"
        GalleryItem31.Value = "Metropolis"
        GalleryItem32.Caption = "Metropolis Dark"
        GalleryItem32.Hint = "Metropolis Dark"
        GalleryItem32.ImageOptions.HoverImage = CType(componentresourcemanager1.GetObject("resource.HoverImage14"), System.Drawing.Image)
        GalleryItem32.ImageOptions.Image = CType(componentresourcemanager1.GetObject("resource.Image14"), System.Drawing.Image)
        GalleryItem32.Tag = "Metropolis Dark"
        GalleryItem32.Value = "Metropolis Dark"
        GalleryItem33.Caption = "Money Twins"
        GalleryItem33.Hint = "Money Twins"
        GalleryItem33.ImageOptions.HoverImage = CType(componentresourcemanager1.GetObject("resource.HoverImage15"), System.Drawing.Image)
        GalleryItem33.ImageOptions.Image = CType(componentresourcemanager1.GetObject("resource.Image15"), System.Drawing.Image)
        GalleryItem33.Tag = "Money Twins"
        GalleryItem33.Value = "Money Twins"
        GalleryItem34.Caption = "Office 2007 Black"
        GalleryItem34.Hint = "Office 2007 Black"
        GalleryItem34.ImageOptions.HoverImage = CType(componentresourcemanager1.GetObject("resource.HoverImage16"), System.Drawing.Image)
        GalleryItem34.ImageOptions.Image = CType(componentresourcemanager1.GetObject("resource.Image16"), System.Drawing.Image)
        GalleryItem34.Tag = "Office 2007 Black"
        GalleryItem34.Value = "Office 2007 Black"
        GalleryItem35.Caption = "Office 2007 Blue"
        GalleryItem35.Hint = "Office 2007 Blue"
        GalleryItem35.ImageOptions.HoverImage = CType(componentresourcemanager1.GetObject("resource.HoverImage17"), System.Drawing.Image)
        GalleryItem35.ImageOptions.Image = CType(componentresourcemanager1.GetObject("resource.Image17"), System.Drawing.Image)
        GalleryItem35.Tag = "Office 2007 Blue"
        GalleryItem35.Value = "Office 2007 Blue"
        GalleryItem36.Caption = "Office 2007 Green"
        GalleryItem36.Hint = "Office 2007 Green"
        GalleryItem36.ImageOptions.HoverImage = CType(componentresourcemanager1.GetObject("resource.HoverImage18"), System.Drawing.Image)
        GalleryItem36.ImageOptions.Image = CType(componentresourcemanager1.GetObject("resource.Image18"), System.Drawing.Image)
        GalleryItem36.Tag = "Office 2007 Green"
        GalleryItem36.Value = "Office 2007 Green"
        GalleryItem37.Caption = "Office 2007 Pink"
        GalleryItem37.Hint = "Office 2007 Pink"
        GalleryItem37.ImageOptions.HoverImage = CType(componentresourcemanager1.GetObject("resource.HoverImage19"), System.Drawing.Image)
        GalleryItem37.ImageOptions.Image = CType(componentresourcemanager1.GetObject("resource.Image19"), System.Drawing.Image)
        GalleryItem37.Tag = "Office 2007 Pink"
        GalleryItem37.Value = "Office 2007 Pink"
        GalleryItem38.Caption = "Office 2007 Silver"
        GalleryItem38.Hint = "Office 2007 Silver"
        GalleryItem38.ImageOptions.HoverImage = CType(componentresourcemanager1.GetObject("resource.HoverImage20"), System.Drawing.Image)
        GalleryItem38.ImageOptions.Image = CType(componentresourcemanager1.GetObject("resource.Image20"), System.Drawing.Image)
        GalleryItem38.Tag = "Office 2007 Silver"
        GalleryItem38.Value = "Office 2007 Silver"
        GalleryItem39.Caption = "Seven"
        GalleryItem39.Hint = "Seven"
        GalleryItem39.ImageOptions.HoverImage = CType(componentresourcemanager1.GetObject("resource.HoverImage21"), System.Drawing.Image)
        GalleryItem39.ImageOptions.Image = CType(componentresourcemanager1.GetObject("resource.Image21"), System.Drawing.Image)
        GalleryItem39.Tag = "Seven"
        GalleryItem39.Value = "Seven"
        GalleryItem40.Caption = "Sharp"
        GalleryItem40.Hint = "Sharp"
        GalleryItem40.ImageOptions.HoverImage = CType(componentresourcemanager1.GetObject("resource.HoverImage22"), System.Drawing.Image)
        GalleryItem40.ImageOptions.Image = CType(componentresourcemanager1.GetObject("resource.Image22"), System.Drawing.Image)
        GalleryItem40.Tag = "Sharp"
        GalleryItem40.Value = "Sharp"
        GalleryItem41.Caption = "Sharp Plus"
        GalleryItem41.Hint = "Sharp Plus"
        GalleryItem41.ImageOptions.HoverImage = CType(componentresourcemanager1.GetObject("resource.HoverImage23"), System.Drawing.Image)
        GalleryItem41.ImageOptions.Image = CType(componentresourcemanager1.GetObject("resource.Image23"), System.Drawing.Image)
        GalleryItem41.Tag = "Sharp Plus"
        GalleryItem41.Value = "Sharp Plus"
        GalleryItem42.Caption = "Stardust"
        GalleryItem42.Hint = "Stardust"
        GalleryItem42.ImageOptions.HoverImage = CType(componentresourcemanager1.GetObject("resource.HoverImage24"), System.Drawing.Image)
        GalleryItem42.ImageOptions.Image = CType(componentresourcemanager1.GetObject("resource.Image24"), System.Drawing.Image)
        GalleryItem42.Tag = "Stardust"
        GalleryItem42.Value = "Stardust"
        GalleryItem43.Caption = "The Asphalt World"
        GalleryItem43.Hint = "The Asphalt World"
        GalleryItem43.ImageOptions.HoverImage = CType(componentresourcemanager1.GetObject("resource.HoverImage25"), System.Drawing.Image)
        GalleryItem43.ImageOptions.Image = CType(componentresourcemanager1.GetObject("resource.Image25"), System.Drawing.Image)
        GalleryItem43.Tag = "The Asphalt World"
        GalleryItem43.Value = "The Asphalt World"
        GalleryItemGroup2.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {GalleryItem18, GalleryItem19, GalleryItem20, GalleryItem21, GalleryItem22, GalleryItem23, GalleryItem24, GalleryItem25, GalleryItem26, GalleryItem27, GalleryItem28, GalleryItem29, GalleryItem30, GalleryItem31, GalleryItem32, GalleryItem33, GalleryItem34, GalleryItem35, GalleryItem36, GalleryItem37, GalleryItem38, GalleryItem39, GalleryItem40, GalleryItem41, GalleryItem42, GalleryItem43})
        GalleryItemGroup3.Caption = "Theme Skins"
        GalleryItem44.Caption = "Pumpkin"
        GalleryItem44.Hint = "Pumpkin"
        GalleryItem44.ImageOptions.HoverImage = CType(componentresourcemanager1.GetObject("resource.HoverImage26"), System.Drawing.Image)
        GalleryItem44.ImageOptions.Image = CType(componentresourcemanager1.GetObject("resource.Image26"), System.Drawing.Image)
        GalleryItem44.Tag = "Pumpkin"
        GalleryItem44.Value = "Pumpkin"
        GalleryItem45.Caption = "Springtime"
        GalleryItem45.Hint = "Springtime"
        GalleryItem45.ImageOptions.HoverImage = CType(componentresourcemanager1.GetObject("resource.HoverImage27"), System.Drawing.Image)
        GalleryItem45.ImageOptions.Image = CType(componentresourcemanager1.GetObject("resource.Image27"), System.Drawing.Image)
        GalleryItem45.Tag = "Springtime"
        GalleryItem45.Value = "Springtime"
        GalleryItem46.Caption = "Summer"
        GalleryItem46.Hint = "Summer"
        GalleryItem46.ImageOptions.HoverImage = CType(componentresourcemanager1.GetObject("resource.HoverImage28"), System.Drawing.Image)
        GalleryItem46.ImageOptions.Image = CType(componentresourcemanager1.GetObject("resource.Image28"), System.Drawing.Image)
        GalleryItem46.Tag = "Summer 2008"
        GalleryItem46.Value = "Summer 2008"
        GalleryItem47.Caption = "Valentine"
        GalleryItem47.Hint = "Valentine"
        GalleryItem47.ImageOptions.HoverImage = CType(componentresourcemanager1.GetObject("resource.HoverImage29"), System.Drawing.Image)
        GalleryItem47.ImageOptions.Image = CType(componentresourcemanager1.GetObject("resource.Image29"), System.Drawing.Image)
        GalleryItem47.Tag = "Valentine"
        GalleryItem47.Value = "Valentine"
        GalleryItem48.Caption = "Xmas (Blue)"
        GalleryItem48.Hint = "Xmas (Blue)"
        GalleryItem48.ImageOptions.HoverImage = CType(componentresourcemanager1.GetObject("resource.HoverImage30"), System.Drawing.Image)
        GalleryItem48.ImageOptions.Image = CType(componentresourcemanager1.GetObject("resource.Image30"), System.Drawing.Image)
        GalleryItem48.Tag = "Xmas 2008 Blue"
        GalleryItem48.Value = "Xmas 2008 Blue"
        GalleryItem49.Caption = "McSkin"
        GalleryItem49.Hint = "McSkin"
        GalleryItem49.ImageOptions.HoverImage = CType(componentresourcemanager1.GetObject("resource.HoverImage31"), System.Drawing.Image)
        GalleryItem49.ImageOptions.Image = CType(componentresourcemanager1.GetObject("resource.Image31"), System.Drawing.Image)
        GalleryItem49.Tag = "McSkin"
        GalleryItem49.Value = "McSkin"
        GalleryItem50.Caption = "Blueprint"
        GalleryItem50.Hint = "Blueprint"
        GalleryItem50.ImageOptions.HoverImage = CType(componentresourcemanager1.GetObject("resource.HoverImage32"), System.Drawing.Image)
        GalleryItem50.ImageOptions.Image = CType(componentresourcemanager1.GetObject("resource.Image32"), System.Drawing.Image)
        GalleryItem50.Tag = "Blueprint"
        GalleryItem50.Value = "Blueprint"
        GalleryItem51.Caption = "Whiteprint"
        GalleryItem51.Hint = "Whiteprint"
        GalleryItem51.ImageOptions.HoverImage = CType(componentresourcemanager1.GetObject("resource.HoverImage33"), System.Drawing.Image)
        GalleryItem51.ImageOptions.Image = CType(componentresourcemanager1.GetObject("resource.Image33"), System.Drawing.Image)
        GalleryItem51.Tag = "Whiteprint"
        GalleryItem51.Value = "Whiteprint"
        GalleryItemGroup3.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {GalleryItem44, GalleryItem45, GalleryItem46, GalleryItem47, GalleryItem48, GalleryItem49, GalleryItem50, GalleryItem51})
        GalleryItemGroup4.Caption = "Custom Skins"
        GalleryItem52.Caption = "DevExpress Design"
        GalleryItem52.Hint = "DevExpress Design"
        GalleryItem52.ImageOptions.HoverImage = CType(componentresourcemanager1.GetObject("resource.HoverImage34"), System.Drawing.Image)
        GalleryItem52.ImageOptions.Image = CType(componentresourcemanager1.GetObject("resource.Image34"), System.Drawing.Image)
        GalleryItem52.Tag = "DevExpress Design"
        GalleryItem52.Value = "DevExpress Design"
        GalleryItemGroup4.Items.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItem() {GalleryItem52})
        Me.DashboardSkinsBarItem1.Gallery.Groups.AddRange(New DevExpress.XtraBars.Ribbon.GalleryItemGroup() {GalleryItemGroup1, GalleryItemGroup2, GalleryItemGroup3, GalleryItemGroup4})
        Me.DashboardSkinsBarItem1.Gallery.ImageSize = New System.Drawing.Size(16, 16)
        Me.DashboardSkinsBarItem1.Gallery.ItemCheckMode = DevExpress.XtraBars.Ribbon.Gallery.ItemCheckMode.SingleRadio
        Me.DashboardSkinsBarItem1.Gallery.ItemImageLayout = DevExpress.Utils.Drawing.ImageLayoutMode.ZoomInside
        Me.DashboardSkinsBarItem1.Gallery.ItemImageLocation = DevExpress.Utils.Locations.Top
        SkinPaddingEdges2.Left = 8
        SkinPaddingEdges2.Right = 8
        Me.DashboardSkinsBarItem1.Gallery.ItemImagePadding = SkinPaddingEdges2
        Me.DashboardSkinsBarItem1.Gallery.ScaleImages = DevExpress.Utils.DefaultBoolean.[False]
        Me.DashboardSkinsBarItem1.Id = 87
        Me.DashboardSkinsBarItem1.ImageOptions.SvgImage = CType(componentresourcemanager1.GetObject("DashboardSkinsBarItem1.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.DashboardSkinsBarItem1.Name = "DashboardSkinsBarItem1"
        '
        'EditFilterBarItem1
        '
        Me.EditFilterBarItem1.Id = 88
        Me.EditFilterBarItem1.Name = "EditFilterBarItem1"
        '
        'ClearFilterBarItem1
        '
        Me.ClearFilterBarItem1.Id = 89
        Me.ClearFilterBarItem1.Name = "ClearFilterBarItem1"
        '
        'IgnoreMasterFiltersBarItem1
        '
        Me.IgnoreMasterFiltersBarItem1.Id = 90
        Me.IgnoreMasterFiltersBarItem1.Name = "IgnoreMasterFiltersBarItem1"
        '
        'ShowItemCaptionBarItem1
        '
        Me.ShowItemCaptionBarItem1.Id = 91
        Me.ShowItemCaptionBarItem1.Name = "ShowItemCaptionBarItem1"
        '
        'EditItemNamesBarItem1
        '
        Me.EditItemNamesBarItem1.Id = 92
        Me.EditItemNamesBarItem1.Name = "EditItemNamesBarItem1"
        '
        'PivotInitialStateBarItem1
        '
        Me.PivotInitialStateBarItem1.Id = 93
        Me.PivotInitialStateBarItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.PivotAutoExpandColumnBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PivotAutoExpandRowBarItem1)})
        Me.PivotInitialStateBarItem1.Name = "PivotInitialStateBarItem1"
        Me.PivotInitialStateBarItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'PivotAutoExpandColumnBarItem1
        '
        Me.PivotAutoExpandColumnBarItem1.Id = 94
        Me.PivotAutoExpandColumnBarItem1.Name = "PivotAutoExpandColumnBarItem1"
        '
        'PivotAutoExpandRowBarItem1
        '
        Me.PivotAutoExpandRowBarItem1.Id = 95
        Me.PivotAutoExpandRowBarItem1.Name = "PivotAutoExpandRowBarItem1"
        '
        'PivotShowTotalsBarItem1
        '
        Me.PivotShowTotalsBarItem1.Id = 96
        Me.PivotShowTotalsBarItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.PivotShowColumnTotalsBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PivotShowRowTotalsBarItem1)})
        Me.PivotShowTotalsBarItem1.Name = "PivotShowTotalsBarItem1"
        Me.PivotShowTotalsBarItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'PivotShowColumnTotalsBarItem1
        '
        Me.PivotShowColumnTotalsBarItem1.Id = 97
        Me.PivotShowColumnTotalsBarItem1.Name = "PivotShowColumnTotalsBarItem1"
        '
        'PivotShowRowTotalsBarItem1
        '
        Me.PivotShowRowTotalsBarItem1.Id = 98
        Me.PivotShowRowTotalsBarItem1.Name = "PivotShowRowTotalsBarItem1"
        '
        'PivotShowGrandTotalsBarItem1
        '
        Me.PivotShowGrandTotalsBarItem1.Id = 99
        Me.PivotShowGrandTotalsBarItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.PivotShowColumnGrandTotalsBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PivotShowRowGrandTotalsBarItem1)})
        Me.PivotShowGrandTotalsBarItem1.Name = "PivotShowGrandTotalsBarItem1"
        Me.PivotShowGrandTotalsBarItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'PivotShowColumnGrandTotalsBarItem1
        '
        Me.PivotShowColumnGrandTotalsBarItem1.Id = 100
        Me.PivotShowColumnGrandTotalsBarItem1.Name = "PivotShowColumnGrandTotalsBarItem1"
        '
        'PivotShowRowGrandTotalsBarItem1
        '
        Me.PivotShowRowGrandTotalsBarItem1.Id = 101
        Me.PivotShowRowGrandTotalsBarItem1.Name = "PivotShowRowGrandTotalsBarItem1"
        '
        'PivotLayoutTypeBarItem1
        '
        Me.PivotLayoutTypeBarItem1.Id = 102
        Me.PivotLayoutTypeBarItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.PivotLayoutTypeCompactBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PivotLayoutTypeTabularBarItem1)})
        Me.PivotLayoutTypeBarItem1.Name = "PivotLayoutTypeBarItem1"
        Me.PivotLayoutTypeBarItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'PivotLayoutTypeCompactBarItem1
        '
        Me.PivotLayoutTypeCompactBarItem1.Id = 103
        Me.PivotLayoutTypeCompactBarItem1.Name = "PivotLayoutTypeCompactBarItem1"
        '
        'PivotLayoutTypeTabularBarItem1
        '
        Me.PivotLayoutTypeTabularBarItem1.Id = 104
        Me.PivotLayoutTypeTabularBarItem1.Name = "PivotLayoutTypeTabularBarItem1"
        '
        'PivotRowTotalsPositionBarItem1
        '
        Me.PivotRowTotalsPositionBarItem1.Id = 105
        Me.PivotRowTotalsPositionBarItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.PivotRowTotalsPositionTopBarItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.PivotRowTotalsPositionBottomBarItem1)})
        Me.PivotRowTotalsPositionBarItem1.Name = "PivotRowTotalsPositionBarItem1"
        Me.PivotRowTotalsPositionBarItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'PivotRowTotalsPositionTopBarItem1
        '
        Me.PivotRowTotalsPositionTopBarItem1.Id = 106
        Me.PivotRowTotalsPositionTopBarItem1.Name = "PivotRowTotalsPositionTopBarItem1"
        '
        'PivotRowTotalsPositionBottomBarItem1
        '
        Me.PivotRowTotalsPositionBottomBarItem1.Id = 107
        Me.PivotRowTotalsPositionBottomBarItem1.Name = "PivotRowTotalsPositionBottomBarItem1"
        '
        'PivotColumnTotalsPositionBarItem1
        '
        Me.PivotColumnTotalsPositionBarItem1.Id = 108
    End Sub

End Class
End Namespace
