Namespace allaNia
Partial Class Form4
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()
        Me.FilteringRibbonPageGroup10.ItemLinks.Add(Me.EditFilterBarItem1)
        Me.FilteringRibbonPageGroup10.ItemLinks.Add(Me.ClearFilterBarItem1)
        Me.FilteringRibbonPageGroup10.Name = "FilteringRibbonPageGroup10"
        '
        'MasterFilterRibbonPageGroup8
        '
        Me.MasterFilterRibbonPageGroup8.ItemLinks.Add(Me.MasterFilterBarItem1)
        Me.MasterFilterRibbonPageGroup8.ItemLinks.Add(Me.MultipleValuesMasterFilterBarItem1)
        Me.MasterFilterRibbonPageGroup8.Name = "MasterFilterRibbonPageGroup8"
        '
        'InteractivitySettingsRibbonPageGroup10
        '
        Me.InteractivitySettingsRibbonPageGroup10.ItemLinks.Add(Me.CrossDataSourceFilteringBarItem1)
        Me.InteractivitySettingsRibbonPageGroup10.ItemLinks.Add(Me.IgnoreMasterFiltersBarItem1)
        Me.InteractivitySettingsRibbonPageGroup10.Name = "InteractivitySettingsRibbonPageGroup10"
        '
        'GeoPointMapClusterizationRibbonPageGroup1
        '
        Me.GeoPointMapClusterizationRibbonPageGroup1.ItemLinks.Add(Me.GeoPointMapClusterizationBarItem1)
        Me.GeoPointMapClusterizationRibbonPageGroup1.Name = "GeoPointMapClusterizationRibbonPageGroup1"
        '
        'DashboardItemDesignRibbonPage10
        '
        Me.DashboardItemDesignRibbonPage10.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.CommonItemDesignRibbonPageGroup10, Me.MapShapefileRibbonPageGroup2, Me.MapNavigationPageGroup2, Me.MapShapeLabelsAttributePageGroup2})
        Me.DashboardItemDesignRibbonPage10.Name = "DashboardItemDesignRibbonPage10"
        Me.DashboardItemDesignRibbonPage10.Visible = False
        '
        'CommonItemDesignRibbonPageGroup10
        '
        Me.CommonItemDesignRibbonPageGroup10.ItemLinks.Add(Me.ShowItemCaptionBarItem1)
        Me.CommonItemDesignRibbonPageGroup10.ItemLinks.Add(Me.EditItemNamesBarItem1)
        Me.CommonItemDesignRibbonPageGroup10.Name = "CommonItemDesignRibbonPageGroup10"
        '
        'MapShapefileRibbonPageGroup2
        '
        Me.MapShapefileRibbonPageGroup2.ItemLinks.Add(Me.MapLoadBarItem1)
        Me.MapShapefileRibbonPageGroup2.ItemLinks.Add(Me.MapImportBarItem1)
        Me.MapShapefileRibbonPageGroup2.ItemLinks.Add(Me.MapDefaultShapefileBarItem1)
        Me.MapShapefileRibbonPageGroup2.Name = "MapShapefileRibbonPageGroup2"
        '
        'MapNavigationPageGroup2
        '
        Me.MapNavigationPageGroup2.ItemLinks.Add(Me.MapLockNavigationBarItem1)
        Me.MapNavigationPageGroup2.ItemLinks.Add(Me.MapFullExtentBarItem1)
        Me.MapNavigationPageGroup2.Name = "MapNavigationPageGroup2"
        '
        'MapShapeLabelsAttributePageGroup2
        '
        Me.MapShapeLabelsAttributePageGroup2.ItemLinks.Add(Me.MapShapeTitleAttributeBarItem1)
        Me.MapShapeLabelsAttributePageGroup2.Name = "MapShapeLabelsAttributePageGroup2"
        '
        'BubbleMapToolsRibbonPageCategory1
        '
        Me.BubbleMapToolsRibbonPageCategory1.Control = Me.DashboardDesigner1
        Me.BubbleMapToolsRibbonPageCategory1.Name = "BubbleMapToolsRibbonPageCategory1"
        Me.BubbleMapToolsRibbonPageCategory1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.DataRibbonPage11, Me.DashboardItemDesignRibbonPage11})
        Me.BubbleMapToolsRibbonPageCategory1.Visible = False
        '
        'DataRibbonPage11
        '
        Me.DataRibbonPage11.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.FilteringRibbonPageGroup11, Me.MasterFilterRibbonPageGroup9, Me.InteractivitySettingsRibbonPageGroup11, Me.GeoPointMapClusterizationRibbonPageGroup2})
        Me.DataRibbonPage11.Name = "DataRibbonPage11"
        Me.DataRibbonPage11.Visible = False
        '
        'FilteringRibbonPageGroup11
        '
        Me.FilteringRibbonPageGroup11.ItemLinks.Add(Me.EditFilterBarItem1)
        Me.FilteringRibbonPageGroup11.ItemLinks.Add(Me.ClearFilterBarItem1)
        Me.FilteringRibbonPageGroup11.Name = "FilteringRibbonPageGroup11"
        '
        'MasterFilterRibbonPageGroup9
        '
        Me.MasterFilterRibbonPageGroup9.ItemLinks.Add(Me.MasterFilterBarItem1)
        Me.MasterFilterRibbonPageGroup9.ItemLinks.Add(Me.MultipleValuesMasterFilterBarItem1)
        Me.MasterFilterRibbonPageGroup9.Name = "MasterFilterRibbonPageGroup9"
        '
        'InteractivitySettingsRibbonPageGroup11
        '
        Me.InteractivitySettingsRibbonPageGroup11.ItemLinks.Add(Me.CrossDataSourceFilteringBarItem1)
        Me.InteractivitySettingsRibbonPageGroup11.ItemLinks.Add(Me.IgnoreMasterFiltersBarItem1)
        Me.InteractivitySettingsRibbonPageGroup11.Name = "InteractivitySettingsRibbonPageGroup11"
        '
        'GeoPointMapClusterizationRibbonPageGroup2
        '
        Me.GeoPointMapClusterizationRibbonPageGroup2.ItemLinks.Add(Me.GeoPointMapClusterizationBarItem1)
        Me.GeoPointMapClusterizationRibbonPageGroup2.Name = "GeoPointMapClusterizationRibbonPageGroup2"
        '
        'DashboardItemDesignRibbonPage11
        '
        Me.DashboardItemDesignRibbonPage11.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.CommonItemDesignRibbonPageGroup11, Me.MapShapefileRibbonPageGroup3, Me.MapNavigationPageGroup3, Me.MapShapeLabelsAttributePageGroup3, Me.MapLegendPositionPageGroup2, Me.WeightedLegendPageGroup1})
        Me.DashboardItemDesignRibbonPage11.Name = "DashboardItemDesignRibbonPage11"
        Me.DashboardItemDesignRibbonPage11.Visible = False
        '
        'CommonItemDesignRibbonPageGroup11
        '
        Me.CommonItemDesignRibbonPageGroup11.ItemLinks.Add(Me.ShowItemCaptionBarItem1)
        Me.CommonItemDesignRibbonPageGroup11.ItemLinks.Add(Me.EditItemNamesBarItem1)
        Me.CommonItemDesignRibbonPageGroup11.Name = "CommonItemDesignRibbonPageGroup11"
        '
        'MapShapefileRibbonPageGroup3
        '
        Me.MapShapefileRibbonPageGroup3.ItemLinks.Add(Me.MapLoadBarItem1)
        Me.MapShapefileRibbonPageGroup3.ItemLinks.Add(Me.MapImportBarItem1)
        Me.MapShapefileRibbonPageGroup3.ItemLinks.Add(Me.MapDefaultShapefileBarItem1)
        Me.MapShapefileRibbonPageGroup3.Name = "MapShapefileRibbonPageGroup3"
        '
        'MapNavigationPageGroup3
        '
        Me.MapNavigationPageGroup3.ItemLinks.Add(Me.MapLockNavigationBarItem1)
        Me.MapNavigationPageGroup3.ItemLinks.Add(Me.MapFullExtentBarItem1)
        Me.MapNavigationPageGroup3.Name = "MapNavigationPageGroup3"
        '
        'MapShapeLabelsAttributePageGroup3
        '
        Me.MapShapeLabelsAttributePageGroup3.ItemLinks.Add(Me.MapShapeTitleAttributeBarItem1)
        Me.MapShapeLabelsAttributePageGroup3.Name = "MapShapeLabelsAttributePageGroup3"
        '
        'MapLegendPositionPageGroup2
        '
        Me.MapLegendPositionPageGroup2.ItemLinks.Add(Me.MapShowLegendBarItem1)
        Me.MapLegendPositionPageGroup2.ItemLinks.Add(Me.GalleryMapLegendPositionItem1)
        Me.MapLegendPositionPageGroup2.Name = "MapLegendPositionPageGroup2"
        '
        'WeightedLegendPageGroup1
        '
        Me.WeightedLegendPageGroup1.ItemLinks.Add(Me.ChangeWeightedLegendTypeBarItem1)
        Me.WeightedLegendPageGroup1.ItemLinks.Add(Me.GalleryWeightedLegendPositionItem1)
        Me.WeightedLegendPageGroup1.Name = "WeightedLegendPageGroup1"
        '
        'PieMapToolsRibbonPageCategory1
        '
        Me.PieMapToolsRibbonPageCategory1.Control = Me.DashboardDesigner1
        Me.PieMapToolsRibbonPageCategory1.Name = "PieMapToolsRibbonPageCategory1"
        Me.PieMapToolsRibbonPageCategory1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.DataRibbonPage12, Me.DashboardItemDesignRibbonPage12})
        Me.PieMapToolsRibbonPageCategory1.Visible = False
        '
        'DataRibbonPage12
        '
        Me.DataRibbonPage12.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.FilteringRibbonPageGroup12, Me.MasterFilterRibbonPageGroup10, Me.InteractivitySettingsRibbonPageGroup12, Me.GeoPointMapClusterizationRibbonPageGroup3})
        Me.DataRibbonPage12.Name = "DataRibbonPage12"
        Me.DataRibbonPage12.Visible = False
        '
        'FilteringRibbonPageGroup12
        '
        Me.FilteringRibbonPageGroup12.ItemLinks.Add(Me.EditFilterBarItem1)
        Me.FilteringRibbonPageGroup12.ItemLinks.Add(Me.ClearFilterBarItem1)
        Me.FilteringRibbonPageGroup12.Name = "FilteringRibbonPageGroup12"
        '
        'MasterFilterRibbonPageGroup10
        '
        Me.MasterFilterRibbonPageGroup10.ItemLinks.Add(Me.MasterFilterBarItem1)
        Me.MasterFilterRibbonPageGroup10.ItemLinks.Add(Me.MultipleValuesMasterFilterBarItem1)
        Me.MasterFilterRibbonPageGroup10.Name = "MasterFilterRibbonPageGroup10"
        '
        'InteractivitySettingsRibbonPageGroup12
        '
        Me.InteractivitySettingsRibbonPageGroup12.ItemLinks.Add(Me.CrossDataSourceFilteringBarItem1)
        Me.InteractivitySettingsRibbonPageGroup12.ItemLinks.Add(Me.IgnoreMasterFiltersBarItem1)
        Me.InteractivitySettingsRibbonPageGroup12.Name = "InteractivitySettingsRibbonPageGroup12"
        '
        'GeoPointMapClusterizationRibbonPageGroup3
        '
        Me.GeoPointMapClusterizationRibbonPageGroup3.ItemLinks.Add(Me.GeoPointMapClusterizationBarItem1)
        Me.GeoPointMapClusterizationRibbonPageGroup3.Name = "GeoPointMapClusterizationRibbonPageGroup3"
        '
        'DashboardItemDesignRibbonPage12
        '
        Me.DashboardItemDesignRibbonPage12.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.CommonItemDesignRibbonPageGroup12, Me.MapShapefileRibbonPageGroup4, Me.MapNavigationPageGroup4, Me.MapShapeLabelsAttributePageGroup4, Me.MapLegendPositionPageGroup3, Me.WeightedLegendPageGroup2, Me.PieMapOptionsPageGroup1, Me.ColoringOptionsRibbonPageGroup5})
        Me.DashboardItemDesignRibbonPage12.Name = "DashboardItemDesignRibbonPage12"
        Me.DashboardItemDesignRibbonPage12.Visible = False
        '
        'CommonItemDesignRibbonPageGroup12
        '
        Me.CommonItemDesignRibbonPageGroup12.ItemLinks.Add(Me.ShowItemCaptionBarItem1)
        Me.CommonItemDesignRibbonPageGroup12.ItemLinks.Add(Me.EditItemNamesBarItem1)
        Me.CommonItemDesignRibbonPageGroup12.Name = "CommonItemDesignRibbonPageGroup12"
        '
        'MapShapefileRibbonPageGroup4
        '
        Me.MapShapefileRibbonPageGroup4.ItemLinks.Add(Me.MapLoadBarItem1)
        Me.MapShapefileRibbonPageGroup4.ItemLinks.Add(Me.MapImportBarItem1)
        Me.MapShapefileRibbonPageGroup4.ItemLinks.Add(Me.MapDefaultShapefileBarItem1)
        Me.MapShapefileRibbonPageGroup4.Name = "MapShapefileRibbonPageGroup4"
        '
        'MapNavigationPageGroup4
        '
        Me.MapNavigationPageGroup4.ItemLinks.Add(Me.MapLockNavigationBarItem1)
        Me.MapNavigationPageGroup4.ItemLinks.Add(Me.MapFullExtentBarItem1)
        Me.MapNavigationPageGroup4.Name = "MapNavigationPageGroup4"
        '
        'MapShapeLabelsAttributePageGroup4
        '
        Me.MapShapeLabelsAttributePageGroup4.ItemLinks.Add(Me.MapShapeTitleAttributeBarItem1)
        Me.MapShapeLabelsAttributePageGroup4.Name = "MapShapeLabelsAttributePageGroup4"
        '
        'MapLegendPositionPageGroup3
        '
        Me.MapLegendPositionPageGroup3.ItemLinks.Add(Me.MapShowLegendBarItem1)
        Me.MapLegendPositionPageGroup3.ItemLinks.Add(Me.GalleryMapLegendPositionItem1)
        Me.MapLegendPositionPageGroup3.Name = "MapLegendPositionPageGroup3"
        '
        'WeightedLegendPageGroup2
        '
        Me.WeightedLegendPageGroup2.ItemLinks.Add(Me.ChangeWeightedLegendTypeBarItem1)
        Me.WeightedLegendPageGroup2.ItemLinks.Add(Me.GalleryWeightedLegendPositionItem1)
        Me.WeightedLegendPageGroup2.Name = "WeightedLegendPageGroup2"
        '
        'PieMapOptionsPageGroup1
        '
        Me.PieMapOptionsPageGroup1.ItemLinks.Add(Me.PieMapIsWeightedBarItem1)
        Me.PieMapOptionsPageGroup1.Name = "PieMapOptionsPageGroup1"
        '
        'ColoringOptionsRibbonPageGroup5
        '
        Me.ColoringOptionsRibbonPageGroup5.ItemLinks.Add(Me.UseGlobalColorsBarItem1)
        Me.ColoringOptionsRibbonPageGroup5.ItemLinks.Add(Me.UseLocalColorsBarItem1)
        Me.ColoringOptionsRibbonPageGroup5.ItemLinks.Add(Me.EditActualColorsBarItem1)
        Me.ColoringOptionsRibbonPageGroup5.Name = "ColoringOptionsRibbonPageGroup5"
        '
        'FilterElementToolsRibbonPageCategory1
        '
        Me.FilterElementToolsRibbonPageCategory1.Control = Me.DashboardDesigner1
        Me.FilterElementToolsRibbonPageCategory1.Name = "FilterElementToolsRibbonPageCategory1"
        Me.FilterElementToolsRibbonPageCategory1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.DataRibbonPage13, Me.DashboardItemDesignRibbonPage13})
        Me.FilterElementToolsRibbonPageCategory1.Visible = False
        '
        'DataRibbonPage13
        '
        Me.DataRibbonPage13.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.FilteringRibbonPageGroup13, Me.InteractivitySettingsRibbonPageGroup13})
        Me.DataRibbonPage13.Name = "DataRibbonPage13"
        Me.DataRibbonPage13.Visible = False
        '
        'FilteringRibbonPageGroup13
        '
        Me.FilteringRibbonPageGroup13.ItemLinks.Add(Me.EditFilterBarItem1)
        Me.FilteringRibbonPageGroup13.ItemLinks.Add(Me.ClearFilterBarItem1)
        Me.FilteringRibbonPageGroup13.Name = "FilteringRibbonPageGroup13"
        '
        'InteractivitySettingsRibbonPageGroup13
        '
        Me.InteractivitySettingsRibbonPageGroup13.ItemLinks.Add(Me.CrossDataSourceFilteringBarItem1)
        Me.InteractivitySettingsRibbonPageGroup13.ItemLinks.Add(Me.IgnoreMasterFiltersBarItem1)
        Me.InteractivitySettingsRibbonPageGroup13.Name = "InteractivitySettingsRibbonPageGroup13"
        '
        'DashboardItemDesignRibbonPage13
        '
        Me.DashboardItemDesignRibbonPage13.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.CommonItemDesignRibbonPageGroup13, Me.FilterElementTypeRibbonPageGroup1, Me.FilterElementItemOptionsRibbonPageGroup1, Me.TreeViewOptionsRibbonPageGroup1, Me.TreeViewLayoutRibbonPageGroup1})
        Me.DashboardItemDesignRibbonPage13.Name = "DashboardItemDesignRibbonPage13"
        Me.DashboardItemDesignRibbonPage13.Visible = False
        '
        'CommonItemDesignRibbonPageGroup13
        '
        Me.CommonItemDesignRibbonPageGroup13.ItemLinks.Add(Me.ShowItemCaptionBarItem1)
        Me.CommonItemDesignRibbonPageGroup13.ItemLinks.Add(Me.EditItemNamesBarItem1)
        Me.CommonItemDesignRibbonPageGroup13.Name = "CommonItemDesignRibbonPageGroup13"
        '
        'FilterElementTypeRibbonPageGroup1
        '
        Me.FilterElementTypeRibbonPageGroup1.ItemLinks.Add(Me.ComboBoxStandardTypeBarItem1)
        Me.FilterElementTypeRibbonPageGroup1.ItemLinks.Add(Me.ComboBoxCheckedTypeBarItem1)
        Me.FilterElementTypeRibbonPageGroup1.ItemLinks.Add(Me.ListBoxCheckedTypeBarItem1)
        Me.FilterElementTypeRibbonPageGroup1.ItemLinks.Add(Me.ListBoxRadioTypeBarItem1)
        Me.FilterElementTypeRibbonPageGroup1.Name = "FilterElementTypeRibbonPageGroup1"
        Me.FilterElementTypeRibbonPageGroup1.Visible = False
        '
        'FilterElementItemOptionsRibbonPageGroup1
        '
        Me.FilterElementItemOptionsRibbonPageGroup1.ItemLinks.Add(Me.FilterElementShowAllValueBarItem1)
        Me.FilterElementItemOptionsRibbonPageGroup1.ItemLinks.Add(Me.FilterElementEnableSearchBarItem1)
        Me.FilterElementItemOptionsRibbonPageGroup1.Name = "FilterElementItemOptionsRibbonPageGroup1"
        Me.FilterElementItemOptionsRibbonPageGroup1.Visible = False
        '
        'TreeViewOptionsRibbonPageGroup1
        '
        Me.TreeViewOptionsRibbonPageGroup1.ItemLinks.Add(Me.FilterElementEnableSearchBarItem1)
        Me.TreeViewOptionsRibbonPageGroup1.Name = "TreeViewOptionsRibbonPageGroup1"
        Me.TreeViewOptionsRibbonPageGroup1.Visible = False
        '
        'TreeViewLayoutRibbonPageGroup1
        '
        Me.TreeViewLayoutRibbonPageGroup1.ItemLinks.Add(Me.TreeViewAutoExpandBarItem1)
        Me.TreeViewLayoutRibbonPageGroup1.Name = "TreeViewLayoutRibbonPageGroup1"
        Me.TreeViewLayoutRibbonPageGroup1.Visible = False
        '
        'BoundImageToolsRibbonPageCategory1
        '
        Me.BoundImageToolsRibbonPageCategory1.Control = Me.DashboardDesigner1
        Me.BoundImageToolsRibbonPageCategory1.Name = "BoundImageToolsRibbonPageCategory1"
        Me.BoundImageToolsRibbonPageCategory1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.DataRibbonPage14, Me.DashboardItemDesignRibbonPage14})
        Me.BoundImageToolsRibbonPageCategory1.Visible = False
        '
        'DataRibbonPage14
        '
        Me.DataRibbonPage14.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.FilteringRibbonPageGroup14, Me.InteractivitySettingsRibbonPageGroup14})
        Me.DataRibbonPage14.Name = "DataRibbonPage14"
        Me.DataRibbonPage14.Visible = False
        '
        'FilteringRibbonPageGroup14
        '
        Me.FilteringRibbonPageGroup14.ItemLinks.Add(Me.EditFilterBarItem1)
        Me.FilteringRibbonPageGroup14.ItemLinks.Add(Me.ClearFilterBarItem1)
        Me.FilteringRibbonPageGroup14.Name = "FilteringRibbonPageGroup14"
        '
        'InteractivitySettingsRibbonPageGroup14
        '
        Me.InteractivitySettingsRibbonPageGroup14.ItemLinks.Add(Me.IgnoreMasterFiltersBarItem1)
        Me.InteractivitySettingsRibbonPageGroup14.Name = "InteractivitySettingsRibbonPageGroup14"
        '
        'DashboardItemDesignRibbonPage14
        '
        Me.DashboardItemDesignRibbonPage14.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.CommonItemDesignRibbonPageGroup14, Me.ImageSizeModeRibbonPageGroup1, Me.ImageAlignmentRibbonPageGroup1})
        Me.DashboardItemDesignRibbonPage14.Name = "DashboardItemDesignRibbonPage14"
        Me.DashboardItemDesignRibbonPage14.Visible = False
        '
        'CommonItemDesignRibbonPageGroup14
        '
        Me.CommonItemDesignRibbonPageGroup14.ItemLinks.Add(Me.ShowItemCaptionBarItem1)
        Me.CommonItemDesignRibbonPageGroup14.ItemLinks.Add(Me.EditItemNamesBarItem1)
        Me.CommonItemDesignRibbonPageGroup14.Name = "CommonItemDesignRibbonPageGroup14"
        '
        'ImageSizeModeRibbonPageGroup1
        '
        Me.ImageSizeModeRibbonPageGroup1.ItemLinks.Add(Me.ImageSizeModeClipBarItem1)
        Me.ImageSizeModeRibbonPageGroup1.ItemLinks.Add(Me.ImageSizeModeStretchBarItem1)
        Me.ImageSizeModeRibbonPageGroup1.ItemLinks.Add(Me.ImageSizeModeSqueezeBarItem1)
        Me.ImageSizeModeRibbonPageGroup1.ItemLinks.Add(Me.ImageSizeModeZoomBarItem1)
        Me.ImageSizeModeRibbonPageGroup1.Name = "ImageSizeModeRibbonPageGroup1"
        '
        'ImageAlignmentRibbonPageGroup1
        '
        Me.ImageAlignmentRibbonPageGroup1.ItemLinks.Add(Me.ImageAlignmentTopLeftBarItem1)
        Me.ImageAlignmentRibbonPageGroup1.ItemLinks.Add(Me.ImageAlignmentCenterLeftBarItem1)
        Me.ImageAlignmentRibbonPageGroup1.ItemLinks.Add(Me.ImageAlignmentBottomLeftBarItem1)
        Me.ImageAlignmentRibbonPageGroup1.ItemLinks.Add(Me.ImageAlignmentTopCenterBarItem1)
        Me.ImageAlignmentRibbonPageGroup1.ItemLinks.Add(Me.ImageAlignmentCenterCenterBarItem1)
        Me.ImageAlignmentRibbonPageGroup1.ItemLinks.Add(Me.ImageAlignmentBottomCenterBarItem1)
        Me.ImageAlignmentRibbonPageGroup1.ItemLinks.Add(Me.ImageAlignmentTopRightBarItem1)
        Me.ImageAlignmentRibbonPageGroup1.ItemLinks.Add(Me.ImageAlignmentCenterRightBarItem1)
        Me.ImageAlignmentRibbonPageGroup1.ItemLinks.Add(Me.ImageAlignmentBottomRightBarItem1)
        Me.ImageAlignmentRibbonPageGroup1.Name = "ImageAlignmentRibbonPageGroup1"
        '
        'TextBoxToolsRibbonPageCategory1
        '
        Me.TextBoxToolsRibbonPageCategory1.Control = Me.DashboardDesigner1
        Me.TextBoxToolsRibbonPageCategory1.Name = "TextBoxToolsRibbonPageCategory1"
        Me.TextBoxToolsRibbonPageCategory1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.DataRibbonPage15, Me.DashboardItemDesignRibbonPage15})
        Me.TextBoxToolsRibbonPageCategory1.Visible = False
        '
        'DataRibbonPage15
        '
        Me.DataRibbonPage15.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.FilteringRibbonPageGroup15, Me.InteractivitySettingsRibbonPageGroup15})
        Me.DataRibbonPage15.Name = "DataRibbonPage15"
        Me.DataRibbonPage15.Visible = False
        '
        'FilteringRibbonPageGroup15
        '
        Me.FilteringRibbonPageGroup15.ItemLinks.Add(Me.EditFilterBarItem1)
        Me.FilteringRibbonPageGroup15.ItemLinks.Add(Me.ClearFilterBarItem1)
        Me.FilteringRibbonPageGroup15.Name = "FilteringRibbonPageGroup15"
        '
        'InteractivitySettingsRibbonPageGroup15
        '
        Me.InteractivitySettingsRibbonPageGroup15.ItemLinks.Add(Me.IgnoreMasterFiltersBarItem1)
        Me.InteractivitySettingsRibbonPageGroup15.Name = "InteractivitySettingsRibbonPageGroup15"
        '
        'DashboardItemDesignRibbonPage15
        '
        Me.DashboardItemDesignRibbonPage15.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.CommonItemDesignRibbonPageGroup15, Me.TextBoxEditingRibbonPageGroup1})
        Me.DashboardItemDesignRibbonPage15.Name = "DashboardItemDesignRibbonPage15"
        Me.DashboardItemDesignRibbonPage15.Visible = False
        '
        'CommonItemDesignRibbonPageGroup15
        '
        Me.CommonItemDesignRibbonPageGroup15.ItemLinks.Add(Me.ShowItemCaptionBarItem1)
        Me.CommonItemDesignRibbonPageGroup15.ItemLinks.Add(Me.EditItemNamesBarItem1)
        Me.CommonItemDesignRibbonPageGroup15.Name = "CommonItemDesignRibbonPageGroup15"
        '
        'TextBoxEditingRibbonPageGroup1
        '
        Me.TextBoxEditingRibbonPageGroup1.ItemLinks.Add(Me.TextBoxEditTextBarItem1)
        Me.TextBoxEditingRibbonPageGroup1.ItemLinks.Add(Me.TextBoxInsertFieldBarItem1)
        Me.TextBoxEditingRibbonPageGroup1.Name = "TextBoxEditingRibbonPageGroup1"
        '
        'TreemapToolsRibbonPageCategory1
        '
        Me.TreemapToolsRibbonPageCategory1.Control = Me.DashboardDesigner1
        Me.TreemapToolsRibbonPageCategory1.Name = "TreemapToolsRibbonPageCategory1"
        Me.TreemapToolsRibbonPageCategory1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.DataRibbonPage16, Me.DashboardItemDesignRibbonPage16})
        Me.TreemapToolsRibbonPageCategory1.Visible = False
        '
        'DataRibbonPage16
        '
        Me.DataRibbonPage16.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.FilteringRibbonPageGroup16, Me.MasterFilterRibbonPageGroup11, Me.InteractivitySettingsRibbonPageGroup16})
        Me.DataRibbonPage16.Name = "DataRibbonPage16"
        Me.DataRibbonPage16.Visible = False
        '
        'FilteringRibbonPageGroup16
        '
        Me.FilteringRibbonPageGroup16.ItemLinks.Add(Me.EditFilterBarItem1)
        Me.FilteringRibbonPageGroup16.ItemLinks.Add(Me.ClearFilterBarItem1)
        Me.FilteringRibbonPageGroup16.Name = "FilteringRibbonPageGroup16"
        '
        'MasterFilterRibbonPageGroup11
        '
        Me.MasterFilterRibbonPageGroup11.ItemLinks.Add(Me.MasterFilterBarItem1)
        Me.MasterFilterRibbonPageGroup11.ItemLinks.Add(Me.MultipleValuesMasterFilterBarItem1)
        Me.MasterFilterRibbonPageGroup11.ItemLinks.Add(Me.DrillDownBarItem1)
        Me.MasterFilterRibbonPageGroup11.Name = "MasterFilterRibbonPageGroup11"
        '
        'InteractivitySettingsRibbonPageGroup16
        '
        Me.InteractivitySettingsRibbonPageGroup16.ItemLinks.Add(Me.CrossDataSourceFilteringBarItem1)
        Me.InteractivitySettingsRibbonPageGroup16.ItemLinks.Add(Me.IgnoreMasterFiltersBarItem1)
        Me.InteractivitySettingsRibbonPageGroup16.Name = "InteractivitySettingsRibbonPageGroup16"
        '
        'DashboardItemDesignRibbonPage16
        '
        Me.DashboardItemDesignRibbonPage16.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.CommonItemDesignRibbonPageGroup16, Me.TreemapLayoutRibbonPageGroup1, Me.TreemapTileLabelsRibbonPageGroup1, Me.TreemapGroupLabelsRibbonPageGroup1, Me.ColoringOptionsRibbonPageGroup6})
        Me.DashboardItemDesignRibbonPage16.Name = "DashboardItemDesignRibbonPage16"
        Me.DashboardItemDesignRibbonPage16.Visible = False
        '
        'CommonItemDesignRibbonPageGroup16
        '
        Me.CommonItemDesignRibbonPageGroup16.ItemLinks.Add(Me.ShowItemCaptionBarItem1)
        Me.CommonItemDesignRibbonPageGroup16.ItemLinks.Add(Me.EditItemNamesBarItem1)
        Me.CommonItemDesignRibbonPageGroup16.Name = "CommonItemDesignRibbonPageGroup16"
        '
        'TreemapLayoutRibbonPageGroup1
        '
        Me.TreemapLayoutRibbonPageGroup1.ItemLinks.Add(Me.TreemapSliceAndDiceLayoutAlgorithmBarItem1)
        Me.TreemapLayoutRibbonPageGroup1.ItemLinks.Add(Me.TreemapSquarifiedLayoutAlgorithmBarItem1)
        Me.TreemapLayoutRibbonPageGroup1.ItemLinks.Add(Me.TreemapStripedLayoutAlgorithmBarItem1)
        Me.TreemapLayoutRibbonPageGroup1.ItemLinks.Add(Me.TreemapLayoutDirectionBarItem1)
        Me.TreemapLayoutRibbonPageGroup1.Name = "TreemapLayoutRibbonPageGroup1"
        '
        'TreemapTileLabelsRibbonPageGroup1
        '
        Me.TreemapTileLabelsRibbonPageGroup1.ItemLinks.Add(Me.TreemapTileLabelsBarItem1)
        Me.TreemapTileLabelsRibbonPageGroup1.ItemLinks.Add(Me.TreemapTileTooltipsBarItem1)
        Me.TreemapTileLabelsRibbonPageGroup1.Name = "TreemapTileLabelsRibbonPageGroup1"
        '
        'TreemapGroupLabelsRibbonPageGroup1
        '
        Me.TreemapGroupLabelsRibbonPageGroup1.ItemLinks.Add(Me.TreemapGroupLabelsBarItem1)
        Me.TreemapGroupLabelsRibbonPageGroup1.ItemLinks.Add(Me.TreemapGroupTooltipsBarItem1)
        Me.TreemapGroupLabelsRibbonPageGroup1.Name = "TreemapGroupLabelsRibbonPageGroup1"
        '
        'ColoringOptionsRibbonPageGroup6
        '
        Me.ColoringOptionsRibbonPageGroup6.ItemLinks.Add(Me.UseGlobalColorsBarItem1)
        Me.ColoringOptionsRibbonPageGroup6.ItemLinks.Add(Me.UseLocalColorsBarItem1)
        Me.ColoringOptionsRibbonPageGroup6.ItemLinks.Add(Me.EditActualColorsBarItem1)
        Me.ColoringOptionsRibbonPageGroup6.Name = "ColoringOptionsRibbonPageGroup6"
        '
        'ImageToolsRibbonPageCategory1
        '
        Me.ImageToolsRibbonPageCategory1.Control = Me.DashboardDesigner1
        Me.ImageToolsRibbonPageCategory1.Name = "ImageToolsRibbonPageCategory1"
        Me.ImageToolsRibbonPageCategory1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.DashboardItemDesignRibbonPage17})
        Me.ImageToolsRibbonPageCategory1.Visible = False
        '
        'DashboardItemDesignRibbonPage17
        '
        Me.DashboardItemDesignRibbonPage17.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.CommonItemDesignRibbonPageGroup17, Me.ImageOpenRibbonPageGroup1, Me.ImageSizeModeRibbonPageGroup2, Me.ImageAlignmentRibbonPageGroup2})
        Me.DashboardItemDesignRibbonPage17.Name = "DashboardItemDesignRibbonPage17"
        Me.DashboardItemDesignRibbonPage17.Visible = False
        '
        'CommonItemDesignRibbonPageGroup17
        '
        Me.CommonItemDesignRibbonPageGroup17.ItemLinks.Add(Me.ShowItemCaptionBarItem1)
        Me.CommonItemDesignRibbonPageGroup17.ItemLinks.Add(Me.EditItemNamesBarItem1)
        Me.CommonItemDesignRibbonPageGroup17.Name = "CommonItemDesignRibbonPageGroup17"
        '
        'ImageOpenRibbonPageGroup1
        '
        Me.ImageOpenRibbonPageGroup1.ItemLinks.Add(Me.ImageLoadBarItem1)
        Me.ImageOpenRibbonPageGroup1.ItemLinks.Add(Me.ImageImportBarItem1)
        Me.ImageOpenRibbonPageGroup1.Name = "ImageOpenRibbonPageGroup1"
        '
        'ImageSizeModeRibbonPageGroup2
        '
        Me.ImageSizeModeRibbonPageGroup2.ItemLinks.Add(Me.ImageSizeModeClipBarItem1)
        Me.ImageSizeModeRibbonPageGroup2.ItemLinks.Add(Me.ImageSizeModeStretchBarItem1)
        Me.ImageSizeModeRibbonPageGroup2.ItemLinks.Add(Me.ImageSizeModeSqueezeBarItem1)
        Me.ImageSizeModeRibbonPageGroup2.ItemLinks.Add(Me.ImageSizeModeZoomBarItem1)
        Me.ImageSizeModeRibbonPageGroup2.Name = "ImageSizeModeRibbonPageGroup2"
        '
        'ImageAlignmentRibbonPageGroup2
        '
        Me.ImageAlignmentRibbonPageGroup2.ItemLinks.Add(Me.ImageAlignmentTopLeftBarItem1)
        Me.ImageAlignmentRibbonPageGroup2.ItemLinks.Add(Me.ImageAlignmentCenterLeftBarItem1)
        Me.ImageAlignmentRibbonPageGroup2.ItemLinks.Add(Me.ImageAlignmentBottomLeftBarItem1)
        Me.ImageAlignmentRibbonPageGroup2.ItemLinks.Add(Me.ImageAlignmentTopCenterBarItem1)
        Me.ImageAlignmentRibbonPageGroup2.ItemLinks.Add(Me.ImageAlignmentCenterCenterBarItem1)
        Me.ImageAlignmentRibbonPageGroup2.ItemLinks.Add(Me.ImageAlignmentBottomCenterBarItem1)
        Me.ImageAlignmentRibbonPageGroup2.ItemLinks.Add(Me.ImageAlignmentTopRightBarItem1)
        Me.ImageAlignmentRibbonPageGroup2.ItemLinks.Add(Me.ImageAlignmentCenterRightBarItem1)
        Me.ImageAlignmentRibbonPageGroup2.ItemLinks.Add(Me.ImageAlignmentBottomRightBarItem1)
        Me.ImageAlignmentRibbonPageGroup2.Name = "ImageAlignmentRibbonPageGroup2"
        '
        'GroupToolsRibbonPageCategory1
        '
        Me.GroupToolsRibbonPageCategory1.Control = Me.DashboardDesigner1
        Me.GroupToolsRibbonPageCategory1.Name = "GroupToolsRibbonPageCategory1"
        Me.GroupToolsRibbonPageCategory1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.DataRibbonPage17, Me.DashboardItemDesignRibbonPage18})
        Me.GroupToolsRibbonPageCategory1.Visible = False
        '
        'DataRibbonPage17
        '
        Me.DataRibbonPage17.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.MasterFilterRibbonPageGroup12})
        Me.DataRibbonPage17.Name = "DataRibbonPage17"
        Me.DataRibbonPage17.Visible = False
        '
        'MasterFilterRibbonPageGroup12
        '
        Me.MasterFilterRibbonPageGroup12.ItemLinks.Add(Me.GroupMasterFilterBarItem1)
        Me.MasterFilterRibbonPageGroup12.ItemLinks.Add(Me.GroupIgnoreMasterFilterBarItem1)
        Me.MasterFilterRibbonPageGroup12.Name = "MasterFilterRibbonPageGroup12"
        '
        'DashboardItemDesignRibbonPage18
        '
        Me.DashboardItemDesignRibbonPage18.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.CommonItemDesignRibbonPageGroup18})
        Me.DashboardItemDesignRibbonPage18.Name = "DashboardItemDesignRibbonPage18"
        Me.DashboardItemDesignRibbonPage18.Visible = False
        '
        'CommonItemDesignRibbonPageGroup18
        '
        Me.CommonItemDesignRibbonPageGroup18.ItemLinks.Add(Me.ShowItemCaptionBarItem1)
        Me.CommonItemDesignRibbonPageGroup18.ItemLinks.Add(Me.EditItemNamesBarItem1)
        Me.CommonItemDesignRibbonPageGroup18.Name = "CommonItemDesignRibbonPageGroup18"
        '
        'TextBoxEditorRibbonPageCategory1
        '
        Me.TextBoxEditorRibbonPageCategory1.Control = Nothing
        Me.TextBoxEditorRibbonPageCategory1.Name = "TextBoxEditorRibbonPageCategory1"

    End Sub

End Class
End Namespace
